Namespace Core.Forms
Public Class frmInventuraPrepare

    ''' <summary>
    ''' Items to count, keyed by the code a scan gives: a product's own code, or each code of a set part.
    ''' </summary>
    Public ReadOnly Property ColInventuraItem() As Collection
        Get
            Return iColInventuraItem
        End Get
    End Property

    ''' <summary>
    ''' Codes of products that are sets; their parts are counted instead.
    ''' </summary>
    Public ReadOnly Property ColProduktySady() As Collection
        Get
            Return iColProduktySady
        End Get
    End Property

    Public ReadOnly Property Popis() As String
        Get
            Return iPopis
        End Get
    End Property

    Private iColInventuraItem As New Collection
    Private iColProduktySady As New Collection
    Private iPopis As String = ""

    Public Sub New()
        MyBase.New()
        Try
            InitializeComponent()
            Application.DoEvents()
            Me.KeyPreview = True
            btnWarning.Visible = False
            btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
            Me.txtPopis.Focus()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmInventuraPrepare_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        If e.KeyCode = Keys.F14 Then btnOK_Click(Me, New EventArgs)
        If e.KeyCode = Keys.F15 Then btnZpet_Click(Me, New EventArgs)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            btnWarning.Visible = False
            Dim Odpoved As GetInventuraResponse = Current.WebService.GetInventura(Current.AppSettings.WebServicePassword)
            If Odpoved.Status <> StatusInfo.OK Then
                [Error].Show("Nastala chyba při načtení inventury" & vbNewLine & Odpoved.ErrorText)
                Exit Sub
            End If

            iColInventuraItem.Clear()
            iColProduktySady.Clear()
            If Odpoved.InventuraItems IsNot Nothing Then
                ' A set comes once per part: its own code marks it as a set and each part is
                ' counted under both of its codes.
                For Each Radek As VELVALOR.DataTerminal.InventuraItem In Odpoved.InventuraItems
                    If Trim(Radek.CarovyKod_Sada).Length = 0 Then
                        PridatPolozku(Radek.CarovyKod_Produkt, Radek, Core.InventuraItem.TypPolozky.Produkt)
                    Else
                        If Trim(Radek.CarovyKod_Produkt).Length > 0 AndAlso Not iColProduktySady.Contains(Radek.CarovyKod_Produkt) Then
                            iColProduktySady.Add(Radek.CarovyKod_Produkt, Radek.CarovyKod_Produkt)
                        End If
                        Dim Polozka As Core.InventuraItem = PridatPolozku(Radek.CarovyKod_Sada, Radek, Core.InventuraItem.TypPolozky.Sada)
                        If Polozka IsNot Nothing AndAlso Trim(Radek.CarovyKod_Sada_Prijem).Length > 0 AndAlso Not iColInventuraItem.Contains(Radek.CarovyKod_Sada_Prijem) Then
                            iColInventuraItem.Add(Polozka, Radek.CarovyKod_Sada_Prijem)
                        End If
                    End If
                Next
            End If

            If iColInventuraItem.Count = 0 Then
                btnWarning.Visible = True
                Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                Exit Sub
            End If

            iPopis = Trim(txtPopis.Text)
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Function PridatPolozku(ByVal Kod As String, ByVal Radek As VELVALOR.DataTerminal.InventuraItem, _
                                   ByVal Typ As Core.InventuraItem.TypPolozky) As Core.InventuraItem
        If Trim(Kod).Length = 0 OrElse iColInventuraItem.Contains(Kod) Then Return Nothing
        Dim Polozka As New Core.InventuraItem With {.ID = Radek.ID, .JKPOV = Radek.JKPOV, .Dodal = Radek.Dodal, .EAN = Kod, .Typ = Typ}
        iColInventuraItem.Add(Polozka, Kod)
        Return Polozka
    End Function

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
