' Shows a modal picker that steps through an array of Expedition records one at a time and returns
' the chosen one to the caller. The constructor clears the display, stores the array and shows the
' first record. Every move to another record changes iAktualIndex and then calls ReadOrderInfo,
' which redraws all fields and sets the navigation buttons from the index. Buttons and hardware
' keys share the same handlers, so one set of guards covers both. Select stores the current record
' for the Expedition property and closes with OK, while back closes with Cancel and leaves the
' property as Nothing.
Namespace Core.Forms
Public Class frmSelectExpediceManually
    ''' <summary>
    ''' Zero-based position of the shown record, kept between 0 and iMaxIndex by the navigation
    ''' guards.
    ''' </summary>
    Dim iAktualIndex As Integer = 0
    ''' <summary>
    ''' Last valid index, equal to the array length minus one, so it is -1 for an empty array.
    ''' </summary>
    Dim iMaxIndex As Integer = 0
    Dim iData() As Expedition
    Dim iExpedition As Expedition

    ''' <summary>
    ''' Set only by btnSelect_Click, so it is Nothing unless the dialog ended with OK.
    ''' </summary>
    Public ReadOnly Property Expedition As Expedition
        Get
            Return iExpedition
        End Get
    End Property

    Public Sub New(ByVal _Data() As Expedition)
        Me.InitializeComponent()
        ' Lets pending window messages be processed before the rest of setup runs.
        System.Windows.Forms.Application.DoEvents()
        ' Routes key presses to the form's KeyDown handler before the focused control gets them,
        ' so the function and arrow keys work from any field.
        Me.KeyPreview = True
        ' Must run before iData is assigned, because ClearData sets iData to Nothing and would
        ' otherwise drop the passed array.
        Me.ClearData()
        iData = _Data
        Me.Nacist()
    End Sub

    Private Sub ReadOrderInfo()
        Try
            ' Shows a one-based counter, so index 0 of a three-record array reads "1/3".
            Me.lblPocet.Text = CStr(iAktualIndex + 1) & "/" & CStr(iMaxIndex + 1)
            Me.lblPocet.Visible = True
            Me.btnDruhDokladu.SetButtonStyle(AXControls.ButtonOwn.Style.Left)
            Me.btnDruhDokladu.Text = iData(iAktualIndex).Druh.ToUpper
            Me.btnCisloDokladu.SetButtonStyle(AXControls.ButtonOwn.Style.Left)
            Me.btnCisloDokladu.Text = CStr(iData(iAktualIndex).IDDoklad)
            Me.btnDatumTisku.Text = iData(iAktualIndex).PripravaTisk
            Me.btnFirma.Text = iData(iAktualIndex).Firma
            ' Trim removes the joining space when either part is empty.
            Me.btnPSCMesto.Text = Trim(iData(iAktualIndex).PSC & " " & iData(iAktualIndex).Mesto)
            Me.btnPocetPolozek.Text = CStr(iData(iAktualIndex).PocetKusu)
            Me.btnPoznamka.Text = iData(iAktualIndex).Poznamka
            ' Disables first and then re-enables, so each button ends up enabled exactly when a
            ' move in its direction exists. A single record leaves both disabled.
            If iAktualIndex = 0 Then Me.btnLeft.Enabled = False
            If iAktualIndex = iMaxIndex Then Me.btnRight.Enabled = False
            If iAktualIndex > 0 Then Me.btnLeft.Enabled = True
            If iAktualIndex < iMaxIndex Then Me.btnRight.Enabled = True
            ' For an empty array, reading iData(0) above throws first, so Select stays disabled
            ' from ClearData and only the error is shown.
            Me.btnSelect.Enabled = True
            Me.Refresh()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub Nacist()
        Try
            iAktualIndex = 0
            ' A Nothing array makes Length throw here, and the handler below catches that.
            iMaxIndex = iData.Length - 1 'pocet celkem
            Me.ReadOrderInfo()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ClearData()
        Try
            Me.lblPocet.Visible = False
            Me.btnLeft.Enabled = False
            Me.btnRight.Enabled = False
            Me.btnSelect.Enabled = False
            iAktualIndex = 0
            iMaxIndex = 0
            iData = Nothing
            Me.btnCisloDokladu.Text = ""
            Me.btnDruhDokladu.Text = ""
            Me.btnFirma.Text = ""
            Me.btnPSCMesto.Text = ""
            Me.btnPocetPolozek.Text = ""
            Me.btnDatumTisku.Text = ""
            Me.btnDatumTisku.Text = ""
            Me.btnPoznamka.Text = ""
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String)
        Try
            Me.TopMost = False
            ' TopMost is turned off for the duration so the modal detail window can appear above
            ' this form, and it is restored afterwards.
            Dim form As New UNI.frmShowLongText(Text, "Detail textu")
            form.ShowDialog()
            ' ShowDialog does not dispose the form when it closes, so it is released here.
            form.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmSelectExpediceManually_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' F14 acts as Select and F15 as back. Up mirrors Left and Down mirrors Right, each
            ' only while the matching button is enabled.
            If e.KeyCode = Keys.F14 AndAlso Me.btnSelect.Enabled Then
                Me.btnSelect_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.F15 Then
                Me.btnZpet_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.Left AndAlso Me.btnLeft.Enabled Then
                Me.btnLeft_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.Up AndAlso Me.btnLeft.Enabled Then
                Me.btnLeft_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.Right AndAlso Me.btnRight.Enabled Then
                Me.btnRight_Click(Me, New System.EventArgs)
            End If
            If e.KeyCode = Keys.Down AndAlso Me.btnRight.Enabled Then
                Me.btnRight_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub mnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


#Region "zobrazeni detailu jednotlivych Info labelu"
    Private Sub btnDruhDokladu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDruhDokladu.Click
        Try
            ' Only non-blank text opens the detail window, so cleared fields do nothing when
            ' tapped. The handlers below follow the same rule.
            If Trim(Me.btnDruhDokladu.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnDruhDokladu.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnCisloDokladu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCisloDokladu.Click
        Try
            If Trim(Me.btnCisloDokladu.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnCisloDokladu.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnFirma_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFirma.Click
        Try
            If Trim(Me.btnFirma.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnFirma.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPSCMesto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPSCMesto.Click
        Try
            If Trim(Me.btnPSCMesto.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnPSCMesto.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPocetPolozek_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPocetPolozek.Click
        Try
            If Trim(Me.btnPocetPolozek.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnPocetPolozek.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDatumTisku_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDatumTisku.Click
        Try
            If Trim(Me.btnDatumTisku.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnDatumTisku.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnPoznamka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPoznamka.Click
        Try
            If Trim(Me.btnPoznamka.Text).Length > 0 Then
                Me.ShowTextDetail(Me.btnPoznamka.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
#End Region

    Private Sub btnLeft_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLeft.Click
        Try
            ' The checks repeat the button's enabled state so that a call from the key handler can
            ' never move the index below 0.
            If Not iData Is Nothing AndAlso Me.btnLeft.Enabled AndAlso iAktualIndex > 0 Then
                iAktualIndex -= 1
                Me.ReadOrderInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnRight_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRight.Click
        Try
            ' Stops at iMaxIndex so the index never runs past the end of the array.
            If Not iData Is Nothing AndAlso Me.btnRight.Enabled AndAlso iAktualIndex < iMaxIndex Then
                iAktualIndex += 1
                Me.ReadOrderInfo()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnSelect_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelect.Click
        ' Copies the record at the current position before closing, so the caller reads it through
        ' the Expedition property once the dialog returns OK.
        iExpedition = iData(iAktualIndex)
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
End Class
End Namespace
