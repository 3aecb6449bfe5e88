' Drives one receiving document (a předpříjemka) on a scanner terminal: it loads the header and
' items from the web service, shows one item at a time and books quantities received by barcode
' scan or manual entry. The full item list stays in iPredPrijemkaItems, while
' iPredPrijemkaItemsForCheck holds only the items still awaiting quantity, and every display
' refresh goes through ReadOrderItemInfo. Each booking sends the change to the server right away
' and adds a semicolon-separated line to iCSVData. That text is uploaded as PREDP_<Doklad>.txt
' either when no unfinished items remain or when the user quits. Scanner events reach
' Barcode_BarCodeScanner through a handler added in the constructor and removed on closing or
' failed load.
Imports VELVALOR.DataTerminal.Core.WebServiceDataTypes

Namespace Core.Forms
Public Class frmPredPrijemka
    Private iPredPrijemkaDokladID As Long = -1
    ''' <summary>
    ''' Document header; stays Nothing if loading fails.
    ''' </summary>
    Private iPredPrijemka As PredPrijemka = Nothing
    Private iPredPrijemkaItems As PredPrijemkaItem() = Nothing
    ''' <summary>
    ''' Items still awaiting quantity; Nothing means every item is finished, and ReadOrderItemInfo
    ''' treats that as the signal to upload and close.
    ''' </summary>
    Private iPredPrijemkaItemsForCheck As PredPrijemkaItem() = Nothing
    ''' <summary>
    ''' Index into iPredPrijemkaItemsForCheck, not into the full list.
    ''' </summary>
    Private iAktualIndex As Integer = 0
    Private iMaxIndex As Integer = 0
    ''' <summary>
    ''' ID of the displayed item, used by AddMnozstviPrijato to find the same item in the full list.
    ''' </summary>
    Private iAktualGUID As String = ""
    ''' <summary>
    ''' Lines of IDDB;JKPOV;Dodal;quantity;barcode;SADA or PRODUKT;position;user;timestamp, uploaded
    ''' at completion or on quitting.
    ''' </summary>
    Private iCSVData As Text.StringBuilder
    ''' <summary>
    ''' Barcode written into the next CSV line; cleared when a line must carry no code.
    ''' </summary>
    Private iBarCode As String = ""
    Private iPozice As String = ""
    ''' <summary>
    ''' Set once the user agrees to work without a position, so the question is not asked again on
    ''' this form.
    ''' </summary>
    Private iPokracovatBezPozice As Boolean = False

    Public Sub New(ByVal _PredPrijemkaDokladID As Long)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        Application.DoEvents()

        ' Start in the layout for an item without sets; ReadOrderItemInfo switches to the narrow
        ' layout when the shown item has sets.
        BtnSada.Visible = False
        BtnSada.Enabled = False
        ProgressBar2.Visible = False
        ProgressBar2.Enabled = False
        btnVyrobce.Size = New Size(224, 20)
        btnZbyva.Size = New Size(224, 20)
        Me.KeyPreview = True
        ' Subscribe before loading, because Nacist may already finish and close the form through
        ' ReadOrderItemInfo.
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        iPredPrijemkaDokladID = _PredPrijemkaDokladID
        btnWarning.Visible = False
        btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
        Me.AxInfoPanel2.Caption = "Uživatel : " & Current.AppSettings.UserName
        Try
            Nacist()
        Catch
            ' Undo the subscription on a failed load so the scanner event keeps no reference to
            ' this form, then pass the error to the caller.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Throw
        End Try
        Current.BarCodeScanner.ScannerActivate = True
    End Sub

    Private Sub Nacist()
        iCSVData = New Text.StringBuilder
        ' On a non-OK status the fields keep their initial values and no item is displayed.
        Dim Response As GetPredPrijemkaDetailsResponse = Current.WebService.GetPredPrijemkaDetails(Current.AppSettings.WebServicePassword, iPredPrijemkaDokladID)
        If Response.Status <> StatusInfo.OK Then
            [Error].Show("Chyba při načítání předpříjemky." & vbNewLine & Response.ErrorText)
            Exit Sub
        End If
        iPredPrijemka = Response.PredPrijemka
        iPredPrijemkaItems = Response.PredPrijemkaItems
        ' At first the check list is the very same array as the full list, so items already fully
        ' delivered are shown too; the first booking rebuilds it through
        ' ReadOrderItemForExpedition.
        iPredPrijemkaItemsForCheck = iPredPrijemkaItems

        iAktualIndex = 0
        iMaxIndex = iPredPrijemkaItems.Length - 1
        ProgressBar1.Minimum = 0
        ' Starts at the header piece count; AddMnozstviPrijato later replaces it with the summed
        ' expected quantities.
        ProgressBar1.Maximum = CInt(iPredPrijemka.PocetKusu)

        Me.btnExpediceDokladu.Text = iPredPrijemka.Doklad
        ReadOrderItemInfo()
    End Sub

    Private Sub btnExpediceDokladu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpediceDokladu.Click
        Try
            btnWarning.Visible = False
            Dim msg As String = iPredPrijemka.Davka & " " & iPredPrijemka.Doklad & vbNewLine & _
                iPredPrijemka.Firma & vbNewLine & _
                iPredPrijemka.Dod_Faktura & vbNewLine & _
                iPredPrijemka.Prijemka & vbNewLine & _
                iPredPrijemka.Poznamka
            ShowTextDetail(msg, "Detail předpříjemky")
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is dropped so the modal dialog can appear above this form, and restored
            ' afterwards.
            Me.TopMost = False
            Dim frmDetail As New UNI.frmShowLongText(Text, FormCaption)
            frmDetail.ShowDialog()
            frmDetail.Dispose()
            Me.TopMost = True
        Catch Exc As Exception
            [Error].Show(Exc.ToString)
        End Try
    End Sub

    Private Sub frmPredPrijemka_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
    End Sub

    Private Sub frmPredPrijemka_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Left Then
                ' Up acts like Left and Down acts like Right, so either key pair pages through the
                ' items.
                If btnLeft.Enabled Then btnLeft_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Up Then
                If btnLeft.Enabled Then btnLeft_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Right Then
                If btnRight.Enabled Then btnRight_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Down Then
                If btnRight.Enabled Then btnRight_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.F1 Then
                If BtnSada.Enabled Then BtnSada_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.F2 Then
                btnPozice_Click(Me, New System.EventArgs)
            End If
        Catch exc As Exception
            [Error].Show(exc.ToString)
        End Try
    End Sub

    Private Sub frmPredPrijemka_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = System.Windows.Forms.Keys.F14 Then
                btnRucniZadani_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.F15 Then
                btnZpet_Click(Me, New System.EventArgs)
            End If
        Catch exc As Exception
            [Error].Show(exc.ToString)
        End Try
    End Sub

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Try
            ' The Enabled check also guards keyboard calls, which bypass the button itself.
            If iPredPrijemkaItems IsNot Nothing AndAlso btnLeft.Enabled AndAlso iAktualIndex > 0 Then
                iAktualIndex -= 1
                ReadOrderItemInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Try
            If iPredPrijemkaItems IsNot Nothing AndAlso btnRight.Enabled AndAlso iAktualIndex < iMaxIndex Then
                iAktualIndex += 1
                ReadOrderItemInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the check list from the full list, keeping only items whose expected and delivered
    ''' quantities differ. If none qualify, the list stays Nothing. Items delivered above the
    ''' expected quantity also stay, because the test is inequality.
    ''' </summary>
    Private Sub ReadOrderItemForExpedition()
        Try
            iPredPrijemkaItemsForCheck = Nothing
            Dim q As Integer = 0
            For Each i As PredPrijemkaItem In iPredPrijemkaItems
                If i.Ocekavano <> i.Dodano Then
                    ' The array grows by one slot per match, so a result of Nothing rather than an
                    ' empty array means no items remain.
                    Array.Resize(iPredPrijemkaItemsForCheck, q + 1)
                    iPredPrijemkaItemsForCheck(q) = i
                    q += 1
                End If
            Next
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ReadOrderItemInfo()
        Try
            If iPredPrijemkaItemsForCheck Is Nothing Then
                ' Everything is delivered: the CSV is uploaded, and an upload error is shown but
                ' the form still completes and closes with OK.
                Dim response As WriteCSVDataResponse = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, _
                                                                                   "PREDP_" & iPredPrijemka.Doklad & ".txt", iCSVData.ToString)
                If response.Status <> StatusInfo.OK Then
                    [Error].Show("Nastala chyba při zápisu CSV dat předpříjemky" & vbNewLine & response.ErrorText)
                End If
                Me.TopMost = False
                Dim frmPredPrijemkaHotovo As New frmPredPrijemkaHotovo(Trim(iPredPrijemka.Davka & " " & iPredPrijemka.Doklad))
                frmPredPrijemkaHotovo.ShowDialog()
                frmPredPrijemkaHotovo.Dispose()
                Me.TopMost = True
                Me.DialogResult = Windows.Forms.DialogResult.OK
                Me.Close()
                Exit Sub
            End If

            btnWarning.Visible = False
            iMaxIndex = iPredPrijemkaItemsForCheck.Length - 1
            ' Resets to the first item when the list has shrunk below the current index; for
            ' example, at index 4 of 5 items, a rebuild down to 3 items shows item 1/3.
            If iAktualIndex > iMaxIndex Then iAktualIndex = 0
            Me.lblPocet.Text = (iAktualIndex + 1) & "/" & (iMaxIndex + 1)
            Me.lblPocet.Visible = True

            btnJKPOV.Text = iPredPrijemkaItemsForCheck(iAktualIndex).JKPOV
            btnVyrobce.Text = iPredPrijemkaItemsForCheck(iAktualIndex).Vyrobce
            ' Remaining quantity, for example 10 expected and 4 delivered shows 6.
            btnZbyva.Text = iPredPrijemkaItemsForCheck(iAktualIndex).Ocekavano - iPredPrijemkaItemsForCheck(iAktualIndex).Dodano

            If iPredPrijemkaItemsForCheck(iAktualIndex).Sady.Length > 0 Then
                BtnSada.Visible = True
                BtnSada.Enabled = True
                btnZbyva.Size = New Size(106, 20)
                ProgressBar2.Visible = True
                ProgressBar2.Enabled = True
                btnVyrobce.Size = New Size(106, 20)

                ' Counts every part of every set and how many parts are already received, to drive
                ' the set progress bar.
                Dim MaxPozic As Integer = 0
                Dim MaxExpedovano As Integer = 0
                For Each SadaCaru As SadaCarKodu In iPredPrijemkaItemsForCheck(iAktualIndex).Sady
                    For Each Sada As SadaCarKodu_Polozka In SadaCaru.SadaCarKodu1
                        MaxPozic += 1
                        If Sada.Expedovano_Prijmuto Then MaxExpedovano += 1
                    Next
                Next
                ProgressBar2.Maximum = MaxPozic
                ProgressBar2.Minimum = 0
                ProgressBar2.Value = MaxExpedovano
            Else
                BtnSada.Visible = False
                BtnSada.Enabled = False
                btnZbyva.Size = New Size(224, 20)
                ProgressBar2.Visible = False
                ProgressBar2.Enabled = False
                btnVyrobce.Size = New Size(224, 20)
            End If

            ' The ID is kept as a string because AddMnozstviPrijato matches items by comparing
            ' ToString values.
            iAktualGUID = iPredPrijemkaItemsForCheck(iAktualIndex).ID.ToString

            ' With a single item both navigation buttons end up disabled, since the index is both
            ' 0 and the maximum.
            If iAktualIndex = 0 Then btnLeft.Enabled = False
            If iAktualIndex = iMaxIndex Then btnRight.Enabled = False
            If iAktualIndex > 0 Then btnLeft.Enabled = True
            If iAktualIndex < iMaxIndex Then btnRight.Enabled = True
            Me.Refresh()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Function VerifyPozice() As Boolean
        ' Asks at most once per form while no position is scanned; a No aborts the scan or manual
        ' entry that called it.
        If Trim(iPozice).Length = 0 And Not iPokracovatBezPozice Then
            Dim _frm As New frmYesNoDialog("Nemáte naskenovanou pozici, pokračovat v příjemce bez této informace?", "Pozice")
            If _frm.ShowDialog() = Windows.Forms.DialogResult.Yes Then
                iPokracovatBezPozice = True
                Return True
            Else
                Return False
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Matches a scanned code in three passes: set parts first, then whole codes of items without
    ''' sets, then whole codes of any item. The first hit moves the display to that item and jumps
    ''' to the evaluation step.
    ''' </summary>
    Private Sub Barcode_BarCodeScanner(ByVal Code As Hardware.Scanner.BarCodeData)
        Try
            If Not VerifyPozice() Then Exit Sub

            iBarCode = Code.Modified

            btnWarning.Visible = False
            Me.Refresh()

            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim k As Integer = 0
            Dim FindSada As Boolean = False
            Dim FindCode As Boolean = False
            Dim FindLikeCode As Boolean = False

            For i = 0 To iPredPrijemkaItemsForCheck.Length - 1
                If iPredPrijemkaItemsForCheck(i).Sady.Length > 0 Then
                    For j = 0 To iPredPrijemkaItemsForCheck(i).Sady.Length - 1
                        For k = 0 To iPredPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1.Length - 1
                            ' Only parts not yet received can match. The part's own code and its
                            ' receiving code are both accepted, compared trimmed and
                            ' case-insensitive.
                            If Not iPredPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).Expedovano_Prijmuto AndAlso _
                                (Trim(iPredPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).CarovyKod.ToLower) = Trim(Code.Modified.ToLower) Or _
                                Trim(iPredPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).CarovyKod_Prijem.ToLower) = Trim(Code.Modified.ToLower)) Then
                                '--- Zapsat nalezený kód do CSV
                                iCSVData.AppendLine(iPredPrijemkaItemsForCheck(i).IDDB.ToString & ";" & _
                                    iPredPrijemkaItemsForCheck(i).JKPOV.ToString & ";" & iPredPrijemkaItemsForCheck(i).Dodal.ToString & _
                                    ";1;" & iBarCode & ";SADA;" & iPozice & ";" & Current.AppSettings.UserID & ";" & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                                ' Cleared after the SADA line so that the PRODUKT line later
                                ' written for the finished set carries no barcode.
                                iBarCode = ""
                                '--- Označení části jako expedované
                                iPredPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).Expedovano_Prijmuto = True
                                Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.OK)
                                iAktualIndex = i
                                ReadOrderItemInfo()
                                FindSada = True
                                GoTo Vyhodnoceni
                            End If
                        Next
                    Next
                End If
            Next

            '--- Kontrola na celé kódy pokud není SADA
            For i = 0 To iPredPrijemkaItemsForCheck.Length - 1
                For Each BarKod As String In iPredPrijemkaItemsForCheck(i).BarCodes
                    ' Whole-item codes count here only for items without sets.
                    If Trim(BarKod).ToLower = Trim(Code.Modified.ToLower) And iPredPrijemkaItemsForCheck(i).Sady.Length = 0 Then
                        iAktualIndex = i
                        ReadOrderItemInfo()
                        FindCode = True
                        GoTo Vyhodnoceni
                    End If
                Next
            Next

            '--- Kontrola na like kódy
            For i = 0 To iPredPrijemkaItemsForCheck.Length - 1
                For Each BarKod As String In iPredPrijemkaItemsForCheck(i).BarCodes
                    ' Pass two already caught items without sets, so a match here is the whole
                    ' code of an item that has sets, which leads to the warning to scan its parts.
                    If Trim(BarKod).ToLower = Trim(Code.Modified.ToLower) Then
                        iAktualIndex = i
                        ReadOrderItemInfo()
                        FindLikeCode = True
                        GoTo Vyhodnoceni
                    End If
                Next
            Next

