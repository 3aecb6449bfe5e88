' Shows a dialog that waits for one barcode scan and hands its raw text back to the caller. The
' constructor subscribes to the shared scanner event and switches the scanner on. A scan stores
' Code.Original and closes the dialog with OK, while F15 or btnZpet closes it with Cancel and an
' empty value. Closing detaches the handler, and the caller then reads Box.
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner

Namespace Core.Forms
Public Class frmScanBox

    Private iBox As String = ""


#Region " Konstruktor "

    Public Sub New()
        Try
            ''
            '' Entry Point pro designer
            ''
            InitializeComponent()
            Application.DoEvents()

            ''
            '' Ovládáni klávesnice
            ''
            KeyPreview = True

            ''
            '' Barcode events
            '' Die Barcode-Ereignisse
            ''
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region " BarCode "

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        Try
            ' The unmodified scanned text is kept, and CloseForm then ends the dialog with OK so
            ' the caller can read it through Box.
            iBox = Code.Original
            CloseForm()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region " Data "

    Public ReadOnly Property Box() As String
        Get
            ' Stays empty until a scan arrives, and is reset to empty on cancel.
            Return iBox
        End Get
    End Property

#End Region

#Region " Metody "

    Private Sub CloseForm()
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


#End Region

#Region " Ovladac "

    Private Sub frmScanBox_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' The scanner is shared through Current, so without detaching here, later scans would
        ' still call this closed form's handler.
        Try
            ''
            '' Barcode events
            '' Die Barcode-Ereignisse
            ''
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmScanBox_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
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
            iBox = ""
            Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

End Class

End Namespace
