' Modal dialog that shows a message text in a text box under a caption, closing with an OK result
' from either the OK button or the F14 key.
Namespace Core.Forms.UNI
Public Class frmShowError

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New(ByVal Text As String, Optional ByVal FormCaption As String = "Detail chyby")
        Me.InitializeComponent()
        System.Windows.Forms.Application.DoEvents()

        Me.TopMost = True
        ' KeyPreview lets the form's KeyUp handler see F14 even when the text box or the button
        ' has focus.
        Me.KeyPreview = True

        AxInfoPanel1.Caption = FormCaption
        TextBox1.Text = Text
    End Sub

    Private Sub frmShowError_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.TopMost = False
    End Sub

#Region "Standard Buttons"

    Private Sub frmShowError_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then btnOK_Click(Me, New System.EventArgs)
        Catch
        End Try
    End Sub

#End Region

End Class
End Namespace