Vyhodnoceni:
            ' An unknown code and a set item scanned by its whole code both end with a warning and
            ' error tone, and no quantity is booked.
            If Not FindSada And Not FindCode Then
                If Not FindLikeCode Then
                    btnWarning.Text = "!! Neplatný kód zboží !!"
                    btnWarning.Visible = True
                    Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                    Exit Sub
                Else
                    btnWarning.Text = "!! SADA - skenujte jednotlivé části !!"
                    btnWarning.Visible = True
                    Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                    Exit Sub
                End If
            End If

            Dim Hotovo As Boolean = False
            If FindSada Then
                '--- Zjištění jestli je sada vyexpedována
                Dim NalezLength As Integer = 0
                Dim ExpedovanoLength As Integer = 0
                ' Marks at most one set per scan: the first not-yet-finished set whose parts are
                ' now all received. If no set is complete yet, Hotovo stays False and only the
                ' part scan is recorded.
                For x As Integer = 0 To iPredPrijemkaItemsForCheck(iAktualIndex).Sady.Length - 1
                    If Not iPredPrijemkaItemsForCheck(iAktualIndex).Sady(x).Expedovano_Prijmuto Then
                        Dim SadaHotova As Boolean = True
                        For Each kod As SadaCarKodu_Polozka In iPredPrijemkaItemsForCheck(iAktualIndex).Sady(x).SadaCarKodu1
                            If Not kod.Expedovano_Prijmuto Then SadaHotova = False
                        Next
                        If SadaHotova Then
                            iPredPrijemkaItemsForCheck(iAktualIndex).Sady(x).Expedovano_Prijmuto = True
                            Hotovo = True
                            Exit For
                        End If
                    End If
                Next
            Else
                Hotovo = True
            End If

            If Hotovo Then
                ' With auto-confirm on, one piece is booked without a dialog while at least one
                ' remains. Otherwise, or when nothing remains, the quantity dialog opens.
                If Current.AppSettings.AutoConfirmOnePieceOfGood Then
                    If (iPredPrijemkaItemsForCheck(iAktualIndex).Ocekavano - iPredPrijemkaItemsForCheck(iAktualIndex).Dodano) >= 1 Then
                        ZmenaStavu(1, False, PredPrijemkaTypZapisu.Dodano)
                    Else
                        RucniZadani()
                    End If
                Else
                    RucniZadani()
                End If
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            ' Re-enabled even after a failure, because RucniZadani and BtnSada_Click switch the
            ' scanner off during their dialogs.
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub


    Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            btnWarning.Visible = False
            Dim msg As String = "JKPOV : " & iPredPrijemkaItemsForCheck(iAktualIndex).JKPOV & vbNewLine & _
                "Název : " & iPredPrijemkaItemsForCheck(iAktualIndex).Nazev & vbNewLine & _
                "Poznámka : " & iPredPrijemkaItemsForCheck(iAktualIndex).PoznamkaPolozka
            ShowTextDetail(msg, "Detail položky")
        Catch Exc As Exception
            [Error].Show(Exc.ToString)
        End Try
    End Sub

    Private Sub btnVyrobce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyrobce.Click
        Try
            btnWarning.Visible = False
            If Trim(btnVyrobce.Text).Length > 0 Then
                ShowTextDetail(btnVyrobce.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnObjednano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZbyva.Click
        Try
            btnWarning.Visible = False
            If Trim(btnZbyva.Text).Length > 0 Then
                ShowTextDetail(btnZbyva.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Walks the full list rather than the check list, so the progress totals cover the whole
    ''' document. The matching item gets the quantity added locally, sent to the server and logged
    ''' to the CSV.
    ''' </summary>
    Private Sub AddMnozstviPrijato(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean, ByVal TypPolozky As PredPrijemkaTypZapisu)
        Try
            Dim NaExpedovaniKumulativ As Decimal = 0.0
            Dim ExpedovanoKumulativ As Decimal = 0.0
            For Each PredPrijemkaItem As PredPrijemkaItem In iPredPrijemkaItems
                If PredPrijemkaItem.ID.ToString = iAktualGUID.ToString Then
                    PredPrijemkaItem.Dodano += Mnozstvi
                    ' The OK tone plays only when delivery exactly reaches the expected quantity,
                    ' not when it goes past it.
                    If PredPrijemkaItem.Ocekavano = PredPrijemkaItem.Dodano Then
                        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.OK)
                    End If

                    If Rucne Then
                        ' Manual entries also flag the item for manual checking on the server;
                        ' this call's response is not checked.
                        Current.WebService.UpdatePredPrijemkaPolozkaKontrolaRucne(Current.AppSettings.WebServicePassword, _
                                                                            PredPrijemkaItem.IDDB, True)
                    End If

                    Dim response As UpdatePredPrijemkaPolozkaResponse = Current.WebService.UpdatePredPrijemkaPolozka(Current.AppSettings.WebServicePassword, _
                                                                                       PredPrijemkaItem.IDDB, TypPolozky, Mnozstvi, Current.AppSettings.UserID)
                    If response.Status <> StatusInfo.OK Then
                        [Error].Show("Nastala chyba při updatu stavu položky předpříjemky." & vbNewLine & response.ErrorText)
                    End If

                    ' The barcode field is empty after manual entry or after a set scan, because
                    ' iBarCode was cleared in those paths.
                    iCSVData.AppendLine(PredPrijemkaItem.IDDB.ToString & ";" & _
                        PredPrijemkaItem.JKPOV.ToString & ";" & PredPrijemkaItem.Dodal.ToString & _
                        ";" & Mnozstvi & ";" & iBarCode & ";PRODUKT;" & iPozice & ";" & Current.AppSettings.UserID & ";" & Format(Now, "dd.MM.yyyy HH:mm:ss"))
                End If
                NaExpedovaniKumulativ += PredPrijemkaItem.Ocekavano
                ExpedovanoKumulativ += PredPrijemkaItem.Dodano
            Next
            Hardware.Sound.PlaySystemTone(Hardware.Sound.SystemSoundType.Success)
            Try
                ' For example, items expecting 3 and 2.5 with 1 and 2 delivered give a maximum of
                ' 6 and a value of 3. The inner Try swallows the error that a value above the
                ' maximum would raise, for instance when more is delivered than expected.
                ProgressBar1.Maximum = Math.Ceiling(NaExpedovaniKumulativ)
                ProgressBar1.Value = Math.Round(ExpedovanoKumulativ, 0)
            Catch
            End Try
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try


    End Sub

    Private Sub RucniZadani()
        Try
            ' The scanner is off while the quantity dialog is open, so scans cannot start another
            ' booking meanwhile; the Finally turns it back on.
            Current.BarCodeScanner.ScannerActivate = False
            Me.TopMost = False
            ' The dialog is offered the remaining quantity of the shown item; on OK the entered
            ' quantity and entry type are booked as manual.
            Dim frMnozstvi As New frmPredPrijemkaMnozstvi(btnJKPOV.Text, btnVyrobce.Text, iPredPrijemkaItemsForCheck(iAktualIndex).Ocekavano - iPredPrijemkaItemsForCheck(iAktualIndex).Dodano)
            Select Case frMnozstvi.ShowDialog()
                Case Windows.Forms.DialogResult.OK
                    ZmenaStavu(frMnozstvi.Dodano, True, frMnozstvi.TypPolozky)
            End Select
            frMnozstvi.Dispose()
            Me.TopMost = True
        Catch exc As Exception
            [Error].Show(exc.ToString)
        Finally
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: book the quantity, rebuild the list of unfinished items, then refresh the
    ''' display, which may upload the CSV and close the form.
    ''' </summary>
    Private Sub ZmenaStavu(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean, ByVal TypPolozky As PredPrijemkaTypZapisu)
        AddMnozstviPrijato(Mnozstvi, Rucne, TypPolozky)
        ReadOrderItemForExpedition()
        ReadOrderItemInfo()
    End Sub

    Private Sub btnRucniZadani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRucniZadani.Click
        If Not VerifyPozice() Then Exit Sub
        btnWarning.Visible = False
        ' A manual entry must not reuse the last scanned code in its CSV line.
        iBarCode = ""
        RucniZadani()
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKonec.Click
        Try
            Me.TopMost = False
            Dim Warning As Boolean = False
            ' The closing dialog is told whether any bookings were recorded, and only then is the
            ' partial CSV uploaded.
            If Trim(iCSVData.ToString).Length > 0 Then Warning = True
            Dim frmPredPrijemkaUkoncit As New frmPredPrijemkaUkoncit(Warning)
            Dim Result As DialogResult = frmPredPrijemkaUkoncit.ShowDialog()
            frmPredPrijemkaUkoncit.Dispose()
            Me.TopMost = True
            If Result = Windows.Forms.DialogResult.Yes Then
                If Warning Then
                    Dim response As WriteCSVDataResponse = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, _
                                                                                       "PREDP_" & iPredPrijemka.Doklad & ".txt", iCSVData.ToString)
                    If response.Status <> StatusInfo.OK Then
                        [Error].Show("Nastala chyba při zápisu CSV dat předpříjemky" & vbNewLine & response.ErrorText)
                    End If
                End If
                ' Quitting closes with Cancel, unlike completion in ReadOrderItemInfo, which
                ' closes with OK.
                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Catch Exc As Exception
            [Error].Show(Exc.ToString)
        End Try
    End Sub

    Private Sub BtnSada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSada.Click
        Try
            Current.BarCodeScanner.ScannerActivate = False
            If iPredPrijemkaItemsForCheck(iAktualIndex).Sady IsNot Nothing Then
                Me.TopMost = False
                ' Opens the set view with the shown item's sets, expected quantity and JKPOV,
                ' while the scanner is off.
                Dim frmExpediceSada As New frmExpediceSada(iPredPrijemkaItemsForCheck(iAktualIndex).Sady, iPredPrijemkaItemsForCheck(iAktualIndex).Ocekavano, iPredPrijemkaItemsForCheck(iAktualIndex).JKPOV)
                frmExpediceSada.ShowDialog()
                frmExpediceSada.Dispose()
                Me.TopMost = True
            Else
                Return
            End If
        Catch Exc As Exception
            [Error].Show(Exc.ToString)
        Finally
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub

    Private Sub btnPozice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPozice.Click
        Try
            ' The handler is detached so that scans taken while the position dialog is open are
            ' not treated as goods codes here; it is always reattached in the Finally.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Me.TopMost = False
            Dim FScanPozice As New frmScanPozice()
            If FScanPozice.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The position is only replaced when the dialog returns OK; it then goes into
                ' every later CSV line.
                iPozice = FScanPozice.Umisteni
                btnPozice.Text = iPozice
            End If
            FScanPozice.Dispose()
        Catch Exc As Exception
            [Error].Show(Exc.ToString)
        Finally
            Me.TopMost = True
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        End Try
    End Sub

    Private Sub Label2_ParentChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label2.ParentChanged

    End Sub
End Class
End Namespace
