' Text helpers for scanned input: one strips characters outside a regex-allowed set, and two read
' a number from a start position up to the last character, returning -1 on any exception.
Namespace Core.Strings
Public Module Strings
    Public Function RemoveNonAsciiCharacter(ByVal input As String) As String
        Dim ptrn As String = "[^A-Ža-ž0-9 \.,\?'""!@#\$%\^&\*\(\)-_=\+;:<>\/\\\|\}\{\[\]`~]*"
        Return System.Text.RegularExpressions.Regex.Replace(input, ptrn, "")
    End Function

    Public Function GetIDFromBarCodeStringLong(ByVal Input As String, ByVal StartPozition As Integer) As Long
        Try
            Dim sInput As String = Trim(Mid(Trim(Input), StartPozition))
            ' Example: Input " AB123X" with start 3 gives "123X"; the last character is dropped
            ' and Val reads 123. A start below 1 or an empty remainder throws, giving -1.
            Return CLng(Val(Mid(sInput, 1, sInput.Length - 1)))
        Catch ex As Exception
            Return -1
        End Try
    End Function

    Public Function GetIDFromBarCodeStringInteger(ByVal Input As String, ByVal StartPozition As Integer) As Integer
        Try
            Dim sInput As String = Trim(Mid(Trim(Input), StartPozition))
            ' Works as in the Long version, but a value beyond Integer range overflows in CInt and
            ' also returns -1.
            Return CInt(Val(Mid(sInput, 1, sInput.Length - 1)))
        Catch ex As Exception
            Return -1
        End Try
    End Function

End Module
End Namespace
