Namespace Core
Public Class [Error]
    ''' <summary>
    ''' Shows the text in the error screen without waiting for it to be closed, so the caller goes
    ''' on and nothing blocks; the text also goes to the standard error output. Never throws.
    ''' </summary>
    Public Shared Sub Show(ByVal Text As String)
        Try
            Console.Error.WriteLine(Text)
            Dim frm As New Forms.UNI.frmShowError(Text)
            frm.Show()
        Catch
        End Try
    End Sub
End Class
End Namespace
