' Collects scanned barcodes into a per-customer list of EAN codes with piece counts, shows the
' list in a grid, and lets the user save, load, edit or send it as delimited text. Each scan or
' file line goes into iProductsCol, keyed by "K_" plus the EAN. NacistData then rebuilds the
' grid's DataTable from that collection, so the collection holds the data and the table only
' mirrors it. The constructor subscribes to the shared scanner event and the Closing handler
' unsubscribes. GetCSVData produces the same text for both the file save and the web-service
' upload.
Imports System.IO
Imports System.ComponentModel

Namespace Core.Forms
Public Class frmScanCSVList

#Region " Construktor "
    ''' <summary>
    ''' Product list in insertion order, holding ProductRow items under the key "K_" &amp; EAN;
    ''' positional access is 1-based, as VB Collection indexes are.
    ''' </summary>
    Private iProductsCol As New Collection
    ''' <summary>
    ''' Customer identifier used as the default save file name and, with ".txt" appended, as the
    ''' upload file name; loading a file replaces it.
    ''' </summary>
    Private iCustomerIdent As String = ""


    Sub New(ByVal _CustomerID As String)
        MyBase.New()

        Try
            InitializeComponent()
            System.Windows.Forms.Application.DoEvents()
            Me.KeyPreview = True
            iCustomerIdent = _CustomerID
            Me.btnCustomerID.Text = iCustomerIdent
            CreateDataGrid()
            ' This subscription must be matched by the RemoveHandler in the Closing handler, or
            ' the shared scanner event would keep calling into this form after it closes.
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
            SetTlacitka()
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try

    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As Hardware.Scanner.BarCodeData)
        Try
            ' Counts the code first, then rebuilds the grid and selects the row of the scanned
            ' EAN.
            AddProductRow(Code.Modified)
            NacistData(Code.Modified)
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

