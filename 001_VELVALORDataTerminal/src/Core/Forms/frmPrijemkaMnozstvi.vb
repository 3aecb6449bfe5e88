' A modal dialog for entering a received quantity, prefilled with the supplied Dodano amount and
' split across an integer editor and a decimal editor. OK recombines the two parts and accepts the
' value only if it is above zero and not above Dodano. An accepted value is stored for the Prijato
' property and the form closes with DialogResult.OK. F14 and F15 act as OK and back. The text
' buttons open their content in a detail window.
Imports VELVALOR.DataTerminal.Core.AXControls
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Public Class frmPrijemkaMnozstvi

    ''' <summary>
    ''' Upper limit for the accepted quantity. It is set once in the constructor.
    ''' </summary>
    Dim iDodano As Decimal = 0
    Dim iPrijato As Decimal = 0

    ''' <summary>
    ''' Returns the Decimal boxed as Object. It stays 0 after cancel or a rejected entry, so callers
    ''' should check DialogResult first.
    ''' </summary>
    Public ReadOnly Property Prijato() As Object
        Get
            Return iPrijato
        End Get
    End Property


    Public Sub New(ByVal JKPOV As String, ByVal Dodava As String, ByVal Dodano As Decimal)

        ' Toto volání je vyžadováno Návrhářem formuláře Windows.
        InitializeComponent()

        ' Přidejte jakýkoli další inicializační kód za volání InitializeComponent().
        Application.DoEvents()

        ' Lets the form's KeyUp handler see F14 and F15 even while a numeric editor has focus.
        Me.KeyPreview = True


        btnWarning.SetButtonStyle(ButtonOwn.Style.Center)
        btnWarning.Visible = False

        btnJKPOV.Text = JKPOV
        btnDodava.Text = Dodava

        iDodano = Dodano

        btnZbyva.Text = iDodano

        ' The Decimal goes through Double here so the parser can fill the two editors.
        Dim iParseResult As Numeric.DoubleParseResult = Numeric.DoubleParser(Convert.ToDouble(iDodano))

        nmInteger.Value = iParseResult.IntegerPart
        nmDecimal.Value = iParseResult.DecimalPart

        nmInteger.SelectAll()
        nmInteger.Focus()

    End Sub


    Private Sub frmPrijemkaMnozstvi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If (e.KeyCode = System.Windows.Forms.Keys.F14) Then
                btnOK_Click(Me, New EventArgs)
            End If
            If (e.KeyCode = System.Windows.Forms.Keys.F15) Then
                btnZpet_Click(Me, New EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' The recombined value is compared as a Decimal against iDodano.
        Dim iVal As Decimal = Numeric.GetDouble(nmInteger.Value, nmDecimal.Value)

        If iVal = 0 Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota musí být větší než 0 !!!"
            Sound.PlayWavTone(Sound.SoundType.Error)
            Exit Sub
        End If


        ' The limit is inclusive: with Dodano 5, entering 5 passes and 5.5 is rejected.
        If iVal > iDodano Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota je přílíš vysoká !!!"
            Sound.PlayWavTone(Sound.SoundType.Error)
            Exit Sub
        End If

        iPrijato = iVal

        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try

            ' TopMost is cleared so the modal detail window can appear above this form, then
            ' restored afterwards.
            Me.TopMost = False

            Dim iFrm As New UNI.frmShowLongText(Text, FormCaption)
            iFrm.ShowDialog()
            iFrm.Dispose()

            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            If Trim(btnJKPOV.Text).Length > 0 Then
                ShowTextDetail(btnJKPOV.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnDodava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodava.Click
        Try
            If Trim(btnDodava.Text).Length > 0 Then
                ShowTextDetail(btnDodava.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    Private Sub btnObjednano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZbyva.Click
        Try
            If Trim(btnZbyva.Text).Length > 0 Then
                ShowTextDetail(btnZbyva.Text)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Editing either part hides any earlier validation warning.
    ''' </summary>
    Private Sub nmDecimal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmDecimal.ValueChanged
        If btnWarning.Visible Then
            btnWarning.Visible = False
        End If
    End Sub

    Private Sub nmInteger_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmInteger.ValueChanged
        If btnWarning.Visible Then
            btnWarning.Visible = False
        End If
    End Sub

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Closing this way never assigns iPrijato.
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
End Class
End Namespace
