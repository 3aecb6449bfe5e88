' A barcode-driven product lookup screen. Each scan clears the display and asks the web service
' for every product matching the scanned code. The results are then shown one at a time, with a
' position counter and left/right paging. The result array, the current index and the last valid
' index are shared by all handlers: ReadProductInfo renders the entry the index points at, and
' ClearData resets both the fields and that state. The scan handler is attached in the
' constructor, detached while the shelf editor or orders dialog is open, and removed on closing.
Imports VELVALOR.DataTerminal.Core
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.AXControls

Namespace Core.Forms
Public Class frmIdentifikaceZbozi

#Region "Private Fields"
    ''' <summary>
    ''' Zero-based position of the displayed product within iData, which is why the counter label
    ''' adds one.
    ''' </summary>
    Private iAktualIndex As Integer = 0
    ''' <summary>
    ''' Last valid index, set to iData.Length - 1 after a successful scan. With three results it is
    ''' 2, and the counter runs from "1/3" to "3/3". ClearData resets it to 0, which is also its
    ''' value for a single result.
    ''' </summary>
    Private iMaxIndex As Integer = 0
    ''' <summary>
    ''' Results of the last successful scan. ClearData sets it to Nothing, which the paging, shelf
    ''' and stock handlers check to tell that no product is shown.
    ''' </summary>
    Private iData() As ProductInfo2
#End Region

#Region "Constructors"
    Public Sub New()
        MyBase.New()

        InitializeComponent()
        Application.DoEvents()

        ' Starts in the no-set layout: the product code button takes the full width of 316 and the
        ' set button is hidden. ClearData and ReadProductInfo use the same layout when a product
        ' has no set components.
        btnJKPOV.Size = New Size(316, 20)
        btnSada.Visible = False
        btnSada.Enabled = False
        btnObjednavky.Visible = False
        btnObjednavky.Enabled = False

        ' Povoleni prehledu
        Me.KeyPreview = True

        ' Vymazeme data a uzavreme prvni vstup
        ClearData()

        ' Must be matched by the RemoveHandler in the Closing handler, otherwise this form's
        ' handler stays attached to the shared scanner after the form closes.
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
        Current.BarCodeScanner.ScannerActivate = True

    End Sub
#End Region

#Region "Data Access"
    ''' <summary>
    ''' Renders iData(iAktualIndex) into every field. The caller must have set iData and kept the
    ''' index within 0..iMaxIndex; any exception is caught and shown.
    ''' </summary>
    Private Sub ReadProductInfo()

        Try

            lblPocet.Text = (iAktualIndex + 1).ToString & "/" & (iMaxIndex + 1).ToString
            lblPocet.Visible = True

            btnJKPOV.SetButtonStyle(ButtonOwn.Style.Left)

            btnJKPOV.Text = iData(iAktualIndex).JKPOV
            btnNazev.Text = iData(iAktualIndex).Nazev
            btnNazev2.Text = iData(iAktualIndex).Nazev2
            btnVyrobce.Text = iData(iAktualIndex).Vyrobce

            ' Joins three values with slashes. btnStav_Click lists the same three values
            ' separately, one per line.
            btnStav.Text = iData(iAktualIndex).Stav & "/" & iData(iAktualIndex).Rezervace _
                           & "/" & iData(iAktualIndex).Dispozice

            btnCenaMOC.Text = iData(iAktualIndex).CenaPult

            txtRegal.Text = iData(iAktualIndex).Regal

            ' Objednavky
            If iData(iAktualIndex).MaObjednavky Then
                btnObjednavky.Visible = True
                btnObjednavky.Enabled = True
            Else
                btnObjednavky.Visible = False
                btnObjednavky.Enabled = False
            End If

            ' Sestava
            If iData(iAktualIndex).Sada.Length = 0 Then
                btnJKPOV.Size = New Size(316, 20)
                btnSada.Visible = False
                btnSada.Enabled = False
            Else
                btnJKPOV.Size = New Size(210, 20)
                btnSada.Visible = True
                btnSada.Enabled = True
            End If

            ' The first pair disables paging at either end and the second re-enables it away from
            ' the ends, so each call fully recomputes the state. With one result (index 0, max 0)
            ' both buttons end disabled; at index 1 of max 2 both end enabled.
            If iAktualIndex = 0 Then btnLeft.Enabled = False
            If iAktualIndex = iMaxIndex Then btnRight.Enabled = False

            If iAktualIndex > 0 Then btnLeft.Enabled = True
            If iAktualIndex < iMaxIndex Then btnRight.Enabled = True

            Refresh()

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try

    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As VELVALOR.DataTerminal.Core.Hardware.Scanner.BarCodeData)

        Try

            ' Clearing first means a failed lookup never leaves the previous product on screen.
            ClearData()

            ' Sends the modified scan code together with the service password and warehouse
            ' setting from the application settings.
            Dim Response As GetProductInfoResponse = _
                   Current.WebService.GetProductsInfo2(Current.AppSettings.WebServicePassword, _
                                                       Current.AppSettings.Sklad, Code.Modified)

            Select Case Response.Status
                Case StatusInfo.OK
                    Sound.PlayWavTone(Sound.SoundType.OK)
                    iData = Response.ProductInfos
                    iAktualIndex = 0
                    iMaxIndex = iData.Length - 1
                    ReadProductInfo()

                ' Any status other than OK shows the not-found text. btnJKPOV_Click refuses to
                ' open that text as a detail.
                Case Else

                    ClearData()
                    btnJKPOV.Text = "!!! Nenalezeno !!!"
                    btnJKPOV.SetButtonStyle(ButtonOwn.Style.Center)
                    Sound.PlayWavTone(Sound.SoundType.Error)


            End Select

            ' Re-enables the scanner once the result is shown, after either outcome.
            Current.BarCodeScanner.ScannerActivate = True

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Resets the index, maximum and iData together, so the paging and detail handlers see no
    ''' product and do nothing.
    ''' </summary>
    Private Sub ClearData()

        Try
            ' Zobrazeni
            btnObjednavky.Visible = False
            btnObjednavky.Enabled = False
            btnJKPOV.Size = New Size(316, 20)
            btnSada.Visible = False
            btnSada.Enabled = False

            lblPocet.Visible = False
            btnLeft.Enabled = False
            btnRight.Enabled = False
            iAktualIndex = 0
            iMaxIndex = 0
            iData = Nothing
            btnJKPOV.Text = ""
            btnNazev.Text = ""
            btnNazev2.Text = ""
            btnVyrobce.Text = ""
            btnCenaMOC.Text = ""
            txtRegal.Text = ""
            btnStav.Text = ""
            Refresh()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try

    End Sub

#End Region

#Region "Other functions"
    ''' <summary>
    ''' TopMost is dropped while the modal text dialog is open so the dialog can appear above this
    ''' form, then restored.
    ''' </summary>
    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            TopMost = False
            Dim FRM As New UNI.frmShowLongText(Text, FormCaption)
            FRM.ShowDialog()
            FRM.Dispose()
            TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Key events"
    ''' <summary>
    ''' Each key runs a click handler only when the matching button is enabled, so the keyboard
    ''' follows the same availability as touch. F1 opens the set list and F2 the orders.
    ''' </summary>
    Private Sub frmIdentifikaceZbozi_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            ' Left and Up both page back; Right and Down both page forward.
            If e.KeyCode = Windows.Forms.Keys.Left Then 'Šipka <=
                If btnLeft.Enabled Then btnLeft_Click(Me, New EventArgs)
            End If
            If e.KeyCode = Windows.Forms.Keys.Up Then 'Šipka nahoru
                If btnLeft.Enabled Then btnLeft_Click(Me, New EventArgs)
            End If
            If e.KeyCode = Windows.Forms.Keys.Right Then 'Šipka =>
                If btnRight.Enabled Then btnRight_Click(Me, New EventArgs)
            End If
            If e.KeyCode = Windows.Forms.Keys.Down Then 'Šipka dolu
                If btnRight.Enabled Then btnRight_Click(Me, New EventArgs)
            End If

            If e.KeyCode = Windows.Forms.Keys.F1 Then
                If btnSada.Enabled Then btnSada_Click(Me, New EventArgs)
            End If
            If e.KeyCode = Windows.Forms.Keys.F2 Then
                If btnObjednavky.Enabled Then btnObjednavky_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmIdentifikaceZbozi_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            ' F14 opens the shelf editor and F15 leaves the screen.
            If e.KeyCode = Windows.Forms.Keys.F14 Then
                ' txtRegal_Click checks iData itself, so F14 with no product shown does nothing.
                txtRegal_Click(Me, New EventArgs)

            End If
            If e.KeyCode = Windows.Forms.Keys.F15 Then
                btnZpet_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Form Events"

    ''' <summary>
    ''' Deactivates the scanner and detaches the handler so scans stop reaching this form once it
    ''' closes.
    ''' </summary>
    Private Sub frmIdentifikaceZbozi_Closing(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' Odhlasime se z eventu
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = False
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Button Events"
    Private Sub btnJKPOV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            ' Skips empty text and the not-found placeholder set by the scan handler.
            If Trim(btnJKPOV.Text).Length > 0 And Not Trim(btnJKPOV.Text) = "!!! Nenalezeno !!!" Then
                ShowTextDetail(btnJKPOV.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnNazev_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNazev.Click
        Try
            If Trim(btnNazev.Text).Length > 0 Then
                ShowTextDetail(btnNazev.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnNazev2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNazev2.Click
        Try
            If Trim(btnNazev2.Text).Length > 0 Then
                ShowTextDetail(btnNazev2.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnVyrobce_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnVyrobce.Click
        Try
            If Trim(btnVyrobce.Text).Length > 0 Then
                ShowTextDetail(btnVyrobce.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnCenaMOC_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCenaMOC.Click
        Try
            If Trim(btnCenaMOC.Text).Length > 0 Then
                ShowTextDetail(btnCenaMOC.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Try
            ' Repeats the button state checks so a call that bypasses the button cannot move the
            ' index outside 0..iMaxIndex.
            If Not iData Is Nothing AndAlso btnLeft.Enabled AndAlso iAktualIndex > 0 Then
                iAktualIndex -= 1
                ReadProductInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Try
            ' Same bounds as paging back. With max 2, forward stops once the index reaches 2.
            If Not iData Is Nothing AndAlso btnRight.Enabled AndAlso iAktualIndex < iMaxIndex Then
                iAktualIndex += 1
                ReadProductInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            ' Sets a Cancel result, so a caller using ShowDialog sees Cancel when the user leaves.
            DialogResult = Windows.Forms.DialogResult.Cancel
            Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub txtRegal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtRegal.Click
        If Not iData Is Nothing Then
            ' Scans are detached while the shelf editor is open, so a scan cannot replace iData
            ' underneath it. The handler is re-attached once the editor closes.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
            TopMost = False
            ' Passes the shown product's code, its Dodal value and the current shelf text to the
            ' editor.
            Dim FRM As New frmIdentifikaceZboziAddRegal(iData(iAktualIndex).JKPOV, _
                iData(iAktualIndex).Dodal, _
                txtRegal.Text)
            ' Only an OK result copies the edited shelf back; any other result leaves the
            ' displayed text unchanged.
            If FRM.ShowDialog() = Windows.Forms.DialogResult.OK Then
                txtRegal.Text = FRM.Regal
            End If
            FRM.Dispose()
            TopMost = True
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner

        End If
    End Sub

    Private Sub btnSada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSada.Click
        Try
            ' Builds a header line and then one line per set component, with code, barcode and
            ' receiving barcode separated by semicolons. The text is shown in the read-only detail
            ' dialog.
            Dim Text As String = "Kód dodavatele;EAN" & vbNewLine
            For Each Item As BarCodes_Sada In iData(iAktualIndex).Sada
                Text += Item.Kod & ";" & Item.CarovyKod & ";" & Item.CarovyKod_Prijem & vbNewLine
            Next
            ShowTextDetail(Text, "Sestava obsahuje")
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnStav_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStav.Click
        Try
            ' Returns without a dialog when no product is shown.
            If iData Is Nothing Then Return
            Dim Text As String = "Stav : " & iData(iAktualIndex).Stav & vbNewLine
            Text += "Rezervace : " & iData(iAktualIndex).Rezervace & vbNewLine
            Text += "Dispozice : " & iData(iAktualIndex).Dispozice
            ShowTextDetail(Text, "Stav skladu")
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnObjednavky_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObjednavky.Click

        ' Scans are detached for the service call and the orders dialog. The AddHandler at the end
        ' sits outside the Try, so scanning is restored even when the call or dialog throws.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner

        Try
            Dim Response As GetObjednavkyResponse = _
                        Current.WebService.GetIdentifikaceZboziObjednavky( _
                        Current.AppSettings.WebServicePassword, _
                        iData(iAktualIndex).JKPOV, _
                        iData(iAktualIndex).Dodal)

            ' The dialog opens only for an OK status with at least one order; otherwise the tap
            ' has no visible effect.
            If Response.Status = StatusInfo.OK AndAlso Response.Objednavky.Length > 0 Then
                TopMost = False
                Dim FRM As New frmObjednavky(iData(iAktualIndex).JKPOV, _
                                             iData(iAktualIndex).Vyrobce, 1D, Response.Objednavky)
                FRM.ShowDialog()
                FRM.Dispose()
                TopMost = True

            End If
        Catch ex As Exception
            ' Restores TopMost here too, because the exception may come after it was cleared for
            ' the dialog.
            TopMost = True
            [Error].Show(ex.ToString)
        End Try

        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
    End Sub

#End Region

End Class
End Namespace
