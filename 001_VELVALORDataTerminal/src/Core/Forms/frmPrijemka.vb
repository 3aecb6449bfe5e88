' Drives the goods-receipt screen of a handheld terminal. It loads one receipt document and its
' items from the web service, lets the operator page through the items still awaiting receipt, and
' books received quantities either from barcode scans or from a manual quantity dialog. Scans
' arrive through the shared scanner's BarCodeScanner event; a match updates the in-memory item,
' appends a semicolon-separated line to iCSVData, and may route the quantity into open orders
' through a separate dialog. After each booking ZmenaStavu rebuilds the filtered list
' iPrijemkaItemsForCheck and ReadOrderItemInfo redraws the current item, finishing and closing the
' form once no item remains. The collected lines are sent to the service as a text file named
' after the batch and document number, either on completion or when the operator ends early.
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.AXControls

Namespace Core.Forms

    ''' <summary>Příjem zboží</summary>
    Public Class frmPrijemka

#Region "Private variables"

        ''' <summary>ID hlavičky příjemky</summary>
        Private iPrijemkaDokladID As Long = -1

        ''' <summary>Hlavička příjemky</summary>
        Private iPrijemka As Prijemka = Nothing

        ''' <summary>Položky hlavičky příjemky</summary>
        Private iPrijemkaItems() As PrijemkaItem = Nothing

        ''' <summary>Položky hlavičky příjemky pro kontrolu - filtrované</summary>
        Private iPrijemkaItemsForCheck() As PrijemkaItem = Nothing

        ''' <summary>Zakázky načtené k dokladu</summary>
        ''' <remarks>Prázdné, pokud se zakázky nemají načítat</remarks>
        Private iPrijemkaObjednavky() As Objednavka = Nothing

        ''' <summary>Aktuální index položky v iPrijemkaItems</summary>
        Private iAktualIndex As Integer = 0

        ''' <summary>Maximální index položky v iPrijemkaItems</summary>
        Private iMaxIndex As Integer = 0

        ''' <summary>Aktuální GUID položky v iPrijemkaItems</summary>
        Private iAktualGUID As String = ""

        ''' <summary>Data pro zapsání do CSV souboru</summary>
        Private iCSVData As System.Text.StringBuilder

        ''' <summary>Čárový kód</summary>
        Private iBarCode As String = ""

        ''' <summary>Pozice</summary>
        Private iPozice As String = ""

        ''' <summary>Pokud false, tak se zeptat na pozici (dialog)</summary>
        Private iPokracovatBezPozice As Boolean = False

#End Region

