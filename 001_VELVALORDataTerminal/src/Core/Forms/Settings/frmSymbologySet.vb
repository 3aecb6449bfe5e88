' Shows the barcode symbologies enabled in Current.ZebraSettings as check boxes, along with a beep
' frequency, and writes any edits back. The constructor loads the settings into the controls.
' Saving copies the controls back, persists them through UI.SaveZebraSettings, and then disposes
' and reinitialises the scanner symbology. F14 and F15 act as the save and cancel keys.
Imports System
Imports System.ComponentModel
Imports System.Windows.Forms
Imports VELVALOR.DataTerminal.Core.Settings

Namespace Core.Forms.Settings
Public Class frmSymbologySet

    Public Sub New()
        ' Toto volání je vyžadováno Návrhářem formulářů.
        InitializeComponent()

        ' Přidejte libovolný inicializační kód po volání funkce InitializeComponent().
        Application.DoEvents()
        ' Runs after InitializeComponent because it writes into controls that must already exist.
        Nacist()
        ' Lets the form's KeyUp handler see F14 and F15 whichever control has focus; Closing
        ' switches it off again.
        Me.KeyPreview = True
    End Sub

    Private Sub Nacist()
        chkCodabar.Checked = Current.ZebraSettings.CodaBar
        chkCode11.Checked = Current.ZebraSettings.Code11
        chkCode39.Checked = Current.ZebraSettings.Code39
        chkCode93.Checked = Current.ZebraSettings.Code93
        chkCode128.Checked = Current.ZebraSettings.Code128
        chkEAN8.Checked = Current.ZebraSettings.EAN8
        chkEAN13.Checked = Current.ZebraSettings.EAN13
        chkI25.Checked = Current.ZebraSettings.InterLeaved2of5
        chkUPCA.Checked = Current.ZebraSettings.UPC_A
        chkUPCE0.Checked = Current.ZebraSettings.UPC_E0
        chkUPCE1.Checked = Current.ZebraSettings.UPC_E1
        txtBeepFreq.Text = Current.ZebraSettings.BeepFrequency
    End Sub

    Private Sub Ulozit()
        Current.ZebraSettings.CodaBar = chkCodabar.Checked
        Current.ZebraSettings.Code11 = chkCode11.Checked
        Current.ZebraSettings.Code39 = chkCode39.Checked
        Current.ZebraSettings.Code93 = chkCode93.Checked
        Current.ZebraSettings.Code128 = chkCode128.Checked
        Current.ZebraSettings.EAN8 = chkEAN8.Checked
        Current.ZebraSettings.EAN13 = chkEAN13.Checked
        Current.ZebraSettings.InterLeaved2of5 = chkI25.Checked
        Current.ZebraSettings.UPC_A = chkUPCA.Checked
        Current.ZebraSettings.UPC_E0 = chkUPCE0.Checked
        Current.ZebraSettings.UPC_E1 = chkUPCE1.Checked
        ' Val reads only the leading number, so "2500Hz" gives 2500 and "abc" gives 0.
        Current.ZebraSettings.BeepFrequency = Val(txtBeepFreq.Text)
    End Sub

    Private Sub btnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnUlozit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUlozit.Click
        Ulozit()
        UI.SaveZebraSettings()
        ' Disposing before InitSymbology makes the scanner set up again from the flags just saved.
        Current.BarCodeScanner.DisposeSymbology()
        Current.BarCodeScanner.InitSymbology()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmSymbologySet_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Me.KeyPreview = False
    End Sub

    Private Sub frmSymbologySet_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            ' Any exception raised while saving or closing is caught here and shown with
            ' [Error].Show.
            If e.KeyCode = Keys.F14 Then btnUlozit_Click(Me, New System.EventArgs)
            If e.KeyCode = Keys.F15 Then btnStorno_Click(Me, New System.EventArgs)
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
