' Shows a confirmation dialog that an inventory count is finished, filling its caption and message
' and playing a tone on construction, and closes with an OK result when OK or key 125 is pressed.
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmInventuraFinish


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The result is set before closing so the code that showed the dialog reads OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Public Sub New()
        'Required to InitializeComponent
        InitializeComponent()
        System.Windows.Forms.Application.DoEvents()
        ' KeyUp
        Me.KeyPreview = True

        Me.Nacist()
    End Sub

    Private Sub Nacist()
        AxInfoPanel1.Caption = "Inventura ukončena"
        lblText.Text = "Inventura ukončena. Data na server VELVALOR odeslána."
        Hardware.Sound.PlayWavTone(Sound.SoundType.Select)
    End Sub

    Private Sub frmInventuraFinish_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            Select Case e.KeyCode
                ' Code 125 reuses the OK handler, so the key and the button close the same way.
                Case Is = 125 ' menu
                    Me.btnOK_Click(Me, New System.EventArgs)

            End Select
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
