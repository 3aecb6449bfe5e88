Namespace Core.AXControls
Public Class AXInfoPanel

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

    ''' <summary>
    ''' Stored only in the label; its designer text shows until Caption is set.
    ''' </summary>
    Public Property Caption() As String
        Get
            Return Me.lblText.Text
        End Get
        Set(ByVal Value As String)
            Me.lblText.Text = Value
        End Set
    End Property

End Class
End Namespace
