' Asks a yes/no question: btnAno or F14 closes the dialog with Yes, and btnNe or F15 closes it
' with No, with the keys also giving a beep.
Namespace Core.Forms
Public Class frmKonec

    Sub New()
        InitializeComponent()
        Application.DoEvents()
        ' Lets the form see F14 and F15 before the focused button does, so these keys answer the
        ' dialog wherever focus is.
        KeyPreview = True
    End Sub

    Private Sub frmKonec_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F14 Then
            Beep()
            btnAno_Click(Me, New EventArgs)
        End If

        If e.KeyCode = Keys.F15 Then
            Beep()
            btnNe_Click(Me, New EventArgs)
        End If
    End Sub

    Private Sub btnNe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNe.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnAno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
End Namespace
