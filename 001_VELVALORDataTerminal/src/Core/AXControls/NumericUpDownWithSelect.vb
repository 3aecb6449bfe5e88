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
End Class
End Namespace
