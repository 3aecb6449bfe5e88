' Shows a modal screen that waits for a barcode scan, takes a user ID from the scanned text and
' checks it with the web service. On an OK status it stores the ID and the returned name in the
' app settings, saves them and closes with DialogResult.OK. Any other status or error shows the
' warning button and re-arms the scanner. The scan handler is attached in the constructor and
' detached in Closing. F15 or the back button closes with Cancel.
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner


Namespace Core.Forms
Public Class frmScanUserID

#Region "VB.NET Form Template"

    Sub New()
        Try
            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Application.DoEvents()
            Me.KeyPreview = True
            btnWarning.Visible = False
            btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
            ' This pairs with the RemoveHandler in Closing; without that removal, scans would keep
            ' calling into a closed form.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Constants"
#End Region

#Region "Variables"
#End Region

#Region "Functions"

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        Try
            btnWarning.Visible = False
            Me.Refresh()
            ' The ID is cut from the raw barcode text at the place given by PoziceUzivatele.
            Dim xUserID As Integer = Strings.Strings.GetIDFromBarCodeStringInteger(Code.Original, Current.AppSettings.PoziceUzivatele)

            Dim xResponse As GetUserInfoResponse = Current.WebService.GetUserInfo(Current.AppSettings.WebServicePassword, xUserID)
            Select Case xResponse.Status

                Case StatusInfo.OK
                    Sound.PlayWavTone(Sound.SoundType.OK)
                    ' Settings change only on an OK status, so a failed lookup leaves the previous
                    ' user in place.
                    Current.AppSettings.UserID = xUserID
                    Current.AppSettings.UserName = xResponse.UserInfo.Jmeno
                    Core.Settings.UI.SaveAppSettings()
                    CloseForm()
                Case Else
                    btnWarning.Visible = True
                    Sound.PlayWavTone(Sound.SoundType.Error)
                    ' The scanner is switched back on so the user can try another scan.
                    Current.BarCodeScanner.ScannerActivate = True
            End Select
        Catch ex As Exception
            [Error].Show(ex.ToString)
            btnWarning.Visible = True
            Current.BarCodeScanner.ScannerActivate = True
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

    Private Sub frmScanUserID_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            ' The scanner stays active after this form closes.
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Properties"
#End Region

#Region "Events"

    Private Sub frmScanUserID_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try

            ' The F15 key acts the same as the back button.
            If e.KeyCode = Keys.F15 Then
                btnZpet_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            ' Cancel tells the caller that no user was chosen and the settings are unchanged.
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

End Class
End Namespace
