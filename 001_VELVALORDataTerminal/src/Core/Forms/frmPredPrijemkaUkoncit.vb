' Asks the user to confirm ending the check of this pre-receipt, warning about a server upload
' only when DataExist is True. The answer comes back through DialogResult: Yes or No, set either
' by the two buttons or by the F14/F15 keys. Form-level key preview is switched on at construction
' and off again when the form closes.
Imports VELVALOR.DataTerminal.Core

Namespace Core.Forms
Public Class frmPredPrijemkaUkoncit

    Sub New(ByVal DataExist As Boolean)
        ' Toto volání je vyžadováno návrhářem.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        System.Windows.Forms.Application.DoEvents()
        ' Lets the form's KeyUp handler see keys before the focused control does, so F14/F15 work
        ' whichever button has focus.
        Me.KeyPreview = True
        ' DataExist changes only the prompt text; both answers are handled the same way either
        ' way.
        If DataExist Then
            Label1.Text = "Ukončit kontrolu této předpříjemky ? Na server VELVALOR se odešlou aktuální data o této kontrole"
        Else
            Label1.Text = "Ukončit kontrolu této předpříjemky"
        End If

    End Sub

    Private Sub frmPredPrijemkaUkoncit_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Stops form-level key routing once closing starts, so the key handler no longer receives
        ' keys.
        Me.KeyPreview = False
    End Sub

    Private Sub frmPredPrijemkaUkoncit_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F14 acts as Yes (with a beep) and F15 as No by calling the button handlers directly, so
        ' the result logic stays in one place.
        If e.KeyCode = System.Windows.Forms.Keys.F14 Then
            Beep()
            btnAno_Click(Me, New System.EventArgs())
        End If
        If e.KeyCode = System.Windows.Forms.Keys.F15 Then
            btnNe_Click(Me, New System.EventArgs())
        End If
    End Sub

    Private Sub btnNe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNe.Click
        ' DialogResult is set before Close so the caller can read the user's answer after the form
        ' closes.
        Me.DialogResult = System.Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnAno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
End Namespace
