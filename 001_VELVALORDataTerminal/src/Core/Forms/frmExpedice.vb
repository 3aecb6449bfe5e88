' Walks a warehouse worker through the items of one expedition document fetched from the web
' service, recording shipped quantities by barcode scan or manual entry and reporting progress and
' status back to the service. The constructor subscribes the shared scanner event and calls
' Nacist, which loads the data, marks the expedition in progress and shows the first item through
' ReadOrderItemInfo. Each recorded quantity goes through ZmenaStavu: AddMnozstviExpedovano updates
' the full list, ReadOrderItemForExpedition rebuilds the unfinished subset, and ReadOrderItemInfo
' either redisplays it or, when the subset is Nothing, completes the expedition and closes the
' form with OK. The storno path closes it with Cancel.
Imports VELVALOR.DataTerminal.Core.AXControls
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmExpedice
#Region "Privates"
    ''' <summary>
    ''' Stays -1 until the constructor stores the document ID; Nacist passes it to
    ''' GetExpeditionDetails.
    ''' </summary>
    Private iExpediceDokladID As Int64 = -1
    Private iExpedice As Expedition = Nothing
    ''' <summary>
    ''' Full item list from the service; AddMnozstviExpedovano changes quantities here and sums its
    ''' totals over every entry, finished or not.
    ''' </summary>
    Private iExpediceItems() As ExpeditionItem2 = Nothing
    ''' <summary>
    ''' List that is displayed, navigated and searched by scans; it starts as the full list and
    ''' after each recorded quantity holds only items where Objednano differs from Expedovano, or
    ''' Nothing when none remain.
    ''' </summary>
    Private iExpediceItemsForExpedition() As ExpeditionItem2 = Nothing
    ''' <summary>
    ''' Index into iExpediceItemsForExpedition; iMaxIndex is its last valid index and is recomputed
    ''' by ReadOrderItemInfo whenever the list shrinks.
    ''' </summary>
    Private iAktualIndex As Int32 = 0
    Private iMaxIndex As Int32 = 0
    ''' <summary>
    ''' ID of the displayed item as text; AddMnozstviExpedovano finds the item to update by
    ''' comparing against it, so quantities always go to the item last shown by ReadOrderItemInfo.
    ''' </summary>
    Private iAktualGUID As String = ""
#End Region

#Region "Constructor"
    Public Sub New(ByVal _ExpediceDokladID As Int64)
        ' This call is required by the Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        System.Windows.Forms.Application.DoEvents()

        ' Set controls start hidden, and the two buttons start at the full 224 width;
        ' ReadOrderItemInfo switches between 224 and 106 depending on whether the item has sets.
        Me.BtnSada.Visible = False
        Me.BtnSada.Enabled = False

        Me.ProgressBar2.Visible = False
        Me.ProgressBar2.Enabled = False

        Me.btnDodava.Size = New System.Drawing.Size(224, 20)
        Me.btnZbyva.Size = New System.Drawing.Size(224, 20)

        ' Lets the form's KeyDown and KeyUp handlers see the arrow and function keys before the
        ' focused child control does.
        Me.KeyPreview = True

        'Skener
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner


        Me.iExpediceDokladID = _ExpediceDokladID
        Me.btnWarning.Visible = False
        Me.btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)


        ' Nastavení titulku 
        Me.AxInfoPanel2.Caption = "Uživatel : " & Current.AppSettings.UserName

        'Načtení dat
        Try
            ' If loading throws, the scanner handler is removed before rethrowing, so the shared
            ' scanner does not keep calling into a form that was never shown.
            Me.Nacist()
        Catch
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Throw
        End Try


        'Nastavení autoskenu.- za začátek
        Current.BarCodeScanner.ScannerActivate = True

    End Sub
#End Region

#Region "Formular"
    Private Sub Nacist()
        ' A non-OK status only shows an error, leaving no item displayed; an exception from the
        ' call propagates to the constructor.
        Dim Resp As GetExpeditionDetailsResponse = Current.WebService.GetExpeditionDetails(Current.AppSettings.WebServicePassword, Me.iExpediceDokladID)
        If Resp.Status = StatusInfo.OK Then
            Me.iExpedice = Resp.Expedition
            Me.iExpediceItems = Resp.ExpeditionItems
            Me.iExpediceItemsForExpedition = Me.iExpediceItems
            Me.iAktualIndex = 0
            Me.iMaxIndex = Me.iExpediceItems.Length - 1

            Me.ProgressBar1.Minimum = 0
            ' The overall bar first uses the header piece count; AddMnozstviExpedovano later
            ' replaces its maximum with the sum of ordered quantities.
            Me.ProgressBar1.Maximum = Me.iExpedice.PocetKusu

            ' Set expediced state in progress
            Dim RespU As UpdateExpeditionPripravaStatusResponse
            RespU = Current.WebService.UpdateExpeditionPripravaStatus(Current.AppSettings.WebServicePassword, Me.iExpedice.IDExpedice, _
               Current.AppSettings.UserID, ExpeditionPripravaStatus.ExpeditionInProgress)

            ' Resets every item's colour to black before the in-progress status result is checked,
            ' so it runs even if that update failed.
            Current.WebService.SetDokladPolozkyBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Expedice, Me.iExpedice.IDExpedice, Barva.Cerna)

            If RespU.Status <> StatusInfo.OK Then
                [Error].Show("Chyba při ukládání statusu expedice." & vbNewLine & RespU.ErrorText)
            Else
                Me.btnExpediceDokladu.Text = Me.iExpedice.Druh & " " & Me.iExpedice.IDDoklad
                ' At this point the list is the full item list, so the display branch runs and
                ' shows index 0.
                ReadOrderItemInfo()
            End If
        Else
            [Error].Show("Chyba při načítání expedice." & vbNewLine & Resp.ErrorText)
        End If

    End Sub

    Private Sub btnExpediceDokladu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExpediceDokladu.Click
        Try
            Me.btnWarning.Visible = False
            Dim Text As String = Me.iExpedice.Druh & " " & Me.iExpedice.IDDoklad & vbCrLf & _
                Me.iExpedice.Firma & vbCrLf & _
                Me.iExpedice.Ulice & vbCrLf & _
                Me.iExpedice.PSC & " " & Me.iExpedice.Mesto & vbCrLf & _
                Me.iExpedice.Zeme & vbCrLf & _
                "Tisk : " & Me.iExpedice.PripravaTisk & vbCrLf & _
                Me.iExpedice.Poznamka

            Me.ShowTextDetail(Text, "Detail expedice")
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is dropped so the modal dialog can appear above this form, then restored
            ' after the dialog is disposed.
            Me.TopMost = False
            Dim frm As New UNI.frmShowLongText(Text, FormCaption)
            frm.ShowDialog()
            frm.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Detaches from the shared scanner so scans after closing no longer reach this form.
    ''' </summary>
    Private Sub frmExpedice_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        'Skener
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
    End Sub

    ''' <summary>
    ''' Up behaves like Left and Down like Right, and each obeys the button's Enabled state; F1
    ''' opens the set dialog only when the current item has sets.
    ''' </summary>
    Private Sub frmExpedice_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try
            If e.KeyCode = System.Windows.Forms.Keys.Left Then
                If Me.btnLeft.Enabled Then Me.btnLeft_Click(Me, New EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Up Then
                If Me.btnLeft.Enabled Then Me.btnLeft_Click(Me, New EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Right Then
                If Me.btnRight.Enabled Then Me.btnRight_Click(Me, New EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.Down Then
                If Me.btnRight.Enabled Then Me.btnRight_Click(Me, New EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.F1 Then
                If Me.BtnSada.Enabled Then Me.BtnSada_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' F14 and F15 act on key release and call the handlers without checking any Enabled state.
    ''' </summary>
    Private Sub frmExpedice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = System.Windows.Forms.Keys.F14 Then
                Me.btnRucniZadani_Click(Me, New EventArgs)
            End If
            If e.KeyCode = System.Windows.Forms.Keys.F15 Then
                Me.btnZpet_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnLeft_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Try
            If Not Me.iExpediceItems Is Nothing Then
                If Me.btnLeft.Enabled Then
                    ' Stepping stops at the first item; ReadOrderItemInfo then refreshes the
                    ' display and the enabled state of both arrows.
                    If Me.iAktualIndex > 0 Then
                        Me.iAktualIndex -= 1
                        Me.ReadOrderItemInfo()
                    End If
                End If
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Try
            If Not Me.iExpediceItems Is Nothing Then
                If Me.btnRight.Enabled Then
                    ' Stepping stops at iMaxIndex, the last index of the unfinished list.
                    If Me.iAktualIndex < Me.iMaxIndex Then
                        Me.iAktualIndex += 1
                        Me.ReadOrderItemInfo()
                    End If
                End If
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the unfinished list in original order, growing the array by one slot per match; for
    ''' example items with ordered/shipped 5/5, 3/1 and 2/0 give a two-element list of the second
    ''' and third. If none match, the field stays Nothing, which ReadOrderItemInfo treats as
    ''' completion.
    ''' </summary>
    Private Sub ReadOrderItemForExpedition()
        Try
            Me.iExpediceItemsForExpedition = Nothing
            Dim itmC As Integer = 0
            For Each itm As ExpeditionItem2 In Me.iExpediceItems
                If itm.Objednano <> itm.Expedovano Then
                    ReDim Preserve Me.iExpediceItemsForExpedition(itmC)
                    Me.iExpediceItemsForExpedition(itmC) = itm
                    itmC = itmC + 1
                End If
            Next
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Either finishes the expedition when nothing is left, or shows the current unfinished item
    ''' with its remaining quantity, set progress and navigation state.
    ''' </summary>
    Private Sub ReadOrderItemInfo()
        Try
            If Me.iExpediceItemsForExpedition Is Nothing Then
                ' Completion marks the document dark green and sets the Completed status; only
                ' when that status update succeeds is the finish dialog shown and the form closed
                ' with OK, otherwise the form stays open with an error.
                Current.WebService.SetDokladBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Expedice, Me.iExpedice.IDExpedice, Barva.ZelenaTmava)

                Dim RespU As UpdateExpeditionPripravaStatusResponse
                RespU = Current.WebService.UpdateExpeditionPripravaStatus(Current.AppSettings.WebServicePassword, Me.iExpedice.IDExpedice, _
                    Current.AppSettings.UserID, ExpeditionPripravaStatus.ExpeditionCompleted)

                If RespU.Status = StatusInfo.OK Then
                    Me.TopMost = False
                    Dim frm As New frmExpediceFinish(Me.iExpedice.Druh & " " & Me.iExpedice.IDDoklad)
                    frm.ShowDialog()
                    frm.Dispose()
                    Me.TopMost = True

                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                Else
                    [Error].Show("Nastala chyba při změně stavu expedice" & vbNewLine & RespU.ErrorText)
                End If
            Else


                Me.btnWarning.Visible = False

                ' The list may have shrunk since the last display, so the index is reset to 0 when
                ' it falls past the end; for example with three items, index 2 and that item
                ' finished, the new maximum is 1 and the index becomes 0.
                Me.iMaxIndex = Me.iExpediceItemsForExpedition.Length - 1
                If Me.iAktualIndex > Me.iMaxIndex Then
                    Me.iAktualIndex = 0
                End If

                ' Shown 1-based, for example "2/3" for index 1 of three items.
                Me.lblPocet.Text = (Me.iAktualIndex + 1) & "/" & (Me.iMaxIndex + 1)
                Me.lblPocet.Visible = True
                Me.btnJKPOV.Text = Me.iExpediceItemsForExpedition(Me.iAktualIndex).JKPOV
                Me.btnDodava.Text = Me.iExpediceItemsForExpedition(Me.iAktualIndex).Vyrobce
                ' Remaining quantity is ordered minus shipped, for example 3 - 1 shows 2.
                Me.btnZbyva.Text = Me.iExpediceItemsForExpedition(Me.iAktualIndex).Objednano - Me.iExpediceItemsForExpedition(Me.iAktualIndex).Expedovano

                ' Items with sets get the set button and a second progress bar, and the two text
                ' buttons are narrowed to 106 to make room.
                If Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady.Length > 0 Then
                    Me.BtnSada.Visible = True
                    Me.BtnSada.Enabled = True
                    Me.btnZbyva.Size = New System.Drawing.Size(106, 20)

                    Me.ProgressBar2.Visible = True
                    Me.ProgressBar2.Enabled = True
                    Me.btnDodava.Size = New System.Drawing.Size(106, 20)

                    ' Counts all parts across every set of the item and how many of them were
                    ' already scanned; for example sets of 3 and 2 parts with 2 scanned give a bar
                    ' of 2 out of 5.
                    Dim cKusyEXPCC As Int32 = 0
                    Dim cKusyEXPSada As Int32 = 0

                    For Each itmS As SadaCarKodu In Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady
                        For Each itmC As SadaCarKodu_Polozka In itmS.SadaCarKodu1
                            cKusyEXPCC = cKusyEXPCC + 1
                            If itmC.Expedovano_Prijmuto = True Then
                                cKusyEXPSada = cKusyEXPSada + 1
                            End If
                        Next
                    Next

                    ' Maximum is set before Value so the scanned count falls inside the bar's
                    ' range.
                    Me.ProgressBar2.Maximum = cKusyEXPCC
                    Me.ProgressBar2.Minimum = 0

                    Me.ProgressBar2.Value = cKusyEXPSada

                Else
                    Me.BtnSada.Visible = False
                    Me.BtnSada.Enabled = False
                    Me.btnZbyva.Size = New System.Drawing.Size(224, 20)

                    Me.ProgressBar2.Visible = False
                    Me.ProgressBar2.Enabled = False
                    Me.btnDodava.Size = New System.Drawing.Size(224, 20)

                End If

                Me.iAktualGUID = Me.iExpediceItemsForExpedition(Me.iAktualIndex).ID.ToString

                ' Both arrows end up disabled when the list has a single item, because index 0 is
                ' then also the maximum.
                If Me.iAktualIndex = 0 Then Me.btnLeft.Enabled = False
                If Me.iAktualIndex = Me.iMaxIndex Then Me.btnRight.Enabled = False

                If Me.iAktualIndex > 0 Then Me.btnLeft.Enabled = True
                If Me.iAktualIndex < Me.iMaxIndex Then Me.btnRight.Enabled = True

                Me.Refresh()

            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Tries three passes in priority order and jumps to Vyhodnoceni on the first match; the b
    ''' flags record which pass matched and decide the outcome.
    ''' </summary>
    Private Sub Barcode_BarCodeScanner(ByVal Code As Hardware.Scanner.BarCodeData)
        Try
            Try
                Me.btnWarning.Visible = False
                Me.Refresh()
                Dim i1 As Integer = 0
                Dim i2 As Integer = 0
                Dim i3 As Integer = 0

                Dim b1 As Boolean = False
                Dim b2 As Boolean = False
                Dim b3 As Boolean = False

                ' Pass one looks only at set parts not yet scanned, comparing the trimmed,
                ' lower-cased code with both CarovyKod and CarovyKod_Prijem; a hit marks the part
                ' scanned and shows its item. A part scanned a second time no longer matches here
                ' and falls through to the later passes.
                For i1 = 0 To Me.iExpediceItemsForExpedition.Length - 1
                    If Me.iExpediceItemsForExpedition(i1).Sady.Length > 0 Then
                        For i2 = 0 To Me.iExpediceItemsForExpedition(i1).Sady.Length - 1
                            For i3 = 0 To Me.iExpediceItemsForExpedition(i1).Sady(i2).SadaCarKodu1.Length - 1
                                ' nebyl naskenován - zkusit najít
                                If Me.iExpediceItemsForExpedition(i1).Sady(i2).SadaCarKodu1(i3).Expedovano_Prijmuto = False Then


                                    If (Trim(Me.iExpediceItemsForExpedition(i1).Sady(i2).SadaCarKodu1(i3).CarovyKod.ToLower) = Trim(Code.Modified.ToLower)) _
                                         Or (Trim(Me.iExpediceItemsForExpedition(i1).Sady(i2).SadaCarKodu1(i3).CarovyKod_Prijem.ToLower) = Trim(Code.Modified.ToLower)) Then

                                        'Kód odpovídá
                                        Me.iExpediceItemsForExpedition(i1).Sady(i2).SadaCarKodu1(i3).Expedovano_Prijmuto = True
                                        Sound.PlayWavTone(Sound.SoundType.OK)

                                        ' ReadOrderItemInfo also stores the item's ID in
                                        ' iAktualGUID, so the quantity recorded below goes to this
                                        ' scanned item.
                                        Me.iAktualIndex = i1
                                        Me.ReadOrderItemInfo()
                                        b1 = True
                                        GoTo Vyhodnoceni
                                    End If

                                End If
                            Next
                        Next
                    End If
                Next

                ' Pass two matches an item's own barcodes, but only for items without sets.
                For i1 = 0 To Me.iExpediceItemsForExpedition.Length - 1
                    For Each Kod As String In Me.iExpediceItemsForExpedition(i1).BarCodes
                        If Trim(Kod).ToLower = Trim(Code.Modified.ToLower) And Me.iExpediceItemsForExpedition(i1).Sady.Length = 0 Then
                            Me.iAktualIndex = i1
                            Me.ReadOrderItemInfo()
                            b2 = True
                            GoTo Vyhodnoceni
                        End If
                    Next
                Next

                ' Pass three matches any item; because pass two already covered every item without
                ' sets, a hit here always belongs to an item with sets, and it triggers the set
                ' warning below.
                For i1 = 0 To Me.iExpediceItemsForExpedition.Length - 1
                    For Each Kod As String In Me.iExpediceItemsForExpedition(i1).BarCodes
                        If Trim(Kod).ToLower = Trim(Code.Modified.ToLower) Then
                            Me.iAktualIndex = i1
                            Me.ReadOrderItemInfo()
                            b3 = True
                            GoTo Vyhodnoceni
                        End If
                    Next
                Next

Vyhodnoceni:
                ' No match at all gives the invalid-code warning; a match only in pass three tells
                ' the user to scan the set's individual parts.
                If b1 = False And b2 = False Then
                    If b3 = False Then
                        Me.btnWarning.Text = "!! Neplatný kód zboží !!"
                        Me.btnWarning.Visible = True
                        Sound.PlayWavTone(Sound.SoundType.Error)
                    Else
                        Me.btnWarning.Text = "!! SADA - skenujte jednotlivé části !!"
                        Me.btnWarning.Visible = True
                        Sound.PlayWavTone(Sound.SoundType.Error)
                    End If
                Else

                    'Máme nalezeny kód na expedici , nastavit verzi kusu

                    Dim cont As Boolean = False




                    ' A part scan counts as a piece only once it completes a set: the first set
                    ' not yet marked whose parts are all scanned becomes marked. For example, with
                    ' three parts, the first two scans record nothing and the third marks the set
                    ' and records one piece.
                    If b1 = True Then
                        Dim ik3 As Integer = 0
                        Dim ik4 As Integer = 0
                        Dim bv1 As Boolean

                        For ik3 = 0 To Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady.Length - 1
                            If Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady(ik3).Expedovano_Prijmuto = False Then

                                bv1 = True
                                For Each sc4 As SadaCarKodu_Polozka In Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady(ik3).SadaCarKodu1
                                    If sc4.Expedovano_Prijmuto = False Then bv1 = False
                                Next

                                If bv1 = True Then
                                    Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady(ik3).Expedovano_Prijmuto = True
                                    cont = True
                                    Exit For
                                End If



                            End If
                        Next
                    Else
                        cont = True
                    End If


                    If cont = True Then
                        ' With auto-confirm enabled and at least 1 piece remaining, one piece is
                        ' recorded without a dialog; otherwise the quantity dialog asks for the
                        ' amount.
                        If Current.AppSettings.AutoConfirmOnePieceOfGood Then
                            If (Me.iExpediceItemsForExpedition(Me.iAktualIndex).Objednano - Me.iExpediceItemsForExpedition(Me.iAktualIndex).Expedovano >= 1) Then
                                Me.ZmenaStavu(1, False)
                            Else
                                Me.RucniZadani()
                            End If
                        Else
                            Me.RucniZadani()
                        End If
                    End If

                End If

            Catch ex As Exception
                [Error].Show(ex.ToString)
            End Try
        Finally
            'Nastavení autoskenu zase do stavu aktivní
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub

    Private Sub btnJKPOV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            Me.btnWarning.Visible = False
            ' Reads the item under iAktualIndex, the one currently displayed.
            Dim Text As String = "JKPOV : " & Me.iExpediceItemsForExpedition(Me.iAktualIndex).JKPOV & vbCrLf & _
                                 "Název : " & Me.iExpediceItemsForExpedition(Me.iAktualIndex).Nazev & vbCrLf & _
                                 "Název 2 : " & Me.iExpediceItemsForExpedition(Me.iAktualIndex).Nazev2 & vbCrLf & _
                                 "Název 3 : " & Me.iExpediceItemsForExpedition(Me.iAktualIndex).Nazev3 & vbCrLf & _
                                 "Poznámka : " & Me.iExpediceItemsForExpedition(Me.iAktualIndex).PoznamkaPolozka
            Me.ShowTextDetail(Text, "Detail položky")
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDodava_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDodava.Click
        Try
            Me.btnWarning.Visible = False
            ' Opens the full text only when the button shows something other than blanks.
            If Trim(Me.btnDodava.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnDodava.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnObjednano_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZbyva.Click
        Try
            Me.btnWarning.Visible = False
            If Trim(Me.btnZbyva.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnZbyva.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Adds the quantity to the item whose ID matches iAktualGUID and reports it to the service,
    ''' then sums ordered and shipped quantities over all items to drive the overall progress bar.
    ''' </summary>
    Private Sub AddMnozstviExpedovano(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean)
        Try

            Dim iexp As Decimal = 0
            Dim iobj As Decimal = 0
            For Each itm As ExpeditionItem2 In Me.iExpediceItems
                If itm.ID.ToString = Me.iAktualGUID.ToString Then
                    itm.Expedovano += Mnozstvi
                    ' The OK tone plays only when the shipped amount exactly reaches the ordered
                    ' amount.
                    If itm.Expedovano = itm.Objednano Then
                        Sound.PlayWavTone(Sound.SoundType.OK)
                    End If

                    ' Manual entries set the item's manual-check flag and colour it black; scanned
                    ' ones colour it dark green.
                    If Rucne Then
                        Current.WebService.UpdateExpedicePolozkaKontrolaRucne(Current.AppSettings.WebServicePassword, itm.IDDB, True)


                        Current.WebService.SetDokladPolozkaBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Expedice, itm.IDDB, Barva.Cerna)
                    Else
                        Current.WebService.SetDokladPolozkaBarva(Current.AppSettings.WebServicePassword, DokladyBarva.Expedice, itm.IDDB, Barva.ZelenaTmava)
                    End If
                End If


                iobj += itm.Objednano
                iexp += itm.Expedovano

            Next
            ' The success tone plays on every call, whether or not an item matched.
            Sound.PlaySystemTone(Sound.SystemSoundType.Success)

            Try
                ' Ordered totals are rounded up for the maximum, for example 10.5 becomes 11; if
                ' the value still falls outside the range, the empty Catch leaves the bar
                ' unchanged.
                Me.ProgressBar1.Maximum = Math.Ceiling(Convert.ToDouble(iobj))
                Me.ProgressBar1.Value = Convert.ToInt32(iexp)
            Catch
            End Try
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Disables the scanner while the quantity dialog is open, so scans cannot start another
    ''' recording in the meantime; the Finally block enables it again even if the dialog fails.
    ''' </summary>
    Private Sub RucniZadani()
        Try
            Current.BarCodeScanner.ScannerActivate = False

            Me.TopMost = False
            ' The dialog gets the displayed code and producer text and the item's remaining
            ' quantity.
            Dim frm As New frmExpediceMnozstvi(Me.btnJKPOV.Text, Me.btnDodava.Text, Me.iExpediceItemsForExpedition(Me.iAktualIndex).Objednano - Me.iExpediceItemsForExpedition(Me.iAktualIndex).Expedovano)
            Dim res As Windows.Forms.DialogResult = frm.ShowDialog()
            If res = Windows.Forms.DialogResult.OK Then
                ' Only an OK result records the entered amount, and it is marked as manual.
                Me.ZmenaStavu(frm.Expedovano, True)
            End If
            frm.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub

    ''' <summary>
    ''' The order matters: the quantity is added first, the unfinished list is then rebuilt so a
    ''' finished item drops out, and only then is the display refreshed, which closes the form if
    ''' nothing is left.
    ''' </summary>
    Private Sub ZmenaStavu(ByVal Mnozstvi As Decimal, ByVal Rucne As Boolean)
        Me.AddMnozstviExpedovano(Mnozstvi, Rucne)
        Me.ReadOrderItemForExpedition()
        Me.ReadOrderItemInfo()


    End Sub

    Private Sub btnRucniZadani_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRucniZadani.Click
        Me.btnWarning.Visible = False
        Me.RucniZadani()
    End Sub

    Private Sub btnZpet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            Me.TopMost = False
            Dim frm As New frmExpediceStorno()
            Dim res As Windows.Forms.DialogResult = frm.ShowDialog()
            frm.Dispose()
            Me.TopMost = True

            ' Only a Yes from the storno dialog resets the status to printed and clears the
            ' manual-check flags on all items; the form then closes with Cancel even if either
            ' service call reported an error.
            If res = Windows.Forms.DialogResult.Yes Then
                ' Nastavení statusu expedice
                Dim RespU As UpdateExpeditionPripravaStatusResponse
                RespU = Current.WebService.UpdateExpeditionPripravaStatus(Current.AppSettings.WebServicePassword, Me.iExpedice.IDExpedice, _
                   Current.AppSettings.UserID, ExpeditionPripravaStatus.ExpeditionPrinted)
                If RespU.Status <> StatusInfo.OK Then
                    [Error].Show("Nastala chyba při updatu stavu expedice" & vbNewLine & RespU.ErrorText)
                End If

                ' Nastavení stavu ruční kontroly
                Dim RespU2 As UpdateKontrolaRucneStatusResponse
                RespU2 = Current.WebService.SetExpediceKontrolaRucneVsechnyPolozky(Current.AppSettings.WebServicePassword, Me.iExpedice.IDExpedice, _
                   False)
                If RespU2.Status <> StatusInfo.OK Then
                    [Error].Show("Nastala chyba při updatu stavu ruční kontroly expedice " & vbNewLine & RespU2.ErrorText)
                End If

                Me.DialogResult = Windows.Forms.DialogResult.Cancel
                Me.Close()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub BtnSada_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnSada.Click
        Try
            ' The scanner is off while the set dialog is open and is switched back on in Finally.
            Current.BarCodeScanner.ScannerActivate = False
            If Not Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady Is Nothing Then
                Me.TopMost = False
                ' The dialog receives the current item's sets, ordered quantity and JKPOV code.
                Dim frm As New frmExpediceSada(Me.iExpediceItemsForExpedition(Me.iAktualIndex).Sady, Me.iExpediceItemsForExpedition(Me.iAktualIndex).Objednano, Me.iExpediceItemsForExpedition(Me.iAktualIndex).JKPOV)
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

End Class
End Namespace
