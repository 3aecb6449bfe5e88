' Shows a dialog saying the check of the given receipt number is finished, plays a tone when
' opened, and closes with OK from the button or the F14 key.
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmPrijemkaHotovo
    Private iCisloPrijemky As String = ""

    Private Sub btnOK_Click(sender As System.Object, e As System.EventArgs) Handles btnOK.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Public Sub New(CisloPrijemky As String)
        InitializeComponent()
        System.Windows.Forms.Application.DoEvents()
        ' Without KeyPreview, the form's KeyUp handler would not see F14 while a child control has
        ' focus.
        KeyPreview = True
        iCisloPrijemky = CisloPrijemky
        ' The number must be stored before Nacist runs, because Nacist builds the label text from
        ' it.
        Nacist()
    End Sub

    Private Sub Nacist()
        AxInfoPanel1.Caption = "Kontrola příjemky dokončena"
        lblText.Text = "Kontrola příjemky číslo " & iCisloPrijemky & " dokončena."
        'Prehrani zvuku
        Sound.PlayWavTone(Sound.SoundType.Select)
    End Sub

    Private Sub frmPrijemkaHotovo_KeyUp(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then
                ' F14 goes through the OK handler, so the dialog closes with OK exactly as a
                ' button click does.
                btnOK_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
