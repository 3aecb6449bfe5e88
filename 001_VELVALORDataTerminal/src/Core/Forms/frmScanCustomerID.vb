' Modal dialog that gets a customer identifier, either from one barcode scan or from the current
' time when btnDalsi or F14 is used, and exposes it through CustomerID. The constructor hooks the
' shared scanner's event and activates the scanner. The Closing handler unhooks and deactivates
' it. Because every exit goes through Close, the scanner is released whether the result is OK
' (scan or btnDalsi) or Cancel (btnZpet or F15).
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner

Namespace Core.Forms
Public Class frmScanCustomerID

    Public ReadOnly Property CustomerID() As String
        Get
            Return iCustomerID
        End Get
    End Property

#Region "Private propertires"
    ''' <summary>
    ''' Stays empty unless a scan or btnDalsi sets it, so a caller reading it after Cancel gets "".
    ''' </summary>
    Private iCustomerID As String = ""
#End Region

    Public Sub New()

        MyBase.New()

        Try
            Me.InitializeComponent()

            Application.DoEvents()
            Me.KeyPreview = True

            ' Paired with the RemoveHandler in Closing; without that removal the shared scanner
            ' would keep invoking this handler after the form is gone.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        Try
            Sound.PlayWavTone(Sound.SoundType.OK)
            ' Trim drops surrounding spaces, so a scan of " 12345 " yields "12345".
            Me.iCustomerID = Trim(Code.Original)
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

    Private Sub frmScanCustomerID_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Turned off before unhooking so no further keys reach the form's KeyUp handler while
            ' it closes.
            Me.KeyPreview = False
            Application.DoEvents()

            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = False
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmScanCustomerID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            ' KeyPreview lets the form see F14/F15 even when a child control has focus; they run
            ' the same code as the two buttons.
            If e.KeyCode = Keys.F14 Then
                btnDalsi_Click(Me, New EventArgs)
            End If
            If e.KeyCode = Keys.F15 Then
                btnZpet_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDalsi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDalsi.Click
        Sound.PlayWavTone(Sound.SoundType.OK)
        ' Fallback identifier is 14 digits, day, month, year, hour, minute, second with no
        ' separators, so two uses in the same second produce the same value.
        Me.iCustomerID = Format(Now, "ddMMyyyyHHmmss")
        CloseForm()
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
