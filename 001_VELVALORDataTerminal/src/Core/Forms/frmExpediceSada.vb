' Shows the barcoded items of several sets in a read-only grid, with a quantity and a text value
' on two buttons that open a full-text dialog. The constructor stores the sets, then builds the
' table columns and grid style before any rows are added. A flag set after loading lets the
' cell-change handler highlight whole rows only once the data is in. The F15 key and the back
' button both close the form with Cancel.
Imports VELVALOR.DataTerminal.Core.Forms.UNI


Namespace Core.Forms
Public Class frmExpediceSada
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets passed in by the caller; each one holds its items in SadaCarKodu1.
    ''' </summary>
    Dim Sady As SadaCarKodu()
    Dim ds As New DataSet()
    Dim dt As New DataTable("Produkty")
    ''' <summary>
    ''' Stays False until ReadItemInfo ends, so cell changes raised while the grid is bound and
    ''' filled do not select rows.
    ''' </summary>
    Dim DataLoadedCompleted As Boolean = False

    Public Sub New(ByVal _Sady As SadaCarKodu(), ByVal mnozstvi As Integer, ByVal jkpov As String)
        InitializeComponent()

        Application.DoEvents()
        Me.KeyPreview = True

        Sady = _Sady

        Me.btnJKPOV.Text = jkpov
        Me.btnMnozstvi.Text = CStr(mnozstvi)

        ' With Nothing, no columns, style or data source are set up, and the grid stays empty.
        If Not Sady Is Nothing Then
            Nacist()
        End If
    End Sub

    Private Sub Nacist()
        CreateDataGrid()
        ReadItemInfo()
    End Sub


    Private Sub ReadItemInfo()
        ' Clear removes rows but keeps the columns from CreateDataGrid, which must run first
        ' because rows are filled by column name.
        dt.Clear()
        Try
            Dim i As Integer = 0
            Dim j As Integer = 0

            For i = 0 To Sady.Length - 1
                For j = 0 To Sady(i).SadaCarKodu1.Length - 1
                    Dim row As DataRow = dt.NewRow()
                    ' Ks is the 1-based set number, not a count: two sets of three items give rows
                    ' numbered 1,1,1,2,2,2.
                    row("Ks") = i + 1
                    row("Kod") = Sady(i).SadaCarKodu1(j).Kod
                    row("BarCode") = Sady(i).SadaCarKodu1(j).CarovyKod
                    ' The flag is shown as the text Ano or Ne.
                    If Sady(i).SadaCarKodu1(j).Expedovano_Prijmuto = True Then
                        row("Expedovano") = "Ano"
                    Else
                        row("Expedovano") = "Ne"
                    End If
                    dt.Rows.Add(row)
                Next
            Next i
        Catch ex As Exception
            ' Rows added before the failure stay in the table and are still shown.
            [Error].Show(ex.ToString)
        Finally
            ' This runs in Finally, so row highlighting is enabled even when loading failed.
            DataLoadedCompleted = True

            ' The first row is selected and focused only when the grid has a visible row.
            If DataGrid1.VisibleRowCount > 0 Then
                DataGrid1.Refresh()
                DataGrid1.Select(0)
                DataGrid1.Focus()
            End If
        End Try

    End Sub


    Private Sub CreateDataGrid()
        Dim myColumnKs As DataColumn = New DataColumn("Ks")
        Dim myColumnKod As DataColumn = New DataColumn("Kod")
        Dim myColumnBarCode As DataColumn = New DataColumn("BarCode")
        Dim myColumnExpedovano As DataColumn = New DataColumn("Expedovano")

        dt.Columns.Add(myColumnKs)
        dt.Columns.Add(myColumnKod)
        dt.Columns.Add(myColumnBarCode)
        dt.Columns.Add(myColumnExpedovano)

        ds.Tables.Add(dt)


        Dim tsGrid As DataGridTableStyle = New DataGridTableStyle
        ' The style applies only because this matches the DataTable name, Produkty.
        tsGrid.MappingName = "Produkty"

        Dim tbColumnKS As New DataGridTextBoxColumn
        With tbColumnKS
            .MappingName = "Ks"
            .HeaderText = "Ks"
            .Width = 25
        End With

        tsGrid.GridColumnStyles.Add(tbColumnKS)

        Dim tbColumnKod As New DataGridTextBoxColumn
        With tbColumnKod
            .MappingName = "Kod"
            .HeaderText = "Kód dodavatele"
            .Width = 150
        End With

        tsGrid.GridColumnStyles.Add(tbColumnKod)

        Dim tbColumnCarKod As New DataGridTextBoxColumn
        With tbColumnCarKod
            .MappingName = "BarCode"
            .HeaderText = "Čar.kód"
            .Width = 100
        End With

        tsGrid.GridColumnStyles.Add(tbColumnCarKod)

        Dim tbColumnExpedovano As New DataGridTextBoxColumn
        With tbColumnExpedovano
            .MappingName = "Expedovano"
            .HeaderText = "Exp."
            .Width = 35
        End With

        tsGrid.GridColumnStyles.Add(tbColumnExpedovano)


        Me.DataGrid1.TableStyles.Add(tsGrid)

        ' Binding happens here, before ReadItemInfo adds rows, so the grid shows rows as they are
        ' added.
        Me.DataGrid1.DataSource = ds.Tables("Produkty")
    End Sub

    Private Sub DataGrid1_CurrentCellChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DataGrid1.CurrentCellChanged
        If DataLoadedCompleted Then
            ' Selecting the current row highlights the whole row instead of a single cell.
            Me.DataGrid1.Select(Me.DataGrid1.CurrentRowIndex)
        End If
    End Sub


    Private Sub frmExpediceSada_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            Select Case e.KeyCode
                Case Keys.F15 'Zpět
                    btnZpet_Click(Me, New EventArgs)
            End Select
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


    Private Sub btnJKPOV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            If Trim(btnJKPOV.Text).Length > 0 Then
                ShowTextDetail(btnJKPOV.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is dropped so the modal detail window can appear above this form, and it is
            ' set back to True after the dialog closes.
            Me.TopMost = False
            Dim frmShowLongTextInstance As New frmShowLongText(Text, FormCaption)
            frmShowLongTextInstance.ShowDialog()
            frmShowLongTextInstance.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnMnozstvi_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMnozstvi.Click
        Try
            ' Blank or whitespace-only text opens no dialog.
            If Trim(btnMnozstvi.Text).Length > 0 Then
                ShowTextDetail(btnMnozstvi.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Cancel is the only result this form ever returns.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