#End Region

    Private Sub CloseForm()
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub frmScanCSVList_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            System.Windows.Forms.Application.DoEvents()
            Me.KeyPreview = False
            ' Detaches from the shared scanner and deactivates it, undoing what the constructor
            ' set up.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Me.Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = False
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub frmScanCSVList_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyUp
        Try
            ' F14 and F15 route to the same handlers as the on-screen send and options buttons.
            If e.KeyCode = Keys.F14 Then
                btnOdeslat_Click(Me, New EventArgs())
            End If
            If e.KeyCode = Keys.F15 Then
                btnMožnosti_Click(Me, New EventArgs())
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnCustomerID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCustomerID.Click
        Try
            If Trim(btnCustomerID.Text).Length > 0 Then ShowTextDetail(btnCustomerID.Text)
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is dropped while the modal text window is open so that it is not covered by
            ' this form, then restored.
            Me.TopMost = False
            Dim WF As New Forms.UNI.frmShowLongText(Text, FormCaption)
            WF.ShowDialog()
            WF.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' A new EAN starts at count 1; a repeat scan replaces its entry with count + 1. Replacing
    ''' removes and re-adds, so the product moves to the end of the collection and becomes the
    ''' grid's last row.
    ''' </summary>
    Private Sub AddProductRow(ByVal EAN As String)

        EAN = Trim(EAN)
        If iProductsCol.Contains("K_" & EAN) = False Then
            iProductsCol.Add(New ProductRow("K_" & EAN, EAN, 1), "K_" & EAN)
        Else
            Dim PocetKusu As Decimal = CType(iProductsCol("K_" & EAN), ProductRow).Count + 1
            iProductsCol.Remove("K_" & EAN)
            iProductsCol.Add(New ProductRow("K_" & EAN, EAN, PocetKusu), "K_" & EAN)
        End If


    End Sub

#Region " DataGrid "

    Private ds As New DataSet
    Private dt As New DataTable("Produkty")

    ''' <summary>
    ''' Builds the two-column "Produkty" table and a grid style whose MappingName matches the table
    ''' name, which is what makes the DataGrid apply the column headers and the 265 and 65 widths.
    ''' </summary>
    Private Sub CreateDataGrid()

        Dim col As DataColumn
        col = New DataColumn("EAN")
        dt.Columns.Add(col)
        col = New DataColumn("Count")
        dt.Columns.Add(col)

        ds.Tables.Add(dt)

        Dim TableStyle As New DataGridTableStyle
        TableStyle.MappingName = "Produkty"
        Dim StdFormat As DataGridTextBoxColumn
        'Add the EAN Column
        StdFormat = New DataGridTextBoxColumn
        StdFormat.MappingName = "EAN"
        StdFormat.HeaderText = "EAN"
        StdFormat.Width = 265
        TableStyle.GridColumnStyles.Add(StdFormat)
        'Add the Amount Column
        StdFormat = New DataGridTextBoxColumn
        StdFormat.MappingName = "Count"
        StdFormat.HeaderText = "Počet"
        StdFormat.Width = 65

        TableStyle.GridColumnStyles.Add(StdFormat)
        DataGrid1.TableStyles.Add(TableStyle)
        DataGrid1.DataSource = ds.Tables("Produkty")
    End Sub

    ''' <summary>
    ''' Cleared while NacistData rebuilds the table, so that CurrentCellChanged does not force row
    ''' selection during the reload.
    ''' </summary>
    Private DataLoadedCompleted As Boolean = False

    ''' <summary>
    ''' Empties the table and refills it from iProductsCol in collection order. It then selects
    ''' either the first row, when LastEAN is blank, or the row whose first cell equals LastEAN. The
    ''' Finally block always re-arms selection and refreshes the button states, even after an error.
    ''' </summary>
    Private Sub NacistData(ByVal LastEAN As String)
        Try
            DataLoadedCompleted = False
            dt.Clear()
            Try
                Dim CurrentRow As DataRow
                Dim iRow As Integer = 0
                For iRow = 1 To iProductsCol.Count
                    CurrentRow = dt.NewRow()
                    CurrentRow("EAN") = CType(iProductsCol(iRow), ProductRow).EAN
                    CurrentRow("Count") = CType(iProductsCol(iRow), ProductRow).Count
                    dt.Rows.Add(CurrentRow)
                Next

                ' Selection only runs when the grid shows at least one row, so an empty list
                ' leaves nothing selected.
                If DataGrid1.VisibleRowCount > 0 Then
                    DataGrid1.Refresh()
                    If Trim(LastEAN).Length = 0 Then
                        DataGrid1.Select(0)
                        DataGrid1.CurrentRowIndex = 0
                    Else
                        ' Searches the grid rather than the collection; grid row i matches
                        ' collection item i + 1 because the table was just filled in that order.
                        For iRow = 0 To iProductsCol.Count - 1
                            If Trim(DataGrid1.Item(iRow, 0)) = Trim(LastEAN) Then
                                DataGrid1.Select(iRow)
                                DataGrid1.CurrentRowIndex = iRow
                                ScrollToRow(iRow)
                                Exit For
                            End If
                        Next
                    End If
                End If
            Catch ex As Exception
                [Error].Show(ex.ToString())
            End Try

        Catch ex As Exception
            [Error].Show(ex.ToString())
        Finally
            DataLoadedCompleted = True
            SetTlacitka()
        End Try
    End Sub

    ''' <summary>
    ''' Sending and saving are enabled only while the grid displays rows, so an empty list cannot be
    ''' sent or written.
    ''' </summary>
    Private Sub SetTlacitka()
        If DataGrid1.VisibleRowCount > 0 Then
            btnOdeslat.Enabled = True
            mn_SaveToFile.Enabled = True
        Else
            mn_SaveToFile.Enabled = False
            btnOdeslat.Enabled = False
        End If
    End Sub

    Private Sub ScrollToRow(ByVal Row As Integer)
        ' Making the row's first cell current scrolls the grid until that row is in view.
        DataGrid1.CurrentCell = New DataGridCell(Row, 0)
    End Sub

    ''' <summary>
    ''' Keeps the whole current row highlighted when the user moves between cells, but only once a
    ''' reload has finished.
    ''' </summary>
    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        If DataLoadedCompleted = True Then
            DataGrid1.Select(DataGrid1.CurrentRowIndex)
        End If
    End Sub

    ''' <summary>
    ''' Writes one "EAN&lt;delimiter&gt;Count" line per product in collection order, with no line
    ''' break after the last line. For example, 123 with count 2 and 456 with count 1 give "123;2"
    ''' and "456;1" on two lines when the delimiter setting is blank.
    ''' </summary>
    Private Function GetCSVData() As String
        Dim Delimiter As String = Current.AppSettings.CSVDelimiter
        If Trim(Delimiter).Length = 0 Then Delimiter = ";"
        Try
            Dim stData As New System.Text.StringBuilder
            For iRow As Integer = 1 To iProductsCol.Count
                If iRow = iProductsCol.Count Then
                    stData.Append(CType(iProductsCol(iRow), ProductRow).EAN & Delimiter & CType(iProductsCol(iRow), ProductRow).Count)
                Else
                    stData.Append(CType(iProductsCol(iRow), ProductRow).EAN & Delimiter & CType(iProductsCol(iRow), ProductRow).Count & vbNewLine)
                End If

            Next

            Return stData.ToString()
        Catch ex As Exception
            [Error].Show(ex.ToString())
            Return ""
        End Try
    End Function

#End Region

    Private Sub mn_SaveToFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mn_SaveToFile.Click
        Try

            Dim SF As New Windows.Forms.SaveFileDialog
            SF.FileName = iCustomerIdent
            SF.Filter = "CSV Text File (.txt)|*.txt"
            SF.InitialDirectory = "\My Documents"
            If SF.ShowDialog() = DialogResult.OK Then
                Dim stFilename As String = SF.FileName
                Dim fi As New IO.FileInfo(SF.FileName)
                ' A name typed without an extension gets ".txt", matching the file filter.
                If fi.Extension.Length = 0 Then stFilename &= ".txt"
                ' False opens the file for overwrite rather than append; WriteLine adds one line
                ' break after the last CSV line.
                Dim swSoub As New StreamWriter(stFilename, False)
                swSoub.WriteLine(GetCSVData())
                swSoub.Close()
                swSoub.Dispose()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub mn_Back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mn_Back.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Replaces the whole list with the chosen file's contents. The customer identifier becomes the
    ''' file name without extension, so a later send uploads under that name.
    ''' </summary>
    Private Sub mn_LoadFile_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mn_LoadFile.Click

        Dim [OF] As New Windows.Forms.OpenFileDialog
        [OF].Filter = "CSV Text File (.txt)|*.txt"
        [OF].InitialDirectory = "\My Documents"
        If [OF].ShowDialog() = DialogResult.OK Then
            iCustomerIdent = Path.GetFileNameWithoutExtension([OF].FileName)
            btnCustomerID.Text = iCustomerIdent
            iProductsCol.Clear()
            ' A blank delimiter setting falls back to ";", as when the list is written.
            Dim Delimiter As String = Current.AppSettings.CSVDelimiter
            If Trim(Delimiter).Length = 0 Then Delimiter = ";"
            Dim sr As StreamReader
            sr = New StreamReader([OF].FileName)

            While sr.Peek() <> -1
                Try
                    Dim blur As String = sr.ReadLine()
                    If Trim(blur).Length > 0 Then
                        Dim radek() As String = Split(blur, Delimiter)
                        ' Lines with fewer than two fields are skipped; fields after the second
                        ' are ignored.
                        If radek.Length > 1 Then
                            Dim EAN As String = Trim(radek(0))
                            ' A count that CDec cannot parse throws into the per-line Catch, so
                            ' only that line is dropped and reading continues.
                            Dim Count As Decimal = CDec(radek(1))

                            ' A duplicate EAN in the file makes Add throw on the repeated key; the
                            ' error is shown and the first occurrence is kept.
                            iProductsCol.Add(New ProductRow("K_" & EAN, EAN, Count), "K_" & EAN)

                        End If
                    End If

                Catch ex As Exception
                    [Error].Show(ex.ToString())
                End Try
            End While

            sr.Close()
            sr.Dispose()
            NacistData("")
            Me.DataGrid1.Focus()

        End If


    End Sub

    Private Sub grid_DeleteRow_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnDeleteRow.Click
        ' An empty list has no row to delete.
        If iProductsCol.Count = 0 Then Exit Sub
        If MsgBox("Odstranit vybraný řádek?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            ' The key is rebuilt from the trimmed EAN in the current grid row, the same way
            ' AddProductRow builds it.
            If iProductsCol.Contains("K_" & Trim(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0))) Then
                iProductsCol.Remove("K_" & Trim(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)))
                NacistData("")
            End If
        End If
    End Sub

    Private Sub grip_EditCount_Click(ByVal sender As Object, ByVal e As EventArgs) Handles mnEditRow.Click
        ' An empty list has no row to edit.
        If iProductsCol.Count = 0 Then Exit Sub
        Me.TopMost = False
        ' The edit form receives the row's key, EAN and count, taken from the grid's first and
        ' second columns.
        Dim WF As New frmScanCSVListEditProduct("K_" & Trim(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)), Trim(DataGrid1.Item(DataGrid1.CurrentRowIndex, 0)), CDec(DataGrid1.Item(DataGrid1.CurrentRowIndex, 1)))
        If WF.ShowDialog() = DialogResult.OK Then
            If iProductsCol.Contains(WF.Key) Then
                iProductsCol.Remove(WF.Key)
                ' The edited entry is re-added under the same key, so like a rescan it moves to
                ' the end of the list; the reload then selects it by its EAN.
                iProductsCol.Add(New ProductRow(WF.Key, WF.EAN, WF.Mnozstvi), WF.Key)
                NacistData(WF.EAN)
            End If
        End If
        WF.Dispose()
        Me.TopMost = True
    End Sub

    Private Sub MenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)

        iProductsCol.Clear()
        For i As Integer = 10000 To 12000
            iProductsCol.Add(New ProductRow("K_" & i, CStr(i), 5), "K_" & i)
        Next
        NacistData("")

    End Sub

    Private Sub btnMožnosti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMožnosti.Click
        ' The options menu opens at an offset of 20, 20 relative to the options button.
        ContextMenu1.Show(btnMožnosti, New Point(20, 20))
    End Sub

    Private Sub btnOdeslat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOdeslat.Click
        ' Checked here because the F14 shortcut calls this handler directly, bypassing the
        ' button's disabled state when the list is empty.
        If btnOdeslat.Enabled Then
            ' The upload sends the configured web-service password, the customer file name and the
            ' same CSV text that a file save would write.
            Dim res As WriteCSVDataResponse = Current.WebService.WriteCSVData(Current.AppSettings.WebServicePassword, iCustomerIdent & ".txt", GetCSVData())
            Select Case res.Status
                ' On success the form closes with DialogResult OK. On any other status the error
                ' text is shown and the form stays open, so the user can retry.
                Case StatusInfo.OK
                    Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.OK)
                    ShowTextDetail("Data úspěšně odeslány na VELVALOR server.", "Odesílání dat")
                    CloseForm()
                Case Else
                    Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                    ShowTextDetail("Nastala chyba při pokusu odeslat data na server VELVALOR." & vbNewLine & "Chyba : " & res.ErrorText, "Detail textu")
            End Select
        End If
    End Sub
End Class
End Namespace
