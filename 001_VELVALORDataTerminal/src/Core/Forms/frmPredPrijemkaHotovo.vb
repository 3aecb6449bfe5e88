' Shows a modal completion message built from the number passed to the constructor, plays a select
' tone on opening, and closes with an OK result when the OK button or the F14 key is pressed.
Imports VELVALOR.Utils

Namespace Core.Forms
Public Class frmPredPrijemkaHotovo
    Dim iCisloPrijemky As String = ""


    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Sub New(ByVal CisloPredPrijemky As String)

        ' Tento volání je vyžadováno Windows Form Designerem.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Application.DoEvents()

        ' Lets the form's KeyUp handler see keys even while a child control has focus, so F14
        ' works anywhere on the form.
        Me.KeyPreview = True
        ' Must be stored before Nacist runs, because Nacist builds the label text from it.
        iCisloPrijemky = CisloPredPrijemky

        Nacist()
    End Sub


    Private Sub Nacist()
        AxInfoPanel1.Caption = "Kontrola předpříjemky dokončena"
        lblText.Text = "Kontrola předpříjemky číslo " & iCisloPrijemky & " dokončena."
        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Select)
    End Sub


    Private Sub frmPredPrijemkaHotovo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            'zarazka
            If e.KeyCode = Keys.F14 Then
                ' Reuses the OK handler, so F14 and the button close the form the same way.
                btnOK_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
