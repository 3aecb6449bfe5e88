' Yes/no confirmation dialog that shows the caller's message and closes with DialogResult Yes or
' No, chosen by its buttons or by the F14 and F15 keys.
Imports VELVALOR.DataTerminal.Core.AXControls
Namespace Core.Forms
Public Class frmInventuraUkoncit
    Public Sub New(ByVal Text As String)
        InitializeComponent()
        Application.DoEvents()
        Label1.Text = Text
        ' Lets the form's KeyUp handler receive the keys even while a button has focus.
        Me.KeyPreview = True
    End Sub
    Private Sub frmInventuraUkoncit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.KeyPreview = False
    End Sub

    Private Sub frmInventuraUkoncit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F14 answers Yes with an audible beep, while F15 answers No silently.
        If e.KeyCode = Keys.F14 Then
            Beep()
            btnAno_Click(Me, New EventArgs)
        End If
        If e.KeyCode = Keys.F15 Then
            btnNe_Click(Me, New EventArgs)
        End If

    End Sub
    Private Sub btnNe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNe.Click
        Me.DialogResult = DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnAno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = DialogResult.Yes
        Me.Close()
    End Sub
End Class
End Namespace
