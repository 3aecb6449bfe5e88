' Confirmation dialog asking whether to end a receipt check; the constructor picks the message by
' whether data exists, adding that current data will be sent to the server. Buttons or F14/F15
' keys set a Yes or No DialogResult and close the form.
Imports System.ComponentModel

Namespace Core.Forms
Public Class frmPrijemkaUkoncit
    Public Sub New(ByVal DataExist As Boolean)
        MyBase.New()
        Me.InitializeComponent()
        Application.DoEvents()
        ' KeyPreview lets the form's KeyUp handler see keys before the focused button does.
        Me.KeyPreview = True
        If DataExist Then
            Me.Label1.Text = "Ukončit kontrolu této příjemky ? Na server VELVALOR se odešlou aktuální data o této kontrole"
        Else
            Me.Label1.Text = "Ukončit kontrolu této příjemky ?"
        End If
    End Sub

    Private Sub frmPrijemkaUkoncit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Preview is switched off again as the dialog closes.
        Me.KeyPreview = False
    End Sub


    Private Sub frmPrijemkaUkoncit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F14 beeps and then acts as Yes; F15 acts as No.
        If (e.KeyCode = Keys.F14) Then Beep() : Me.btnAno_Click(Me, New System.EventArgs)
        If (e.KeyCode = Keys.F15) Then Me.btnNe_Click(Me, New System.EventArgs)
    End Sub


    Private Sub btnNe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNe.Click
        ' Setting DialogResult before Close lets the caller read the choice from ShowDialog.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnAno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub

End Class
End Namespace
