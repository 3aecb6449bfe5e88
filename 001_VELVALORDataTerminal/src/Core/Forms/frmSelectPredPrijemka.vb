' Lets the user scan a barcode and opens the frmPredPrijemka form for the predprijemka that the
' web service finds for it. The constructor subscribes to the shared scanner event and turns the
' scanner on. Each scan extracts an ID, looks the record up, clears its item data on the service,
' and only then opens the child form modally. While any child dialog is open, the scan handler is
' detached and TopMost is dropped. Afterwards both are restored and the scanner is re-activated.
' Closing the form detaches the handler from the shared scanner.
Imports VELVALOR.DataTerminal.Core.WebService.Proxy
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmSelectPredPrijemka


    Public Sub New()
        MyBase.New()

        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()

            'Add any initialization after the InitializeComponent() call.
            Application.DoEvents()
            Me.KeyPreview = True
            Me.btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
            Me.btnWarning.Visible = False
            Me.btnUzivatel.Text = Current.AppSettings.UserName

            'Událost pro zpracování kódů ze čtečky.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            ' The scanner is turned on only after the handler is attached, so the first scan
            ' already reaches Barcode_BarCodeScanner.
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As Core.Hardware.Scanner.BarCodeData)

        Try
            ' The warning left by a previous bad scan is cleared and repainted before the web
            ' calls, which may take time.
            Me.btnWarning.Visible = False
            Me.Refresh()

            ' The ID is read from the raw barcode text at the position given by
            ' AppSettings.PozicePredprijemka.
            Dim IDPrijemka As Long = Core.Strings.Strings.GetIDFromBarCodeStringLong(Code.Original, Current.AppSettings.PozicePredprijemka)
            Dim resp As GetPredPrijemkaResponse = Current.WebService.GetPredPrijemka(Current.AppSettings.WebServicePassword, IDPrijemka)
            ' Any status other than OK shows the warning banner and plays the error tone instead
            ' of opening anything.
            Select Case resp.Status
                Case StatusInfo.OK
                    Dim res As ClearPredprijemkaDataResponse = Current.WebService.ClearPredPrijemkaData(Current.AppSettings.WebServicePassword, resp.PredPrijemka.Doklad)

                    ' If clearing fails, the error text is shown and the form is not opened; the
                    ' Finally block still re-activates the scanner.
                    If res.Status <> StatusInfo.OK Then
                        [Error].Show("Nastala chyba při updatu stavu položek předpříjemky." & vbCrLf & res.ErrorText)
                        Exit Sub
                    End If

                    ' The document value returned by the service is passed on, not the scanned ID.
                    RunPredPrijem(resp.PredPrijemka.Doklad)

                Case Else
                    Me.btnWarning.Text = "!!! Neplatný kód předpříjemky !!!"
                    Me.btnWarning.Visible = True
                    Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            End Select

        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            ' This runs on every path, including Exit Sub and exceptions, so the scanner is never
            ' left off after a scan.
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

    Private Sub frmSelectPredPrijemka_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Try
            'Odebrani obslužných událostí.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmSelectPredPrijemka_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            ' The F15 key behaves the same as the Zpet button.
            If e.KeyCode = Keys.F15 Then btnZpet_Click(Me, New System.EventArgs)
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub RunPredPrijem(ByVal IDPrijemka As Long)

        ' The handler is detached so that scans made inside the child dialog are not handled here
        ' as well.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Sound.PlayWavTone(Sound.SoundType.OK)
        TopMost = False
        Try
            Dim frmPred As New frmPredPrijemka(IDPrijemka)
            frmPred.ShowDialog()
            frmPred.Dispose()
        Finally
            ' This is in Finally so TopMost and the scan handler come back even if the child form
            ' throws.
            TopMost = True
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        End Try
        Current.BarCodeScanner.ScannerActivate = True

    End Sub

    Private Sub btnUzivatel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUzivatel.Click
        Me.btnWarning.Visible = False
        ' This uses the same detach and restore pattern as RunPredPrijem, without Try; the user
        ' label is refreshed only when the dialog returns OK.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        TopMost = False
        Dim dr As DialogResult
        With New frmScanUserID
            dr = .ShowDialog
            .Dispose()
        End With
        If dr = Windows.Forms.DialogResult.OK Then
            Me.btnUzivatel.Text = Current.AppSettings.UserName
        End If
        TopMost = True
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Current.BarCodeScanner.ScannerActivate = True
    End Sub

    Private Sub btnZpet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
