' Counts stock for an inventory session by barcode scans on a terminal form. The constructor takes
' the counted items keyed by barcode, a set of set codes to refuse, and a description, then
' subscribes to the scanner event. Each accepted scan adds one to the matching item's MnozstviInv
' and keeps the previous count, so F8 can undo that single scan. Ending the session through F15 or
' the back button asks for confirmation. If any item has a positive count, the form sends the
' counted rows to the web service as semicolon-separated text before it closes with OK.
Imports System.Text
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmInventura
    ''' <summary>
    ''' Looked up by the scanned code (Code.Modified), so keys must equal scanned barcodes. Items
    ''' are changed through the objects returned by Item.
    ''' </summary>
    Private iColInventuraItem As Collection
    ''' <summary>
    ''' Codes that belong to sets. Scanning one only shows a warning, so the parts must be scanned
    ''' one by one.
    ''' </summary>
    Private iColProduktySady As Collection
    Private iPopis As String = ""

    ''' <summary>
    ''' Single-step undo state, overwritten by every accepted scan. Example: an item at 3 is scanned
    ''' to 4, and iLastMnozstvi holds 3.
    ''' </summary>
    Private iLastBarCode As String = ""
    Private iLastJKPOV As String = ""
    Private iLastMnozstvi As Double = 0.0

    Public Sub New(ByVal _ColInventuraItem As Collection, _
                   ByVal _ColProduktySady As Collection, _
                   ByVal _Popis As String)

        MyBase.New()
        Try
            'This call is required by the Windows Form Designer.
            InitializeComponent()
            System.Windows.Forms.Application.DoEvents()
            Me.TopMost = True

            Me.iColInventuraItem = _ColInventuraItem
            Me.iColProduktySady = _ColProduktySady

            Me.iPopis = _Popis


            Me.KeyPreview = True

            btnWarning.Visible = False
            lblInfo.Visible = False

            btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)

            ' The handler is attached here and removed in the Closing handler; nothing else
            ' detaches it.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True

        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        Finally
            ' Runs even when setup fails. With no scan yet the last barcode is empty, so the F8
            ' panel starts hidden.
            SetTlacitka()
        End Try
    End Sub

    Private Sub SetTlacitka()
        ' A blank or whitespace-only last barcode counts as no scan, which hides the undo key
        ' hint.
        If (Trim(iLastBarCode).Length = 0) Then
            pnlF8.Visible = False
        Else
            pnlF8.Visible = True
        End If
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As Hardware.Scanner.BarCodeData)
        Try
            btnWarning.Visible = False
            lblInfo.Visible = False
            Me.Refresh()

            ' Inventory items are checked before set codes, so a code present in both is counted
            ' as an item.
            If iColInventuraItem.Contains(Code.Modified) Then

                Dim polozka As InventuraItem = iColInventuraItem.Item(Code.Modified)
                iLastBarCode = Code.Modified
                iLastJKPOV = polozka.JKPOV
                ' Captured before the increment, so undo restores the count from before this scan.
                iLastMnozstvi = polozka.MnozstviInv

                polozka.MnozstviInv = polozka.MnozstviInv + 1

                lblInfo.Text = "Nalezeno" & vbNewLine & _
                               "JKPOV : " & polozka.JKPOV & vbNewLine & _
                               "Počet : " & polozka.MnozstviInv

                lblInfo.Visible = True
                Sound.PlayWavTone(Sound.SoundType.OK)

            ElseIf Me.iColProduktySady.Contains(Code.Modified) Then

                Me.btnWarning.Text = "!! SADA - skenujte jednotlivé části !!"
                Me.btnWarning.Visible = True
                Sound.PlayWavTone(Sound.SoundType.Error)

            Else
                Me.btnWarning.Text = "!! Tento EAN není obsažen v této inventuře !!"
                Me.btnWarning.Visible = True
                Sound.PlayWavTone(Sound.SoundType.Error)
            End If
        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        Finally
            SetTlacitka()
            ' The scanner is re-armed after every scan, including unknown codes and exceptions.
            Current.BarCodeScanner.ScannerActivate = True

        End Try
    End Sub


    Private Sub CloseForm()
        Try
            ' Gives the same OK result that the back-button path sets on a normal exit.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        End Try
    End Sub
    Private Sub frmInventura_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
                                                                                       Handles MyBase.Closing

        Try
            ' Detaching stops later scans from reaching a closed form; the scanner is left active
            ' for whoever comes next.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True
            Me.TopMost = False
        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        End Try
    End Sub


    Private Sub frmInventura_KeyUp(ByVal sender As Object, _
                   ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp

        Try
            ' F15 follows the same confirm-and-send path as the back button.
            If e.KeyCode = Windows.Forms.Keys.F15 Then
                btnZpet_Click(Me, New EventArgs)
            End If

            ' KeyData includes modifiers, so only a plain F8 matches, and only after a scan has
            ' shown the panel.
            If e.KeyData = Windows.Forms.Keys.F8 And _
               pnlF8.Visible = True Then
                UndoLast()
            End If


        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        End Try
    End Sub


    Private Sub UndoLast()
        ' The form gives up TopMost so the question dialog can appear above it; it is restored
        ' afterwards.
        Me.TopMost = False
        Dim frmOtazka As New frmYesNoDialog("Přejete si vrátit položku : " & _
                                             iLastJKPOV & _
                                             " na počet kusů : " & _
                                             iLastMnozstvi & " ?", "Vrátit zpět")
        Dim Vratit As Boolean = False

        If (frmOtazka.ShowDialog = Windows.Forms.DialogResult.Yes) Then
            Vratit = True
        Else
            Vratit = False
        End If

        frmOtazka.Dispose()

        Me.TopMost = True

        ' The undo state is not cleared, so repeating F8 sets the same value again. After two
        ' scans of one item (3 to 4 to 5), undo returns it to 4, not 3.
        If Vratit = True Then
            Dim Polozka As InventuraItem = iColInventuraItem.Item(iLastBarCode)
            Polozka.MnozstviInv = iLastMnozstvi

            lblInfo.Text = "Vráceno" & vbNewLine & _
                           "JKPOV : " & iLastJKPOV & vbNewLine & _
                           "Počet : " & iLastMnozstvi

            lblInfo.Visible = True
            Sound.PlayWavTone(Sound.SoundType.OK)
        End If

    End Sub

    ''' <summary>
    ''' Returns True at the first item with a positive count. An empty collection, or all counts at
    ''' zero or below, gives False.
    ''' </summary>
    Private Function ExistSomeInventuraData() As Boolean
        ExistSomeInventuraData = False

        For Each _Polozka In iColInventuraItem
            If DirectCast(_Polozka, InventuraItem).MnozstviInv > 0 Then
                ExistSomeInventuraData = True
                Exit Function
            End If
        Next

    End Function

    Private Sub btnZpet_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) Handles btnZpet.Click

        Try
            Me.TopMost = False

            ' Despite its name, this is True when counted data exists, and it picks the prompt
            ' that mentions sending to the server.
            Dim NoMnozstvi As Boolean = ExistSomeInventuraData()
            Dim frm As New frmInventuraUkoncit(IIf(NoMnozstvi = True, "Ukončit tuto inventuru ? Na server VELVALOR se odešlou aktuální data.", "Ukončit tuto inventuru ?"))
            Dim vysledek As DialogResult = frm.ShowDialog()
            frm.Dispose()

            Me.TopMost = True

            If vysledek = DialogResult.Yes Then

                ' With nothing counted, confirming closes the form with OK and sends nothing.
                If NoMnozstvi = True Then

                    'zapise naskenovana data

                    Dim iCSVString As New StringBuilder

                    ' Writes one line per item with a positive count: ID;JKPOV;Dodal;EAN;SADA or
                    ' PRODUKT;count;UserID. For example, a product with ID 7 and count 2 becomes
                    ' "7;<JKPOV>;<Dodal>;<EAN>;PRODUKT;2;<UserID>".
                    For Each _Polozka In Me.iColInventuraItem
                        With DirectCast(_Polozka, InventuraItem)
                            If .MnozstviInv > 0 Then
                                iCSVString.AppendLine((.ID.ToString & _
                                                       ";" & _
                                                       .JKPOV.ToString & _
                                                       ";" & _
                                                       .Dodal.ToString & _
                                                       ";" & _
                                                       .EAN.ToString & _
                                                       ";" & _
                                                       IIf(.Typ = Core.InventuraItem.TypPolozky.Sada, "SADA", "PRODUKT") & _
                                                       ";" & _
                                                       .MnozstviInv.ToString & _
                                                       ";" & _
                                                       Current.AppSettings.UserID))
                            End If

                        End With

                    Next


                    Dim CSVPrijemkaFile As String = ""
                    ' The file name comes from the trimmed description, so " A1 " gives
                    ' INVENTURA_A1.txt. A blank description falls back to the current time.
                    If Trim(iPopis).Length > 0 Then
                        CSVPrijemkaFile = "INVENTURA_" & Trim(iPopis) & ".txt"
                    Else
                        CSVPrijemkaFile = "INVENTURA_" & _
                                   Format(Now, "dd_MM_yyyy_HH_mm_ss") & ".txt"
                    End If

                    Dim ZapiszPavouk As WriteCSVDataResponse

                    ZapiszPavouk = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, _
                                                                   CSVPrijemkaFile, _
                                                                   iCSVString.ToString)

                    ' On a failed write the error is shown and the form stays open, so the user
                    ' can try closing again.
                    If ZapiszPavouk.Status <> StatusInfo.OK Then
                        VELVALOR.DataTerminal.Core.Error.Show("Nastala chyba při zápisu CSV dat příjemky" & vbNewLine & _
                                                                  ZapiszPavouk.ErrorText)
                    Else
                        Me.TopMost = False
                        ' A finish dialog is shown before the inventory form closes.
                        Dim _Form As New frmInventuraFinish
                        _Form.ShowDialog()
                        _Form.Dispose()

                        Me.TopMost = True

                        ' The form closes with OK only after the data was written successfully.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                        Me.Close()
                    End If
                Else
                    Me.DialogResult = Windows.Forms.DialogResult.OK
                    Me.Close()
                End If
            End If

        Catch exc As Exception
            VELVALOR.DataTerminal.Core.Error.Show(exc.ToString)
        End Try


    End Sub

End Class
End Namespace
