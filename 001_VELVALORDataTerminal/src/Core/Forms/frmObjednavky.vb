' Steps through an array of orders one at a time and lets the operator record how much of a
' received quantity is prepared for each, so the prepared amounts never exceed that received
' total. The constructor stores the array and the received quantity, then Nacist fills the screen
' for the current index; the arrow buttons and keys move the index and call Nacist again.
' btnOK_Click validates the entered amount, adds it to the order and to a running total, and sends
' the box to the web service. It closes the form with OK once the running total equals the
' received quantity. F8 takes back what this form added to the current order, and the Objednavky
' property hands the same updated array back to the caller.
Imports VELVALOR.DataTerminal.Core.AXControls
Imports VELVALOR.DataTerminal.Core
Namespace Core.Forms
Public Class frmObjednavky

    ''' <summary>
    ''' Position in iObjednavky of the order on screen; Nacist, OK, F7, F8 and the box scan all read
    ''' or change the element at this index.
    ''' </summary>
    Private iAktualIndex As Integer = 0
    ''' <summary>
    ''' Last valid index (Length - 1). The constructor expects a non-empty array, because Nacist
    ''' reads element 0 straight away.
    ''' </summary>
    Private iMaxIndex As Integer = 0
    Private iObjednavky() As Objednavka = Nothing



    ''' <summary>
    ''' Received quantity, the upper limit for the sum of everything prepared in this form.
    ''' Assigning Nothing to a Decimal gives 0.
    ''' </summary>
    Private iMnozstvi As Decimal = Nothing
    ''' <summary>
    ''' Running total prepared across all orders while this form is open. OK adds to it, F8
    ''' subtracts from it, and the form closes with OK when it reaches iMnozstvi.
    ''' </summary>
    Private iMnozstviPripraveno As Decimal = Nothing

    ''' <summary>
    ''' Declared without a type, so it returns Object. It returns the same array passed to the
    ''' constructor, so the caller can read the changed Pripraveno, PripravenoSession and Box values
    ''' after the dialog closes.
    ''' </summary>
    Public ReadOnly Property Objednavky()
        Get
            Return iObjednavky
        End Get
    End Property

    ''' <summary>
    ''' JKPOV and Vyrobce are only shown as button text. Mnozstvi becomes the cap held in iMnozstvi
    ''' and also appears in the label.
    ''' </summary>
    Sub New(ByVal JKPOV As String, ByVal Vyrobce As String, ByVal Mnozstvi As Decimal, ByVal Objednavky() As Objednavka)

        Call MyBase.New()

        'Quikc fix for LAG
        InitializeComponent()
        Application.DoEvents()

        'CONF: Form before form
        Me.KeyPreview = True
        Me.pnlMain.Visible = True
        Me.pnlOther.Visible = False
        Me.lblMnozstvi.Text = "Množství objednávka [Příjmuto " & Mnozstvi & "]"


        Me.btnWarning.SetButtonStyle(ButtonOwn.Style.Center)
        Me.btnWarning.Visible = False


        Me.btnJKPOV.Text = JKPOV
        Me.btnVyrobce.Text = Vyrobce


        'FILL: Global
        Me.iObjednavky = Objednavky
        Me.iMnozstvi = Mnozstvi
        Me.iAktualIndex = 0
        Me.iMaxIndex = Me.iObjednavky.Length - 1

        'LOAD: UC
        Call Me.Nacist()

    End Sub

    ''' <summary>
    ''' Refreshes every field for the order at iAktualIndex, sets the navigation buttons and clears
    ''' the entry. For example, with 3 orders at index 2 the label reads "3/3", Left is enabled and
    ''' Right is disabled; with a single order both stay disabled.
    ''' </summary>
    Private Sub Nacist()
        '----------------------------------------------------------------
        '----------------------------------------------------------------
        '----------------------------------------------------------------
        Me.lblPocet.Text = Me.iAktualIndex + 1 & "/" & Me.iMaxIndex + 1

        Me.btnObjednavka.Text = iObjednavky(Me.iAktualIndex).OBJED_AI.ToString
        Me.btnBox.Text = iObjednavky(Me.iAktualIndex).Box
        Me.btnDatum.Text = Format(iObjednavky(Me.iAktualIndex).Datum, "dd.MM.yyyy")
        Me.btnFirma.Text = iObjednavky(Me.iAktualIndex).Firma
        Me.btnPocet.Text = iObjednavky(Me.iAktualIndex).Objednano
        Me.btnPripraveno.Text = iObjednavky(Me.iAktualIndex).Pripraveno

        Me.btnDoprava.Text = iObjednavky(Me.iAktualIndex).DopravaCislo & " " & iObjednavky(Me.iAktualIndex).DopravaNazev
        Me.btnTrasa.Text = iObjednavky(Me.iAktualIndex).TrasaCislo
        Me.btnPocetPolObj.Text = iObjednavky(Me.iAktualIndex).PocetKusuvObjednavce
        '----------------------------------------------------------------
        '----------------------------------------------------------------
        '----------------------------------------------------------------
        If (Me.iAktualIndex = 0) Then Me.btnLeft.Enabled = False
        If (Me.iAktualIndex = Me.iMaxIndex) Then Me.btnRight.Enabled = False

        If (Me.iAktualIndex > 0) Then Me.btnLeft.Enabled = True
        If (Me.iAktualIndex < Me.iMaxIndex) Then Me.btnRight.Enabled = True

        ' Splitting 0 into integer and decimal parts resets the entry after every load, so an
        ' amount typed for one order is not carried over to the next.
        Dim d As Numeric.DoubleParseResult = Numeric.DoubleParser(0)
        Me.nmInteger.Value = d.IntegerPart
        Me.nmDecimal.Value = d.DecimalPart
        Me.nmInteger.SelectAll()

        Me.nmInteger.Focus()
    End Sub

    ''' <summary>
    ''' F2 opens the box scan and the arrows navigate only when the matching button is enabled. F4
    ''' switches between the two panels. F7 works only on pnlOther and F8 only on pnlMain.
    ''' </summary>
    Private Sub frmObjednavky_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If (e.KeyCode = Keys.F2) Then Call Me.btnBox_Click(Me, New System.EventArgs)
        If (e.KeyCode = Keys.Left) AndAlso _
            Me.btnLeft.Enabled Then Call Me.btnLeft_Click(Me, New System.EventArgs)
        If (e.KeyCode = Keys.Right) AndAlso _
            Me.btnRight.Enabled Then Call Me.btnRight_Click(Me, New System.EventArgs)

        If (e.KeyCode = Keys.F4) Then
            '---
            If (Me.pnlMain.Visible = False) Then
                Me.pnlMain.Visible = True
                Me.pnlOther.Visible = False
            Else
                Me.pnlMain.Visible = False
                Me.pnlOther.Visible = True
            End If
            '--
        End If

        If (e.KeyCode = Keys.F7) AndAlso _
            (Me.pnlOther.Visible = True) Then

            ' Fetches the item text for the current order from the web service; nothing is shown
            ' unless the status is OK.
            Dim _serviceResponse As GetObjednavkaPolozkyTextResponse = Current.WebService.GetObjednavkaPolozkyText(Current.AppSettings.WebServicePassword, Me.iObjednavky(Me.iAktualIndex).OBJED_AI, True)
            If (_serviceResponse.Status = StatusInfo.OK) Then
                Call Me.ShowTextDetail(_serviceResponse.Text, "Detail objednávky (zboží)")
            End If

        End If

        If (e.KeyCode = Keys.F8) AndAlso _
           (Me.pnlMain.Visible = True) Then
            '----------------------------------------------------------------
            Dim _res As New frmYesNoDialog("Resetovat počet připravených kusů na 0 ? ", "Reset - Připraveno")
            If (_res.ShowDialog = Windows.Forms.DialogResult.Yes) Then
                ' Only the amount added in this form (PripravenoSession) is removed, so quantities
                ' prepared before it opened stay. For example, Pripraveno 10 with session 4
                ' becomes 6. Only local values change here and no web service call is made.
                Me.iObjednavky(Me.iAktualIndex).Pripraveno -= Me.iObjednavky(Me.iAktualIndex).PripravenoSession
                ' The running total is reduced by the same amount so that OK's cap check stays
                ' consistent with the orders.
                Me.iMnozstviPripraveno -= Me.iObjednavky(Me.iAktualIndex).PripravenoSession
                Me.iObjednavky(Me.iAktualIndex).PripravenoSession = 0
                Me.btnPripraveno.Text = Me.iObjednavky(Me.iAktualIndex).Pripraveno
            End If
            '----------------------------------------------------------------
        End If


    End Sub

    ''' <summary>
    ''' F14 and F15 trigger OK and Zpet. btnOK_Click has no error handler of its own, so this Try
    ''' catches its exceptions when it is reached by F14.
    ''' </summary>
    Private Sub frmObjednavky_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            If (e.KeyCode = Keys.F14) Then Call Me.btnOK_Click(Me, New System.EventArgs)
            If (e.KeyCode = Keys.F15) Then Call Me.btnZpet_Click(Me, New System.EventArgs)
        Catch ex As Exception
            Call [Error].Show(ex.ToString())
        End Try
    End Sub