#Region "Constructor"

        ''' <summary>Příjem zboží</summary>
        ''' <param name="_PrijemkaDokladID">ID hlavičky</param>
        Public Sub New(ByVal _PrijemkaDokladID As Long)

            ' This call is required by the Windows Form Designer.
            InitializeComponent()

            ' Add any initialization after the InitializeComponent() call.
            Application.DoEvents()

            ' Stored before anything else because every web-service call below, including the item
            ' colouring and Nacist, identifies the receipt by this ID.
            iPrijemkaDokladID = _PrijemkaDokladID

            ' Start in the layout for an item without sets: set button and set progress bar
            ' hidden, manufacturer and remaining buttons at the full 224-pixel width;
            ' ReadOrderItemInfo switches between this and the narrow 106-pixel layout for each
            ' item.
            BtnSada.Visible = False
            BtnSada.Enabled = False

            ProgressBar2.Visible = False
            ProgressBar2.Enabled = False
            btnVyrobce.Size = New System.Drawing.Size(224, 20)
            btnZbyva.Size = New System.Drawing.Size(224, 20)

            'Načíst formu
            Me.KeyPreview = True

            'Nastavit - načítám
            Current.WebService.SetDokladPolozkyBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, iPrijemkaDokladID, Barva.Cervena)

            'Registrovat událost načtení čárového kódu
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner

            ' The warning button stays hidden until a scan fails to match; most actions hide it
            ' again.
            btnWarning.Visible = False
            btnWarning.SetButtonStyle(ButtonOwn.Style.Center)

            'Info o uživateli
            AxInfoPanel2.Caption = "Uživatel : " + Current.AppSettings.UserName

            ' The scan handler is registered before loading, so if Nacist throws it is removed
            ' again before rethrowing; otherwise the shared scanner would keep calling into a form
            ' that is never shown.
            Try
                Nacist()
            Catch
                RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
                Throw
            End Try
            ' Scanning is enabled only after loading; RucniZadani and BtnSada_Click turn it off
            ' while their dialogs are open and turn it back on afterwards.
            Current.BarCodeScanner.ScannerActivate = True
        End Sub

        ''' <summary>Načtení hlavičky a položek</summary>
        Private Sub Nacist()

            ' Each load starts an empty log; its content is what gets written to the service, and
            ' its emptiness decides in btnKonec_Click whether anything is written at all.
            iCSVData = New System.Text.StringBuilder

            'Načtu hlavičku
            Dim result_PrijemkaDetails As GetPrijemkaDetailsResponse = Current.WebService.GetPrijemkaDetails(Current.AppSettings.WebServicePassword, iPrijemkaDokladID)

            ' On a failed header request only the error is shown; iPrijemka and the item arrays
            ' stay Nothing, so the navigation handlers return early on their Nothing checks.
            If result_PrijemkaDetails.Status <> StatusInfo.OK Then
                [Error].Show("Chyba při načítání příjemky." + vbNewLine + result_PrijemkaDetails.ErrorText)
            Else

                'Předám si data
                iPrijemka = result_PrijemkaDetails.Prijemka
                iPrijemkaItems = result_PrijemkaDetails.PrijemkaItems
                ' At first every item is listed, including any whose Dodano already equals
                ' Prijmuto; the filter in ReadOrderItemForExpedition is applied only after the
                ' first booking.
                iPrijemkaItemsForCheck = iPrijemkaItems

                'Index
                iAktualIndex = 0
                ' An empty item array gives -1 here; ReadOrderItemInfo recomputes the bound from
                ' the filtered array anyway.
                iMaxIndex = iPrijemkaItems.Length - 1

                'Nastavení progresu - kusovník
                ProgressBar1.Minimum = 0
                ' The first progress range comes from the header's piece count; AddMnozstviPrijato
                ' later replaces it with the rounded-up sum of Dodano over all items.
                ProgressBar1.Maximum = CInt(iPrijemka.PocetKusu)

                'Zakázky ?
                If Current.AppSettings.PrijemkaObjednavky = True Then
                    ' Orders are loaded only when the setting is on; if the request fails,
                    ' iPrijemkaObjednavky stays Nothing and ZmenaStavu then skips order allocation
                    ' entirely.
                    Dim result_PrijemkaObjednavky As GetObjednavkyResponse = Current.WebService.GetPrijemkaObjednavky(Current.AppSettings.WebServicePassword, iPrijemkaDokladID)

                    If result_PrijemkaObjednavky.Status <> StatusInfo.OK Then
                        [Error].Show("Chyba při načítání dat objednávek k příjemce." + vbNewLine + result_PrijemkaObjednavky.ErrorText)
                    Else
                        iPrijemkaObjednavky = result_PrijemkaObjednavky.Objednavky
                    End If
                End If

                'Načtu hlavičku
                btnExpediceDokladu.Text = CStr(iPrijemka.Doklad)

                'Načtu polozku
                ReadOrderItemInfo()
            End If
        End Sub

#End Region

#Region "btnExpediceDokladu_Click"

        ''' <summary>Detail příjemky</summary>
        Private Sub btnExpediceDokladu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpediceDokladu.Click

            Try
                'Vypnu varování
                btnWarning.Visible = False

                ' The detail text has batch and document number on the first line, then supplier
                ' firm, supplier invoice and note, one per line.
                Dim Txt As String = iPrijemka.Davka + " " + CStr(iPrijemka.Doklad) + vbNewLine + _
                iPrijemka.Firma + vbNewLine + _
                iPrijemka.Dod_Faktura + vbNewLine + _
                iPrijemka.Poznamka

                'Detail textu
                ShowTextDetail(Txt, "Detail příjemky")
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

        ''' <summary>Zobrazí detail textu v novém okně</summary>
        ''' <param name="Text">Detail</param>
        ''' <param name="FormCaption">Nadpis okna</param>
        Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")

            Try
                ' TopMost is dropped while the modal text window is open so that the window can
                ' appear above this form, and it is restored afterwards.
                Me.TopMost = False

                Dim frmX As New Forms.UNI.frmShowLongText(Text, FormCaption)
                frmX.ShowDialog()
                frmX.Dispose()

                Me.TopMost = True
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "Form events"

        ''' <summary>Před uzavřením uvolní zachycení čárových kódů</summary>
        Private Sub frmPrijemka_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
            ' Detaches from the shared scanner when the form closes, so later scans no longer
            ' reach this form's handler.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        End Sub

#End Region

#Region "KeyDown"
        ''' <summary>Klávesová zkratka</summary>
        Private Sub frmPrijemka_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
            Try
                ' With KeyPreview set in the constructor, the form sees these keys before the
                ' focused control; Left and Up both go to the previous item, Right and Down to the
                ' next, each only while the matching arrow button is enabled.
                If e.KeyCode = Keys.Left Then
                    If btnLeft.Enabled Then btnLeft_Click(Me, New EventArgs)
                End If

                If e.KeyCode = Keys.Up Then
                    If btnLeft.Enabled Then btnLeft_Click(Me, New EventArgs)
                End If

                If e.KeyCode = Keys.Right Then
                    If btnRight.Enabled Then btnRight_Click(Me, New EventArgs)
                End If

                If e.KeyCode = Keys.Down Then
                    If btnRight.Enabled Then btnRight_Click(Me, New EventArgs)
                End If

                ' F1 opens the set dialog only when the current item has sets, since BtnSada is
                ' enabled just in that case; F2 always opens the position scan.
                If e.KeyCode = Keys.F1 Then
                    If BtnSada.Enabled Then BtnSada_Click(Me, New EventArgs)
                End If

                If e.KeyCode = Keys.F2 Then
                    btnPozice_Click(Me, New EventArgs)
                End If

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub
#End Region

#Region "KeyUp"
        ''' <summary>Klávesová zkratka</summary>
        Private Sub frmPrijemka_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
            Try
                ' F14 and F15 are handled on key release and map to manual quantity entry and to
                ' ending the receipt.
                If e.KeyCode = Keys.F14 Then
                    btnRucniZadani_Click(Me, New EventArgs)
                End If

                If e.KeyCode = Keys.F15 Then
                    btnKonec_Click(Me, New EventArgs)
                End If

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub
#End Region

