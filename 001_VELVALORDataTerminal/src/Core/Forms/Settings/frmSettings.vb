Imports VELVALOR.DataTerminal.Core.Settings
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner

Namespace Core.Forms.Settings
''' <summary>
''' Settings dialog that edits the application's stored settings and offers a connection test, a
''' scanner test and a symbology setup. On construction it fills the controls from
''' Current.AppSettings and records the endpoint values it loaded. It then subscribes to the shared
''' scanner's event. The scanner is switched on only while the tab tagged "ScanTest" is selected,
''' and switched off again when the form closes. Saving validates the terminal name and replaces
''' Current.AppSettings with a new object built from the controls. It then compares the endpoint
''' fields with the loaded values to decide whether to show an info dialog before closing with OK.
''' </summary>
Public Class frmSettings

    ''' <summary>
    ''' Endpoint values as loaded by Nacist; VerifyIfEndPointDataChanged compares the edited
    ''' controls against them after saving.
    ''' </summary>
    Dim iLoadedWCFServer As String = "", iLoadedWCFPort As String = "", iLoadedWCFPassword As String = ""

    Sub New()
        InitializeComponent()
        ' Controls are filled before the scanner handler is attached, so no scan can reach the
        ' form before it is initialised.
        Nacist()
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        ' Each scan is put at the top of the test box with a CR LF, so the newest code is shown
        ' first.
        txtBarCodeTest.Text = Trim(Code.Modified) + Chr(13) + Chr(10) + txtBarCodeTest.Text
        Current.BarCodeScanner.ScannerActivate = True 'zastavi se obas test skeneru, musí se povolit při změně zpět
    End Sub

    ''' <summary>
    ''' Reads every setting into its control, each inside its own Try. A property that throws leaves
    ''' only that control at its designer default while the rest still load.
    ''' </summary>
    Private Sub Nacist()
        Try
            Try : txtWebServiceServer.Text = Trim(Current.AppSettings.WebServiceHostName) : Catch : End Try
            Try : txtTCPPort.Text = Trim(Current.AppSettings.WebServiceTCPPort) : Catch : End Try
            Try : txtWCFPassword.Text = Trim(Current.AppSettings.WebServicePassword) : Catch : End Try
            Try : chkLogoutUserAfterEnd.Checked = Current.AppSettings.LogOutUserAfterAppEnd : Catch : End Try
            Try : chkDisableSleepMode.Checked = Current.AppSettings.DisableSleepMode : Catch : End Try
            Try : chkAutoConfirmOnePieceOfGood.Checked = Current.AppSettings.AutoConfirmOnePieceOfGood : Catch : End Try
            Try : txtCSVDelimiter.Text = Current.AppSettings.CSVDelimiter : Catch : End Try
            Try : nmPoziceUzivatele.Value = Current.AppSettings.PoziceUzivatele : Catch : End Try
            Try : nmPozicePrijemka.Value = Current.AppSettings.PozicePrijemka : Catch : End Try
            Try : nmPozicePredprijemka.Value = Current.AppSettings.PozicePredprijemka : Catch : End Try
            Try : nmPoziceExpedice.Value = Current.AppSettings.PoziceExpedice : Catch : End Try
            Try : nmSklad.Value = Current.AppSettings.Sklad : Catch : End Try
            Try : txtZebraNazev.Text = Current.AppSettings.TerminalName : Catch : End Try
            Try : chkEnableUserDefinedBarCodes.Checked = Current.AppSettings.EnableUserDefinedBarCodes : Catch : End Try
            Try : chkPrijemkaObjednavky.Checked = Current.AppSettings.PrijemkaObjednavky : Catch : End Try

            ' The snapshot is taken from the controls after trimming, so it matches what the user
            ' sees rather than the raw stored values. For example, a stored port of 8080 becomes
            ' "8080".
            iLoadedWCFServer = Trim(txtWebServiceServer.Text)
            iLoadedWCFPort = Val(Trim(txtTCPPort.Text))
            iLoadedWCFPassword = Trim(txtWCFPassword.Text)

        Catch ex As Exception
            'chyba se zahadzuje
        End Try

    End Sub

    ''' <summary>
    ''' Returns True as soon as any of the three endpoint fields, trimmed, differs from the loaded
    ''' snapshot; returns False only when server, port and password all match.
    ''' </summary>
    Private Function VerifyIfEndPointDataChanged() As Boolean
        If iLoadedWCFServer <> Trim(txtWebServiceServer.Text) Then Return True
        If iLoadedWCFPort <> Trim(txtTCPPort.Text) Then Return True
        If iLoadedWCFPassword <> Trim(txtWCFPassword.Text) Then Return True
        Return False
    End Function

    Private Function Verify() As Boolean
        ' The terminal name is the only field checked; empty or whitespace-only input blocks
        ' saving.
        If Trim(txtZebraNazev.Text).Length = 0 Then
            [Error].Show("Zadejte název tohoto terminálu (NázevPC)") : Return False
        End If
        Return True
    End Function

    Private Sub Ulozit()

        Try

            ' The form has no controls for the user name and user ID, so they are carried over
            ' from the current settings object. The constructor receives every other value from
            ' the controls.
            Current.AppSettings = New AppSettings( _
                txtWebServiceServer.Text, _
                Val(txtTCPPort.Text), _
                Trim(txtWCFPassword.Text), _
                Current.AppSettings.UserName, _
                Current.AppSettings.UserID, _
                nmSklad.Value, _
                chkLogoutUserAfterEnd.Checked, _
                chkDisableSleepMode.Checked, _
                chkAutoConfirmOnePieceOfGood.Checked, _
                Trim(txtCSVDelimiter.Text), _
                nmPoziceUzivatele.Value, _
                nmPozicePrijemka.Value, _
                nmPozicePredprijemka.Value, _
                nmPoziceExpedice.Value, _
                Trim(txtZebraNazev.Text), _
                chkEnableUserDefinedBarCodes.Checked, _
                chkPrijemkaObjednavky.Checked _
            )

            ' Persists the newly assigned Current.AppSettings. Any exception from building or
            ' saving is shown here and not rethrown, so btnSave_Click still goes on to close the
            ' form.
            Core.Settings.UI.SaveAppSettings()

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try

    End Sub

    Private Sub frmSettings_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            ' Hardware keys map to the buttons: F14 saves and F15 cancels.
            If e.KeyCode = Keys.F14 Then btnSave_Click(Me, New EventArgs)
            If e.KeyCode = Keys.F15 Then btnStorno_Click(Me, New EventArgs)
            ' F8 clears the scan log, but only while the scanner test tab is selected.
            If e.KeyCode = Keys.F8 And tbSettings.TabPages(tbSettings.SelectedIndex).Tag() = "ScanTest" Then txtBarCodeTest.Text = ""
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmSettings_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        ' Detaches from the shared scanner so later scans no longer update this form's controls,
        ' and leaves the scanner off after the test.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Current.BarCodeScanner.ScannerActivate = False
    End Sub

    Private Sub tbSettings_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSettings.SelectedIndexChanged
        Try
            ' The scanner is active only on the tab tagged "ScanTest" and is turned off on every
            ' other tab.
            If tbSettings.TabPages(tbSettings.SelectedIndex).Tag() <> "ScanTest" Then
                Current.BarCodeScanner.ScannerActivate = False
            Else
                Current.BarCodeScanner.ScannerActivate = True
            End If
            Refresh()

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnConfigSymbology_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigSymbology.Click
        Dim frmConfigSymbology As New frmSymbologySet
        ' TopMost is cleared so the modal symbology dialog can appear above this form, then
        ' restored after that dialog is disposed.
        TopMost = False
        frmConfigSymbology.ShowDialog()
        frmConfigSymbology.Dispose()
        TopMost = True
    End Sub

    Private Sub btnTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTest.Click
        Try
            Dim lProxy As New VELVALOR.DataTerminal.APSIWCFServiceClient(New System.ServiceModel.BasicHttpBinding(), New System.ServiceModel.EndpointAddress("http://" & Trim(txtWebServiceServer.Text) & ":" & Val(txtTCPPort.Text) & "/APSIWCFService/"))
            Dim lResponse As VELVALOR.DataTerminal.GetTestDataResponse = lProxy.GetTestData(txtWCFPassword.Text)
            ' Each known status gets its own message. Any other status shows the service's
            ' ErrorText, while exceptions from the call itself are reported by the Catch below.
            Select Case lResponse.Status
                Case VELVALOR.DataTerminal.TestStatusInfo.OK
                    MsgBox("Komunikace OK" & Chr(13) + Chr(10) + "Verze WCF : " & lResponse.Version & Chr(13) + Chr(10) & "Adresář VELVALOR : " & lResponse.VELVALORDirectory & Chr(13) + Chr(10) & "Licence VELVALOR : " & lResponse.VELVALORLicenceOwner)
                Case VELVALOR.DataTerminal.TestStatusInfo.WebServicePasswordFailed
                    MsgBox("Chyba komunikace. Nesprávné heslo webové služby.")
                Case VELVALOR.DataTerminal.TestStatusInfo.VELVALORDataReadError
                    MsgBox("Komunikace OK, ale nastala chyba ve spojení s daty VELVALOR." & Chr(13) + Chr(10) & "Verze WCF : " & lResponse.Version & Chr(13) + Chr(10) & "Adresář VELVALOR : " & lResponse.VELVALORDirectory & Chr(13) + Chr(10) & "Chyba VELVALOR : " & lResponse.VELVALORLicenceOwner)
                Case Else
                    [Error].Show("Chyba komunikace" & Chr(13) + Chr(10) & "Chyba : " & lResponse.ErrorText)
            End Select
        Catch ex As Exception
            [Error].Show("Chyba komunikace" & Chr(13) + Chr(10) & "Chyba : " & ex.ToString)
        End Try
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            If Not Verify() Then Exit Sub
            Ulozit()
            ' The comparison runs after saving but against the values captured at load, so an
            ' endpoint change is noticed even though Current.AppSettings already holds the new
            ' values.
            If VerifyIfEndPointDataChanged() Then
                TopMost = False
                Dim frm As New VELVALOR.DataTerminal.Core.Forms.UNI.frmShowLongText("Změnili jste nastavení připojení k serveru. Restartuje prosím ručně aplikaci.", "Info")
                frm.ShowDialog()
                frm.Dispose()
                TopMost = True
            End If
            ' Setting DialogResult before Close lets the caller tell saving (OK) from cancelling
            ' (Cancel).
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnStorno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStorno.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

End Class
End Namespace
