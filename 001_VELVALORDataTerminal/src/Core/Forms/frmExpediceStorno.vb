' Confirmation dialog that closes with DialogResult.Yes from the Ano button or the F14 key, or
' with No from the Ne button or the F15 key.
Namespace Core.Forms
Public Class frmExpediceStorno

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        System.Windows.Forms.Application.DoEvents()
        ' KeyPreview lets the form's KeyUp handler see F14 and F15 even while a button has focus.
        KeyPreview = True
    End Sub

#End Region

    Private Sub frmExpediceStorno_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        KeyPreview = False
    End Sub

    Private Sub frmExpediceStorno_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        If (e.KeyCode = Keys.F14) Then
            Beep()
            ' The key path calls the button handlers, so both routes set the same result; only the
            ' Yes key beeps.
            btnAno_Click(Me, New EventArgs)
        End If
        If (e.KeyCode = Keys.F15) Then
            btnNe_Click(Me, New EventArgs)
        End If
    End Sub

    Private Sub btnNe_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNe.Click
        ' DialogResult is set before Close so whoever showed the form can read the choice.
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    Private Sub btnAno_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
End Namespace