#Region "btnLeft_Click"

        ''' <summary>Předchozí položka</summary>
        Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
            ' Moves back one item in the filtered list; the index never goes below zero, and
            ' ReadOrderItemInfo redraws the item and re-evaluates both arrow buttons.
            Try
                'Mám data ?
                If iPrijemkaItems Is Nothing Then Return

                'Je Enabled ?
                If btnLeft.Enabled = False Then Return

                'Je lze vyplnit nižší ?
                If iAktualIndex > 0 Then
                    iAktualIndex = iAktualIndex - 1
                    ReadOrderItemInfo()
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "btnRight_Click"

        ''' <summary>Následující položka</summary>
        Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
            Try
                If iPrijemkaItems Is Nothing Then Return
                If btnRight.Enabled = False Then Return
                ' Forward counterpart of btnLeft_Click, bounded by iMaxIndex as last computed by
                ' ReadOrderItemInfo.
                If iAktualIndex < iMaxIndex Then
                    iAktualIndex = iAktualIndex + 1
                    ReadOrderItemInfo()
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "ReadOrderItemForExpedition"

        ''' <summary>Vytvoří pole položek k zpracování</summary>
        Private Sub ReadOrderItemForExpedition()

            ' Rebuilds iPrijemkaItemsForCheck from the full item list, keeping in their original
            ' order only items whose delivered quantity Dodano differs from received Prijmuto.
            ' Example: items with Dodano/Prijmuto 5/5, 3/1 and 2/0 give a two-element array
            ' holding the second and third.
            Try
                'Připravím Indexy
                iPrijemkaItemsForCheck = Nothing
                Dim iCounter As Integer = 0

                'Naplním
                For Each polozkaPrijemky As PrijemkaItem In iPrijemkaItems
                    ' When no item differs, the array stays Nothing rather than empty, and
                    ' ReadOrderItemInfo treats Nothing as the end of the receipt.
                    If polozkaPrijemky.Dodano <> polozkaPrijemky.Prijmuto Then
                        ' The array grows by one slot per kept item, so its length equals the
                        ' number of unfinished items.
                        System.Array.Resize(iPrijemkaItemsForCheck, iCounter + 1)
                        iPrijemkaItemsForCheck(iCounter) = polozkaPrijemky
                        iCounter = iCounter + 1
                    End If
                Next

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "ReadOrderItemInfo"

        ''' <summary>Načtení informací o aktuální položce</summary>
        Private Sub ReadOrderItemInfo()

            ' Nothing in the filtered array means no item is left to receive: the document is
            ' coloured dark green, the log is written, the completion dialog is shown and the form
            ' closes with OK.
            Try
                If iPrijemkaItemsForCheck Is Nothing Then
                    'Konec příjemky
                    'Nastavit - hotovo, pokud již nebude obsahovat žádnou položku
                    Current.WebService.SetDokladBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, iPrijemkaDokladID, Barva.ZelenaTmava)


                    ' The file name is the upper-cased batch, an underscore, the document number
                    ' and .txt; btnKonec_Click writes under the same name when the receipt is
                    ' ended early.
                    Dim ResoultWrite As WriteCSVDataResponse = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, iPrijemka.Davka.ToUpper + "_" + CStr(iPrijemka.Doklad) + ".txt", iCSVData.ToString)

                    ' A failed write is only reported; the form still shows the completion dialog
                    ' and closes.
                    If ResoultWrite.Status <> StatusInfo.OK Then
                        [Error].Show("Nastala chyba při zápisu CSV dat příjemky" + vbNewLine + ResoultWrite.ErrorText)
                    End If

                    'Formulář
                    Me.TopMost = False

                    Dim frmX As New frmPrijemkaHotovo(iPrijemka.Davka + " " + CStr(iPrijemka.Doklad))
                    frmX.ShowDialog()
                    frmX.Dispose()

                    Me.TopMost = True

                    ' OK marks a completed receipt for the caller, whereas btnKonec_Click closes
                    ' with Cancel.
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()

                    ' Leaving here keeps the index and display code below from running on the
                    ' Nothing array.
                    Exit Sub
                End If

                'Vypnu varování
                btnWarning.Visible = False

                'Vytvořím index
                iMaxIndex = iPrijemkaItemsForCheck.Length - 1

                'Kontrola indexu
                If iAktualIndex > iMaxIndex Then
                    ' The list shrinks when an item is completed, so a stale index can point past
                    ' its end; it then goes back to the first item. Example: three items at index
                    ' 2, the last one is finished, two remain, iMaxIndex becomes 1 and the index
                    ' becomes 0, shown as 1/2.
                    iAktualIndex = 0
                End If

                'Číslo z indexu
                lblPocet.Text = CStr(iAktualIndex + 1) + "/" + CStr(iMaxIndex + 1)
                ' The counter is one-based for the operator, e.g. index 0 of three items shows
                ' 1/3.
                lblPocet.Visible = True

                'Naplním data
                btnJKPOV.Text = iPrijemkaItemsForCheck(iAktualIndex).JKPOV
                btnVyrobce.Text = iPrijemkaItemsForCheck(iAktualIndex).Vyrobce
                ' Shows the quantity still to be received, Dodano minus Prijmuto, e.g. 10
                ' delivered and 4 received shows 6.
                btnZbyva.Text = CStr(iPrijemkaItemsForCheck(iAktualIndex).Dodano - iPrijemkaItemsForCheck(iAktualIndex).Prijmuto)

                ' Items made of barcode sets get the set button and a second progress bar, and the
                ' two text buttons shrink to 106 pixels to make room; other items get the full
                ' 224-pixel layout.
                If iPrijemkaItemsForCheck(iAktualIndex).Sady.Length > 0 Then
                    BtnSada.Visible = True
                    BtnSada.Enabled = True
                    btnZbyva.Size = New System.Drawing.Size(106, 20)
                    ProgressBar2.Visible = True
                    ProgressBar2.Enabled = True
                    btnVyrobce.Size = New System.Drawing.Size(106, 20)

                    Dim Pocet As Integer = 0
                    Dim Hotovo As Integer = 0

                    ' Counts every part of every set of the item and how many parts are already
                    ' marked received. Example: two sets of three parts with four parts scanned
                    ' give Maximum 6 and Value 4.
                    For Each sada As SadaCarKodu In iPrijemkaItemsForCheck(iAktualIndex).Sady
                        For Each sadaCarKoduPolozka As SadaCarKodu_Polozka In sada.SadaCarKodu1
                            Pocet = Pocet + 1

                            If sadaCarKoduPolozka.Expedovano_Prijmuto = True Then
                                Hotovo = Hotovo + 1
                            End If
                        Next
                    Next
                    ProgressBar2.Maximum = Pocet
                    ProgressBar2.Minimum = 0
                    ProgressBar2.Value = Hotovo
                Else
                    BtnSada.Visible = False
                    BtnSada.Enabled = False
                    btnZbyva.Size = New System.Drawing.Size(224, 20)

                    ProgressBar2.Visible = False
                    ProgressBar2.Enabled = False
                    btnVyrobce.Size = New System.Drawing.Size(224, 20)
                End If

                ' The item's ID is kept as text because AddMnozstviPrijato and ZmenaStavu find the
                ' item in the full array by comparing against it, not by index.
                iAktualGUID = iPrijemkaItemsForCheck(iAktualIndex).ID.ToString

                'Kontrola možnosti posunu
                If iAktualIndex = 0 Then btnLeft.Enabled = False
                ' Both arrow buttons are first disabled at the ends and then enabled away from
                ' them, so after each redraw their state matches the index; with a single item
                ' both stay disabled.
                If iAktualIndex = iMaxIndex Then btnRight.Enabled = False


                'Pokud může - tak mu povolím
                If iAktualIndex > 0 Then btnLeft.Enabled = True
                If iAktualIndex < iMaxIndex Then btnRight.Enabled = True

                'Kvuli překreslení
                Me.Refresh()

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "VerifyPozice"
        ''' <summary>Pokud není zadaná pozice - proptat se</summary>
        Private Function VerifyPozice() As Boolean
            'Ověřím Pozici
            If Trim(iPozice).Length = 0 And iPokracovatBezPozice = False Then
                'Dialogem se doptám, zda chci pokračovat bez pozice
                Dim YesNoForm As New frmYesNoDialog("Nemáte naskenovanou pozici, pokračovat v příjemce bez této informace?", "Pozice")

                ' The question is asked only while no position is set and the operator has not yet
                ' agreed to go on without one.
                Dim YesNoResult As DialogResult = YesNoForm.ShowDialog
                YesNoForm.Dispose()
                If YesNoResult = Windows.Forms.DialogResult.Yes Then
                    ' Yes is remembered for the life of the form, so the question is not repeated
                    ' for later scans or manual entries; No cancels the action that asked.
                    iPokracovatBezPozice = True
                    Return True
                Else
                    Return False
                End If
            End If

            Return True
        End Function
#End Region

#Region "Barcode_BarCodeScanner"

        ''' <summary>Vyvolá se při načtení čárového kódu</summary>
        ''' <param name="Code">Kód</param>
        Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)

            ' Scans are ignored until a position exists or the operator has agreed to continue
            ' without one.
            Try
                'Je pozice informace povinná ?
                If VerifyPozice() = False Then
                    Exit Sub
                End If

                'Hodnota
                iBarCode = Code.Modified

                'Vypnu Warning
                btnWarning.Visible = False
                ' Refresh repaints at once so the previous warning disappears before the search
                ' runs.
                Me.Refresh()

                'Najdu GUID výrobku
                Dim i As Integer = 0
                Dim j As Integer = 0
                Dim k As Integer = 0

                'Proměnné o stavu kontroly
                Dim BylNalezen As Boolean = False
                Dim BylNalezen2 As Boolean = False
                Dim BylNalezenProKopletniSadu As Boolean = False


                'Projedu všechny položky
                For i = 0 To iPrijemkaItemsForCheck.Length - 1
                    'Mám Sady ?

                    If iPrijemkaItemsForCheck(i).Sady.Length > 0 Then
                        'Projdu sady

                        For j = 0 To iPrijemkaItemsForCheck(i).Sady.Length - 1
                            'Projdu položky sad
                            For k = 0 To iPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1.Length - 1
                                ' First pass looks for set parts not yet received whose CarovyKod
                                ' or CarovyKod_Prijem equals the scanned code, comparing trimmed
                                ' lower-case text; the first match in item, set and part order
                                ' wins, so a code shared by two open parts marks only one of them
                                ' per scan.
                                If iPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).Expedovano_Prijmuto = False Then
                                    'Existuje shoda ?
                                    If Trim(iPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).CarovyKod.ToLower) = Trim(Code.Modified.ToLower) Or _
                                    Trim(iPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).CarovyKod_Prijem.ToLower) = Trim(Code.Modified.ToLower) Then
                                        'Ok našel jsem kompresní záznam
                                        iCSVData.AppendLine(iPrijemkaItemsForCheck(i).IDDB.ToString + ";" + iPrijemkaItemsForCheck(i).JKPOV.ToString + ";" + iPrijemkaItemsForCheck(i).Dodal.ToString + ";1;" + iBarCode + ";SADA;" + iPozice + ";" + CStr(Current.AppSettings.UserID) + ";" + Format(Now, "dd.MM.yyyy HH:mm:ss"))
                                        'Vyčistím barkod z figury
                                        iBarCode = ""


                                        ' The part is marked before the redraw so ProgressBar2
                                        ' already counts it; its SADA log line carries quantity 1,
                                        ' and iBarCode is cleared so a PRODUKT line booked later
                                        ' for the completed set has an empty barcode field.
                                        iPrijemkaItemsForCheck(i).Sady(j).SadaCarKodu1(k).Expedovano_Prijmuto = True

                                        'Zvuk
                                        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.OK)

                                        'Nastavím index
                                        iAktualIndex = i

                                        'Znovu načtu informace z prvku
                                        ReadOrderItemInfo()

                                        'Kód existuje
                                        BylNalezen = True

                                        'Vymknu se
                                        GoTo NalezenSPracovat
                                    End If
                                End If
                            Next
                        Next
                    End If

                Next

                'Projedu všechny položky
                For i = 0 To iPrijemkaItemsForCheck.Length - 1
                    ' Second pass matches the item's own barcodes, but only for items without
                    ' sets, so scanning a plain item books it directly.
                    For Each Barkod As String In iPrijemkaItemsForCheck(i).BarCodes
                        'Existuje shoda ?
                        If Trim(Barkod).ToLower = Trim(Code.Modified.ToLower) And iPrijemkaItemsForCheck(i).Sady.Length = 0 Then
                            'Ok našel jsem

                            'Nastavím index
                            iAktualIndex = i

                            'Znovu načtu informace z prvku
                            ReadOrderItemInfo()

                            'Kód existuje
                            BylNalezen2 = True

                            'Vymknu se
                            GoTo NalezenSPracovat
                        End If
                    Next
                Next

                'Projedu všechny položky
                For i = 0 To iPrijemkaItemsForCheck.Length - 1
                    ' Third pass repeats the match without the set condition; since plain items
                    ' were already tried, a hit here means the whole-item barcode of an item with
                    ' sets was scanned, which leads to the warning asking for the individual
                    ' parts.
                    For Each Barkod As String In iPrijemkaItemsForCheck(i).BarCodes
                        'Existuje shoda ?
                        If Trim(Barkod).ToLower = Trim(Code.Modified.ToLower) Then
                            'Ok našel jsem

                            'Nastavím index
                            iAktualIndex = i

                            'Znovu načtu informace z prvku
                            ReadOrderItemInfo()

                            'Kód existuje
                            BylNalezenProKopletniSadu = True

                            'Vymknu se
                            GoTo NalezenSPracovat
                        End If
                    Next
                Next

' Each pass jumps here on its first match; when no pass matches, all three flags stay False.
NalezenSPracovat:
                'Mám pokračovat ?


                'Kod nebyl nalezen
                If (BylNalezen = False) And (BylNalezen2 = False) Then

                    ' Both warnings play the error tone and stop without booking; in the
                    ' third-pass case the display has still moved to the matched item.
                    If (BylNalezenProKopletniSadu = False) Then
                        btnWarning.Text = "!! Neplatný kód zboží !!"
                        btnWarning.Visible = True
                        'Zvuková notifikace
                        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                    Else
                        btnWarning.Text = "!! SADA - skenujte jednotlivé části !!"
                        btnWarning.Visible = True
                        'Zvuková notifikace
                        Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                    End If
                    Exit Sub
                End If

                'Přesunout ?
                Dim Presunout As Boolean = False

                'Je to SADA ?
                If BylNalezen = True Then
                    ' A scanned part books quantity only when it completes a set: among the
                    ' current item's sets not yet marked, the first whose parts are all received
                    ' is marked and triggers one booking. Example: a set of three parts books
                    ' nothing on the first two scans and one piece on the third.
                    Dim ii As Integer = 0
                    Dim jj As Integer = 0
                    Dim ll As Integer = 0
                    Dim BylVsechnyNalezeny As Boolean

                    For ii = 0 To iPrijemkaItemsForCheck(iAktualIndex).Sady.Length - 1
                        If iPrijemkaItemsForCheck(iAktualIndex).Sady(ii).Expedovano_Prijmuto = False Then
                            BylVsechnyNalezeny = True
                            'Projedu všechny položky
                            For Each SadaCarKoduPolozka As SadaCarKodu_Polozka In iPrijemkaItemsForCheck(iAktualIndex).Sady(ii).SadaCarKodu1
                                If SadaCarKoduPolozka.Expedovano_Prijmuto = False Then
                                    BylVsechnyNalezeny = False
                                End If
                            Next
                            If BylVsechnyNalezeny = True Then
                                'Nastavím jednu sadu jako přesunutou
                                iPrijemkaItemsForCheck(iAktualIndex).Sady(ii).Expedovano_Prijmuto = True
                                Presunout = True
                                Exit For
                            End If
                        End If
                    Next
                Else
                    'Obyčejné nalezení značky
                    Presunout = True
                End If

                'Mám přesunout
                'Vložit danou danou
                If Presunout = True Then
                    ' With automatic confirmation on, one piece is booked directly while at least
                    ' one remains; when nothing remains, or the setting is off, the quantity
                    ' dialog opens instead.
                    If Current.AppSettings.AutoConfirmOnePieceOfGood = True Then

                        'Mám možnost odesílání po jednom kusu
                        If iPrijemkaItemsForCheck(iAktualIndex).Dodano - iPrijemkaItemsForCheck(iAktualIndex).Prijmuto >= 1 Then
                            'Kod naleze dispozice
                            'Přidám kód
                            ZmenaStavu(1, False)
                        Else
                            RucniZadani()
                        End If
                    Else
                        'Kod naleze dispozice
                        RucniZadani()
                    End If
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            Finally
                ' Scanning is switched back on however the handler ends, including after an
                ' exception.
                Current.BarCodeScanner.ScannerActivate = True
            End Try
        End Sub

#End Region

#Region "btnJKPOV_Click"

        ''' <summary>Detail JKPOV + název, poznámka k položce</summary>
        Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
            Try
                'Vypnu varování
                btnWarning.Visible = False

                ' Shows code, name and item note of the item currently displayed; it reads from
                ' the filtered array at the current index.
                Dim Txt As String = "JKPOV : " + iPrijemkaItemsForCheck(iAktualIndex).JKPOV + vbNewLine + _
                                    "Název : " + iPrijemkaItemsForCheck(iAktualIndex).Nazev + vbNewLine + _
                                    "Poznámka : " + iPrijemkaItemsForCheck(iAktualIndex).PoznamkaPolozka

                'Detail textu
                ShowTextDetail(Txt, "Detail položky")

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "btnVyrobce_Click"

        ''' <summary>Detail výrobce</summary>
        Private Sub btnVyrobce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyrobce.Click

            Try
                'Vypnu varování
                btnWarning.Visible = False

                'Detail textu
                If Trim(btnVyrobce.Text).Length > 0 Then
                    ' Only non-blank text opens the window, which shows the button text unchanged.
                    ShowTextDetail(btnVyrobce.Text, "Detail textu")
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "btnObjednano_Click"

        ''' <summary>Detail zbývajícího množství</summary>
        Private Sub btnObjednano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZbyva.Click

            Try
                'Vypnu varování
                btnWarning.Visible = False

                'Detail textu
                If Trim(btnZbyva.Text).Length > 0 Then
                    ' Same as btnVyrobce_Click, for the remaining quantity shown on btnZbyva.
                    ShowTextDetail(btnZbyva.Text, "Detail textu")
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "AddMnozstviPrijato"
        ''' <summary>Aktualizuje množství aktuální položky</summary>
        ''' <param name="Mnozstvi">Množství k přidání</param>
        Private Sub AddMnozstviPrijato(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean)

            ' Adds the quantity to the item whose ID matches iAktualGUID, searching the full item
            ' array, and in the same loop sums delivered and received quantities over all items
            ' for the overall progress bar; manual bookings also report to the service right away
            ' that the item was checked by hand.
            Try
                Dim Pozadavekcelkem As Decimal = 0
                Dim Prijatocelkem As Decimal = 0

                'Načtu položky
                For Each polozkaPrijemky As PrijemkaItem In iPrijemkaItems
                    If polozkaPrijemky.ID.ToString = iAktualGUID.ToString Then
                        ' The received amount is added to, not replaced: booking 1 three times on
                        ' an item with Prijmuto 2 leaves 5.
                        polozkaPrijemky.Prijmuto = polozkaPrijemky.Prijmuto + Mnozstvi

                        'Pro info
                        If Rucne = True Then
                            'Nastavit - Ručně
                            Current.WebService.UpdatePrijemkaPolozkaKontrolaRucne(Current.AppSettings.WebServicePassword, polozkaPrijemky.IDDB, True)
                            'Ručně = True
                            polozkaPrijemky.PrijmutoRucne = True
                        Else
                            'Barvy
                            polozkaPrijemky.PrijmutoBarCode = True
                        End If


                        'Pokud jsem vyplnil - Změním barvu prvku
                        If polozkaPrijemky.Prijmuto = polozkaPrijemky.Dodano Then
                            ' Only when the item reaches exactly its delivered quantity does it
                            ' get a colour on the server, chosen by how it was received: scanner
                            ' and manual gives Fialova, scanner only ZelenaTmava, manual only
                            ' Cerna. Example: 2 pieces scanned and 3 entered by hand for Dodano 5
                            ' gives Fialova.
                            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.OK)
                            If polozkaPrijemky.PrijmutoBarCode = True And polozkaPrijemky.PrijmutoRucne = True Then
                                Current.WebService.SetDokladPolozkaBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, polozkaPrijemky.IDDB, Barva.Fialova)
                            End If

                            If polozkaPrijemky.PrijmutoBarCode = True And polozkaPrijemky.PrijmutoRucne = False Then
                                Current.WebService.SetDokladPolozkaBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, polozkaPrijemky.IDDB, Barva.ZelenaTmava)
                            End If

                            If polozkaPrijemky.PrijmutoBarCode = False And polozkaPrijemky.PrijmutoRucne = True Then
                                Current.WebService.SetDokladPolozkaBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, polozkaPrijemky.IDDB, Barva.Cerna)
                            End If
                        End If

                        ' Each booking appends one log line:
                        ' IDDB;JKPOV;Dodal;quantity;barcode;PRODUKT;position;user ID;timestamp as
                        ' dd.MM.yyyy HH:mm:ss. Set parts use the same layout with quantity 1 and
                        ' SADA. The barcode field is empty for manual entries and completed sets
                        ' because iBarCode is cleared beforehand.
                        iCSVData.AppendLine(polozkaPrijemky.IDDB.ToString + ";" + polozkaPrijemky.JKPOV.ToString + ";" + polozkaPrijemky.Dodal.ToString + ";" + CStr(Mnozstvi) + ";" + iBarCode + ";PRODUKT;" + iPozice + ";" + CStr(Current.AppSettings.UserID) + ";" + Format(Now, "dd.MM.yyyy HH:mm:ss"))
                    End If

                    ' Totals are taken over every item, not only the matched one.
                    Pozadavekcelkem = Pozadavekcelkem + polozkaPrijemky.Dodano
                    Prijatocelkem = Prijatocelkem + polozkaPrijemky.Prijmuto
                Next

                'Zvuková notifikace
                Hardware.Sound.PlaySystemTone(Hardware.Sound.SystemSoundType.Success)

                'Nastavení progresu - kusovník
                Try
                    ' Maximum is rounded up so fractional totals still fit, e.g. Dodano 3 and 2.4
                    ' give 6, and Prijmuto 1 and 2 give Value 3; any exception from setting the
                    ' bar is ignored.
                    ProgressBar1.Maximum = CInt(Math.Ceiling(CDbl(Pozadavekcelkem)))
                    ProgressBar1.Value = CInt(Prijatocelkem)
                Catch
                End Try

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "ZmenaStavu"

