Namespace Core.AXControls
''' <summary>
''' A flat coloured field that shows a value and acts as a button when tapped.
''' </summary>
Public Class ButtonOwn
    Inherits Label
    Implements System.ComponentModel.ISupportInitialize

    Public Enum Style
        Left
        Center
    End Enum

    Public Sub New()
        SetButtonStyle(Style.Left)
    End Sub

    Public Sub SetButtonStyle(ByVal ButtonStyle As Style)
        TextAlign = If(ButtonStyle = Style.Center, ContentAlignment.MiddleCenter, ContentAlignment.MiddleLeft)
    End Sub

    Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
    End Sub

    Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
    End Sub
End Class
End Namespace
