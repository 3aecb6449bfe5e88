Namespace Core.AXControls
''' <summary>
''' A whole-number field for quantities whose text can be selected at once, so typing replaces it.
''' </summary>
Public Class NumericUpDownWithSelect
    Inherits NumericUpDown

    Public Sub New()
        Maximum = Integer.MaxValue
    End Sub

    Public Sub SelectAll()
        [Select](0, Text.Length)
    End Sub

    ''' <summary>
    ''' Any change of the text counts as typed, so Value reads it. Mono misses the first key typed
    ''' after Value was set to the number already shown, and Value then kept the old number.
    ''' </summary>
    Protected Overrides Sub OnTextChanged(ByVal e As EventArgs)
        UserEdit = True
        MyBase.OnTextChanged(e)
    End Sub
End Class
End Namespace