#Region "ZmenaStavu"

        ''' <summary>Zadání množství</summary>
        Private Sub RucniZadani()

            Try
                ' The scanner is switched off while the quantity dialog is open and switched on
                ' again in the outer Finally, even if the dialog or the booking throws.
                Current.BarCodeScanner.ScannerActivate = False

                'Ruční zadání
                Me.TopMost = False

                ' The dialog receives the displayed code and manufacturer texts and the remaining
                ' quantity of the current item, Dodano minus Prijmuto.
                Dim frmX As New frmPrijemkaMnozstvi(btnJKPOV.Text, btnVyrobce.Text, iPrijemkaItemsForCheck(iAktualIndex).Dodano - iPrijemkaItemsForCheck(iAktualIndex).Prijmuto)
                Try
                    Dim frmXResult As DialogResult = frmX.ShowDialog()

                    If frmXResult = Windows.Forms.DialogResult.OK Then
                        ' Only OK books anything, and the entered quantity is booked as a manual
                        ' entry.
                        ZmenaStavu(CDec(frmX.Prijato), True)
                    End If
                Finally
                    ' The inner Finally disposes the dialog and restores TopMost even when
                    ' ZmenaStavu throws.
                    frmX.Dispose()
                    Me.TopMost = True
                End Try
            Catch ex As Exception
                [Error].Show(ex.ToString)
            Finally
                Current.BarCodeScanner.ScannerActivate = True
            End Try
        End Sub

        ''' <summary>Potvrzení zboží</summary>
        ''' <param name="Mnozstvi">Množství</param>
        Private Sub ZmenaStavu(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean)

            'Vložit danou hodnotu
            AddMnozstviPrijato(Mnozstvi, Rucne)

            '/*********************************/
            '/*   Požadavek na zakázku        */
            '/*********************************/
            'Zakázky + Pokud nejsou zakázky splněny


            'Zakázka
            If Current.AppSettings.PrijemkaObjednavky = True AndAlso iPrijemkaObjednavky IsNot Nothing Then

                ' After booking, collects the orders with the same code and manufacturer as the
                ' booked item that are not yet fully prepared, i.e. Objednano differs from
                ' Pripraveno; Orders stays Nothing when none qualify and then no dialog appears.
                Dim Orders() As Objednavka = Nothing

                'Najdu zakázky s danou položkou
                For Each polozkaPrijemky As PrijemkaItem In iPrijemkaItems
                    'Hledám podle GUID - Hledám korektní položku, která byla vybrána
                    If polozkaPrijemky.ID.ToString = iAktualGUID.ToString Then

                        'Hledám zakázky
                        For Each objednavkaItem As Objednavka In iPrijemkaObjednavky

                            'Bylo dosaženo požadovaného stavu
                            If objednavkaItem.JKPOV = polozkaPrijemky.JKPOV And objednavkaItem.Vyrobce = polozkaPrijemky.Vyrobce And (objednavkaItem.Objednano = objednavkaItem.Pripraveno) = False Then
                                If Orders Is Nothing Then
                                    ' The array is grown one slot at a time, starting from
                                    ' Nothing, so its length equals the number of matching orders.
                                    System.Array.Resize(Orders, 1)
                                    Orders(0) = objednavkaItem
                                Else
                                    System.Array.Resize(Orders, Orders.Length + 1)
                                    Orders(Orders.Length - 1) = objednavkaItem
                                End If
                            End If
                        Next

                        'Má Zakázky ?
                        If Orders Is Nothing Then
                            'Nemám k dispozici zakázku
                        Else
                            'Máme zakázku
                            'Zvuková notifikace
                            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Select)

                            'Odregistrovat událost načtení čárového kódu
                            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
                            ' While the order dialog is open this form stops handling scans and
                            ' gives up TopMost; both are restored after the dialog.
                            Me.TopMost = False

                            'Zobrazení formuláře pro vložení dat do zakázek
                            Dim frm As New frmObjednavky(polozkaPrijemky.JKPOV, polozkaPrijemky.Vyrobce, Mnozstvi, Orders)
                            ' The dialog gets the booked quantity and the open orders; afterwards
                            ' its Objednavky are matched to the stored orders by GUID and their
                            ' Pripraveno and Box copied back, so the next booking sees the updated
                            ' preparation counts.
                            frm.ShowDialog()


                            'Nacpat data zpátky objednávek příjemky - Synchronizace dat
                            'Synchronizace objednávek v DB
                            For Each ZakazkaTemp As Objednavka In frm.Objednavky
                                For Each iPrijemkaObjednavka As Objednavka In iPrijemkaObjednavky
                                    If iPrijemkaObjednavka.GUID = ZakazkaTemp.GUID Then
                                        iPrijemkaObjednavka.Pripraveno = ZakazkaTemp.Pripraveno
                                        iPrijemkaObjednavka.Box = ZakazkaTemp.Box
                                    End If
                                Next
                            Next
                            frm.Dispose()
                            Me.TopMost = True

                            'Zaregistrovat událost načtení čárového kódu
                            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
                        End If

                    End If
                Next

            End If   '"Bez použití zakázek"

            ' Rebuilding the filter after booking drops the item once fully received; the
            ' following redraw either shows the remaining items or, when none are left, finishes
            ' the receipt.
            ReadOrderItemForExpedition()

            'Znovu načtu informace z prvku
            ReadOrderItemInfo()
        End Sub

#End Region

#End Region

#Region "btnRucniZadani_click"

        ''' <summary>Ruční zadání</summary>
        Private Sub btnRucniZadani_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRucniZadani.Click
            'Je pozice informace povinná ?
            If VerifyPozice() = False Then
                ' Manual entry has the same position check as scanning.
                Exit Sub
            End If

            'Vypnu varování
            btnWarning.Visible = False

            ' Clearing the last scanned code keeps it out of the log line of this manual booking.
            iBarCode = ""
            RucniZadani()
        End Sub