#Region " Form "

    ''' <summary>
    ''' The checks run in order (non-zero, received cap, remaining on the order, box present) and
    ''' any failure shows a warning and stops. For example, with Mnozstvi 10, 6 already prepared
    ''' here, and an order with Objednano 8 and Pripraveno 5: entering 3 passes (9 ≤ 10, 3 ≤ 3), but
    ''' entering 4 passes the cap (10 ≤ 10) and fails the order check (4 &gt; 3).
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Dim _Pocet As Decimal = CType(Numeric.GetDouble(Me.nmInteger.Value, Me.nmDecimal.Value), Decimal)
        '----------------------------------------------------------------
        If (_Pocet = 0) Then
            Me.btnWarning.Visible = True
            Me.btnWarning.Text = "!!! Hodnota musí být větší než 0 !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Exit Sub
        End If


        '----------------------------------------------------------------
        If ((Me.iMnozstviPripraveno + _Pocet) > Me.iMnozstvi) Then
            Me.btnWarning.Visible = True
            Me.btnWarning.Text = "!!! Celkový počet přípravy > množství příjem !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Exit Sub
        End If

        '----------------------------------------------------------------
        If (_Pocet > (Me.iObjednavky(Me.iAktualIndex).Objednano - Me.iObjednavky(Me.iAktualIndex).Pripraveno)) Then
            Me.btnWarning.Visible = True
            Me.btnWarning.Text = "!!! Celkový počet přípravy > objednáno !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Exit Sub
        End If

        '----------------------------------------------------------------
        If (Trim(Me.btnBox.Text).Length = 0) Then
            ' Answering Yes continues, so an empty box string is sent to the web service below.
            Dim _res As New frmYesNoDialog("Nemáte naskenovaný box, chcete pokračovat bez této informace?", "Není box")
            If (_res.ShowDialog() = Windows.Forms.DialogResult.No) Then
                '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
                Exit Sub
            End If
        End If

        '----------------------------------------------------------------
        Me.iObjednavky(Me.iAktualIndex).Pripraveno += _Pocet ' Celkový
        ' The session amount is tracked separately so that the F8 reset can take back exactly what
        ' was added here.
        Me.iObjednavky(Me.iAktualIndex).PripravenoSession += _Pocet ' Pouze EXPED BOX (session)
        Me.iMnozstviPripraveno += _Pocet 'Do celkového množství
        Me.btnPripraveno.Text = Me.iObjednavky(Me.iAktualIndex).Pripraveno


        ' The box is stored against the order item ID after every accepted entry; the call's
        ' return value is not checked.
        Call Current.WebService.UpdateObjednavkaPolozkaBox(Current.AppSettings.WebServicePassword, _
                                                           Me.iObjednavky(Me.iAktualIndex).OBJED_PL_ID, _
                                                           Trim(Me.btnBox.Text))


        ' The cap check above keeps the total from exceeding iMnozstvi, so equality means the
        ' whole received quantity is distributed. For example, 6 prepared plus 4 entered with
        ' Mnozstvi 10 closes the form with OK.
        If (Me.iMnozstvi = Me.iMnozstviPripraveno) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub

    ''' <summary>
    ''' TopMost is dropped so the modal text window can appear above this form, and it is set back
    ''' after that window closes.
    ''' </summary>
    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            Me.TopMost = False
            Dim _frm As New UNI.frmShowLongText(Text, FormCaption)
            _frm.ShowDialog()
            _frm.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            Call [Error].Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Each of these detail buttons shows its own text in the long-text window and ignores empty or
    ''' whitespace-only text.
    ''' </summary>
    Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            If (Trim(Me.btnJKPOV.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnJKPOV.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnVyrobce_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnVyrobce.Click
        Try
            If (Trim(Me.btnVyrobce.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnVyrobce.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnFirma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirma.Click
        Try
            ' Builds the company name and address from the current order, with no check for empty
            ' fields.
            Call Me.ShowTextDetail(iObjednavky(Me.iAktualIndex).Firma & vbNewLine & iObjednavky(Me.iAktualIndex).Ulice & " " & iObjednavky(Me.iAktualIndex).Dumcislo & vbNewLine & iObjednavky(Me.iAktualIndex).Mesto)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub nmDecimal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmDecimal.ValueChanged
        ' Any edit hides the warning, so a warning only describes the last rejected OK.
        If (Me.btnWarning.Visible = True) Then Me.btnWarning.Visible = False
    End Sub

    Private Sub nmInteger_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmInteger.ValueChanged
        If (Me.btnWarning.Visible = True) Then Me.btnWarning.Visible = False
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Amounts already added by OK stay in the shared array; only the DialogResult tells the
        ' caller that the form was cancelled.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#End Region

#Region " Objednavky "

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Try
            If (Me.iObjednavky Is Nothing) Then Exit Sub
            ' Checks the button state and the index, so a direct call at index 0 does nothing.
            If (Me.btnLeft.Enabled = False) OrElse _
                (Me.iAktualIndex <= 0) Then Exit Sub '0
            '----------------------------------------------------------------
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Me.iAktualIndex -= 1
            Call Me.Nacist()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~

        Catch ex As Exception
            Call [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Try
            If (Me.iObjednavky Is Nothing) Then Exit Sub
            ' Mirrors the left case: nothing happens at iMaxIndex.
            If (Me.btnRight.Enabled = False) OrElse _
                (Me.iAktualIndex >= Me.iMaxIndex) Then Exit Sub '0
            '----------------------------------------------------------------
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
            Me.iAktualIndex += 1
            Call Me.Nacist()
            '~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~~
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region " Row 1 "

    ''' <summary>
    ''' A scanned box is written to both the button and the current order, so Nacist shows it again
    ''' after navigating away and back. Cancelling the scan leaves both unchanged. The box reaches
    ''' the web service only through OK.
    ''' </summary>
    Private Sub btnBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBox.Click
        Try
            Me.TopMost = False


            Dim _frm As New frmScanBox()
            If (_frm.ShowDialog() = Windows.Forms.DialogResult.OK) Then
                Me.btnBox.Text = _frm.Box
                iObjednavky(Me.iAktualIndex).Box = _frm.Box



            End If
            _frm.Dispose()

            Me.nmInteger.SelectAll()
            Me.nmInteger.Focus()

        Catch ex As Exception
            Call [Error].Show(ex.ToString())
        Finally
            ' Runs in Finally, so TopMost is restored even when the scan form throws.
            Me.TopMost = True
        End Try
    End Sub

    Private Sub btnObjednavka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnObjednavka.Click
        Try
            If (Trim(Me.btnObjednavka.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnObjednavka.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDatum_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatum.Click
        Try
            If (Trim(Me.btnDatum.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnDatum.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPocet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPocet.Click
        Try
            If (Trim(Me.btnPocet.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnPocet.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPripraveno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPripraveno.Click
        Try
            If (Trim(Me.btnPripraveno.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnPripraveno.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region " Row 2 "

    Private Sub btnDoprava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDoprava.Click
        Try
            If (Trim(Me.btnDoprava.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnDoprava.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnTrasa_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTrasa.Click
        Try
            If (Trim(Me.btnTrasa.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnTrasa.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPocetPolObj_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPocetPolObj.Click
        Try
            If (Trim(Me.btnPocetPolObj.Text).Length > 0) Then Call Me.ShowTextDetail(Me.btnPocetPolObj.Text)
        Catch ex As Exception
            Call [Error].Show(ex.ToString)
        End Try
    End Sub


#End Region


End Class
End Namespace
