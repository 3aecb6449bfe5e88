' Shows a completion message for the order number passed to the constructor, plays a select tone
' when it opens, and closes with an OK result when the OK button or F14 is pressed.
Imports VELVALOR.DataTerminal.Core.SystemException
Imports VELVALOR.DataTerminal.Core.Logging

Namespace Core.Forms
Public Class frmExpediceFinish
    Dim iCisloObjednavky As String = ""
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New(ByVal CisloObjednavky As String)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Application.DoEvents()
        ' KeyPreview lets the form's KeyUp handler see F14 whichever control has focus.
        Me.KeyPreview = True
        iCisloObjednavky = CisloObjednavky
        ' Runs after the order number is stored, because the message text includes it.
        Nacist()
    End Sub

    Private Sub Nacist()
        Me.AxInfoPanel1.Caption = "Expedice ukončena"
        Me.lblText.Text = "Expedice objednávky číslo " & iCisloObjednavky & " dokončena."
        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Select)
    End Sub

    Private Sub frmExpediceFinish_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Windows.Forms.Keys.F14 Then
                ' Reuses the button handler, so F14 also sets DialogResult.OK before closing.
                btnOK_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
