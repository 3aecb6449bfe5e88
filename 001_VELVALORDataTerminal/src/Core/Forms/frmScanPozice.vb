' Modal dialog that waits for one barcode scan and returns its text through Umisteni with
' DialogResult OK. btnZpet or F15 returns Cancel and clears Umisteni. The constructor hooks the
' shared scanner event and activates the scanner, and the Closing handler removes the hook. Unlike
' the customer dialog, the scan is stored untrimmed and no tone plays.
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner

Namespace Core.Forms
Public Class frmScanPozice

    Public ReadOnly Property Umisteni() As String
        Get
            Return iUmisteni
        End Get
    End Property

#Region "Private propertires"
    ''' <summary>
    ''' Reset to "" on Cancel, so callers can rely on an empty value whenever the result is not OK.
    ''' </summary>
    Private iUmisteni As String = ""
#End Region

    Public Sub New()

        MyBase.New()

        Try
            Me.InitializeComponent()

            Application.DoEvents()
            Me.KeyPreview = True

            ' Must stay paired with the RemoveHandler in Closing, or a later scan would reach this
            ' closed form.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        Try
            ' Stored exactly as scanned, so any surrounding spaces reach the caller.
            Me.iUmisteni = Code.Original
            CloseForm()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub CloseForm()
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmScanPozice_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Runs for both OK and Cancel, since both paths end in Close.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmScanPozice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            ' Only F15 is handled here; F14 does nothing in this dialog.
            If e.KeyCode = Keys.F15 Then
                btnZpet_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            iUmisteni = ""
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