#End Region

#Region "btnKonec_Click"

        ''' <summary>Konec</summary>
        Private Sub btnKonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKonec.Click
            ' Ending early asks for confirmation in frmPrijemkaUkoncit, telling it whether any
            ' line was logged; anything but Yes leaves the form open.
            Try
                Me.TopMost = False

                Dim WasScan As Boolean = False
                ' A log holding only whitespace counts as no scan.
                If Trim(iCSVData.ToString).Length > 0 Then
                    WasScan = True
                End If

                Dim frmX As New frmPrijemkaUkoncit(WasScan)
                Dim frmXResult As DialogResult = frmX.ShowDialog()
                frmX.Dispose()
                Me.TopMost = True

                ' On Yes the document is set back to red, the log is written only if it holds
                ' data, and the form closes with Cancel, unlike the OK returned on completion.
                If frmXResult = Windows.Forms.DialogResult.Yes Then
                    'Konec

                    Current.WebService.SetDokladBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Prijemka, iPrijemkaDokladID, Barva.Cervena)
                    If WasScan = True Then

                        'Převod CSV souboru
                        'Převedu data do J-Sepu
                        Dim ResoultWrite As WriteCSVDataResponse = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, iPrijemka.Davka.ToUpper + "_" + CStr(iPrijemka.Doklad) + ".txt", iCSVData.ToString)

                        If ResoultWrite.Status <> StatusInfo.OK Then
                            [Error].Show("Nastala chyba při zápisu CSV dat příjemky" + vbNewLine + ResoultWrite.ErrorText)
                        End If
                    Else
                    End If
                    Me.DialogResult = Windows.Forms.DialogResult.Cancel
                    Me.Close()
                Else
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        End Sub

#End Region

#Region "BtnSada_Click"
        ''' <summary>Volba SADY</summary>
        Private Sub BtnSada_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSada.Click
            ' Opens the set overview for the current item with its sets, its delivered quantity
            ' converted to Int32 and its code; scanning is off meanwhile and is switched on again
            ' in Finally.
            Try
                'Vypnu scanner
                Current.BarCodeScanner.ScannerActivate = False

                ' No dialog opens when the item's Sady is Nothing.
                If iPrijemkaItemsForCheck(iAktualIndex).Sady IsNot Nothing Then
                    Me.TopMost = False
                    Dim frm As New Forms.frmExpediceSada(iPrijemkaItemsForCheck(iAktualIndex).Sady, Convert.ToInt32(iPrijemkaItemsForCheck(iAktualIndex).Dodano), iPrijemkaItemsForCheck(iAktualIndex).JKPOV)
                    frm.ShowDialog()
                    frm.Dispose()
                    Me.TopMost = True
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString)
            Finally
                Current.BarCodeScanner.ScannerActivate = True
            End Try
        End Sub
#End Region

        ''' <summary>Zadání pozice</summary>
        Private Sub btnPozice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPozice.Click
            ' Detaches the scan handler while the position dialog reads its own scan and attaches
            ' it again in Finally, also when the dialog throws.
            Try
                'Odregistrovat událost načtení čárového kódu
                RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
                Me.TopMost = False

                Dim frmX As New frmScanPozice()
                Dim frmXResult As DialogResult = frmX.ShowDialog

                'Mám novou pozici ?
                If frmXResult = Windows.Forms.DialogResult.OK Then
                    ' A new position replaces the old one in all later log lines and lets
                    ' VerifyPozice pass without asking; any other result keeps the previous
                    ' position.
                    iPozice = frmX.Umisteni
                    btnPozice.Text = iPozice
                End If
                frmX.Dispose()
            Catch ex As Exception
                [Error].Show(ex.ToString)
            Finally
                Me.TopMost = True
                'Zaregistrovat událost načtení čárového kódu
                AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            End Try
        End Sub

    End Class

End Namespace
