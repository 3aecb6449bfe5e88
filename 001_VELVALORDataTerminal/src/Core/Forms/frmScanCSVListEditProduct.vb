' Lets the user edit the quantity of one scanned product in a modal dialog, with a small holder
' class for a product row. The caller builds the form from a key, an EAN and a quantity, shows it,
' and after a DialogResult of OK reads the edited value from Mnozstvi, while Key and EAN come back
' as passed in. The quantity is split into whole and fractional parts for two numeric controls and
' joined again when confirmed.
Imports VELVALOR.DataTerminal.Core

Namespace Core.Forms
Public Class ProductRow
    Inherits Object
    Private iKey As String
    Private iEAN As String
    Private iCount As Decimal
    Public ReadOnly Property Key() As String
        Get
            Return Me.iKey
        End Get
    End Property

    Public ReadOnly Property EAN() As String
        Get
            Return Me.iEAN
        End Get
    End Property

    ''' <summary>
    ''' Count is the only writable member, so a row's quantity can be replaced after editing while
    ''' its key and EAN stay fixed.
    ''' </summary>
    Public Property Count() As Decimal
        Get
            Return Me.iCount
        End Get
        Set(ByVal Value As Decimal)
            Me.iCount = Value
        End Set
    End Property

    Sub New(ByVal _Key As String, ByVal _EAN As String, ByVal _Count As Decimal)
        Me.iKey = _Key
        Me.iEAN = _EAN
        Me.iCount = _Count
    End Sub
End Class
Public Class frmScanCSVListEditProduct

    Private iKey As String = ""
    Private iEAN As String = ""
    Private iMnozstvi As Decimal = 0

    Public ReadOnly Property Key() As String
        Get
            Key = Me.iKey
        End Get
    End Property
    Public ReadOnly Property EAN() As String
        Get
            EAN = Me.iEAN
        End Get
    End Property
    Public ReadOnly Property Mnozstvi() As Decimal
        Get
            Mnozstvi = Me.iMnozstvi
        End Get
    End Property
    Sub New(ByVal _Key As String, ByVal _EAN As String, ByVal _Mnozstvi As Decimal)
        MyBase.New()
        Me.InitializeComponent()
        Application.DoEvents()

        ' With KeyPreview on, the form's KeyUp handler also sees keys pressed while a numeric
        ' control has focus, so the F14 and F15 shortcuts work anywhere in the dialog.
        Me.KeyPreview = True

        Me.iKey = _Key
        Me.iEAN = _EAN
        Me.iMnozstvi = _Mnozstvi

        Me.txtEAN.Text = Me.iEAN

        Dim CiselnaHodnota As Numeric.DoubleParseResult = Numeric.DoubleParser(CDbl(_Mnozstvi))
        Me.nmInteger.Value = CiselnaHodnota.IntegerPart
        Me.nmDecimal.Value = CiselnaHodnota.DecimalPart
        ' The whole-number part is focused and selected, so typing replaces it at once.
        Me.nmInteger.SelectAll()
        Me.nmInteger.Focus()
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is cleared so the text viewer is not hidden behind this form, and it is set
            ' again once the viewer closes.
            Me.TopMost = False
            Dim Form As New Forms.UNI.frmShowLongText(Text, FormCaption)
            Form.ShowDialog()
            Form.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub txtEAN_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtEAN.Click
        Try
            If Trim(Me.txtEAN.Text).Length > 0 Then
                Me.ShowTextDetail(Me.txtEAN.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Mnozstvi changes only here, so after Cancel it still holds the value given to the
        ' constructor.
        Me.iMnozstvi = Numeric.GetDouble(CStr(Me.nmInteger.Value), CStr(Me.nmDecimal.Value))
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnZpet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub frmScanCSVListEditProduct_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' F14 and F15 run the same handlers as the OK and Back buttons.
        If e.KeyCode = Keys.F14 Then
            Me.btnOK_Click(Me, New System.EventArgs())
        End If
        If e.KeyCode = Keys.F15 Then
            Me.btnZpet_Click(Me, New System.EventArgs())
        End If
    End Sub
End Class
End Namespace
