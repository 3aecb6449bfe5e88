' A dialog for entering a quantity to dispatch against an ordered amount, split across an integer
' field and a decimal field. The constructor fills the read-only text buttons and preloads both
' fields from the ordered amount. OK joins the two fields into one value and rejects zero or
' anything above the ordered amount by showing a warning and playing an error tone. Otherwise it
' stores the value and closes with DialogResult.OK, so the caller reads Expedovano after
' ShowDialog returns. F14 and F15 act as the OK and back buttons.
Namespace Core.Forms
Public Class frmExpediceMnozstvi
    Private iObjednano As Decimal = 0
    Private iExpedovano As Decimal = 0

    ''' <summary>
    ''' Holds 0 until OK accepts a value, so callers should check DialogResult before trusting it.
    ''' </summary>
    Public ReadOnly Property Expedovano()
        Get
            Return iExpedovano
        End Get
    End Property

    Public Sub New(ByVal JKPOV As String, ByVal Dodava As String, ByVal Objednano As Decimal)


        ' Toto volání je vyžadováno v Návrháři.
        InitializeComponent()

        ' Přidejte jakékoli inicializace pod volání InitializeComponent().
        System.Windows.Forms.Application.DoEvents()

        ' Lets the form's KeyUp handler see the F14 and F15 keys even while a numeric field has
        ' focus.
        Me.KeyPreview = True

        Me.btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
        Me.btnWarning.Visible = False

        btnJKPOV.Text = JKPOV
        btnDodava.Text = Dodava

        iObjednano = Objednano
        btnZbyva.Text = iObjednano

        ' Splits the ordered amount between the two fields, so the dialog opens with the full
        ' ordered quantity as its default.
        Dim d As Numeric.DoubleParseResult = Numeric.DoubleParser(CDbl(iObjednano))
        Me.nmInteger.Value = d.IntegerPart
        Me.nmDecimal.Value = d.DecimalPart
        Me.nmInteger.SelectAll()
        Me.nmInteger.Focus()
     
    End Sub

    Private Sub frmExpediceMnozstvi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then btnOK_Click(Me, New EventArgs)
            If e.KeyCode = Keys.F15 Then btnZpet_Click(Me, New EventArgs)
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim d As Decimal = 0
        d = Numeric.GetDouble(nmInteger.Value, nmDecimal.Value)

        ' Zero is checked first, so an empty entry gets the "must be greater than 0" message
        ' rather than the too-high one.
        If d = 0 Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota musí být větší než 0 !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            Exit Sub
        End If

        ' The ordered amount itself is allowed: with 10 ordered, entering 10 closes the dialog,
        ' while 10.5 shows the warning and keeps it open.
        If d > iObjednano Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota je přílíš vysoká !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            Exit Sub
        Else
            iExpedovano = d
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is dropped while the detail dialog is shown so it can appear above this
            ' form, then restored.
            Me.TopMost = False
            Dim fDetail As New UNI.frmShowLongText(Text, FormCaption)
            fDetail.ShowDialog()
            fDetail.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


    Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            If Trim(btnJKPOV.Text).Length > 0 Then
                ShowTextDetail(btnJKPOV.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDodava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodava.Click
        Try
            If Trim(btnDodava.Text).Length > 0 Then
                ShowTextDetail(btnDodava.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnObjednano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZbyva.Click
        Try
            If Trim(btnZbyva.Text).Length > 0 Then
                ShowTextDetail(btnZbyva.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Any edit hides a previous warning so it no longer shows once the entry has changed.
    ''' </summary>
    Private Sub nmDecimal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmDecimal.ValueChanged
        If btnWarning.Visible Then
            btnWarning.Visible = False
        End If
    End Sub
    Private Sub nmInteger_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nmInteger.ValueChanged
        If btnWarning.Visible Then
            btnWarning.Visible = False
        End If
    End Sub

  
    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Cancel leaves the stored quantity unchanged.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
