' Modal dialog for entering a received quantity against an expected amount, using separate integer
' and decimal inputs. The caller reads Dodano and TypPolozky after the dialog closes with
' DialogResult.OK. Keyboard keys F14 and F15 confirm and cancel through the same handlers as the
' buttons, and F2 switches the entry between delivered and damaged. btnOK_Click rejects the value
' when it is zero or above the expected amount, and editing either input hides the warning. The
' label buttons open their full text in a separate detail window.
Namespace Core.Forms
Public Class frmPredPrijemkaMnozstvi
    ''' <summary>
    ''' Upper limit for the entered quantity, set once in the constructor.
    ''' </summary>
    Dim iOcekavano As Decimal = 0
    ''' <summary>
    ''' Stays 0 unless btnOK_Click passes both checks, so a cancelled dialog reports 0.
    ''' </summary>
    Dim iDodano As Decimal = 0
    Dim iTypPolozky As PredPrijemkaTypZapisu = PredPrijemkaTypZapisu.Dodano

    Public ReadOnly Property Dodano
        Get
            Return iDodano
        End Get
    End Property
    Public ReadOnly Property TypPolozky
        Get
            Return iTypPolozky
        End Get
    End Property

#Region "Init"
    ''' <summary>
    ''' Only the two listed values change anything, and each sets the field and the label together
    ''' so they stay in step.
    ''' </summary>
    Private Sub SetTypPolozky(ByVal TypPolozky As PredPrijemkaTypZapisu)
        Select Case TypPolozky
            Case PredPrijemkaTypZapisu.Dodano
                iTypPolozky = PredPrijemkaTypZapisu.Dodano
                lblTypPolozky.Text = "Dodáno"
            Case PredPrijemkaTypZapisu.Poskozeno
                iTypPolozky = PredPrijemkaTypZapisu.Poskozeno
                lblTypPolozky.Text = "Poškozeno"
        End Select
    End Sub
    ''' <summary>
    ''' The inputs start at the expected amount, so confirming without edits accepts exactly that
    ''' amount when it is above 0.
    ''' </summary>
    Public Sub New(ByVal JKPOV As String, ByVal Dodava As String, _
                   ByVal Ocekavano As Decimal)
        InitializeComponent()
        Application.DoEvents()
        ' Lets the form's KeyUp handler see the function keys even while a numeric input has
        ' focus.
        Me.KeyPreview = True
        btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
        btnWarning.Visible = False
        btnJKPOV.Text = JKPOV
        btnDodava.Text = Dodava
        iOcekavano = Ocekavano
        btnZbyva.Text = iOcekavano
        SetTypPolozky(PredPrijemkaTypZapisu.Dodano)
        Dim Result As Numeric.DoubleParseResult = Numeric.DoubleParser(iOcekavano)
        Me.nmInteger.Value = Result.IntegerPart
        Me.nmDecimal.Value = Result.DecimalPart
        ' Selecting the integer part means the first typed digits replace it instead of being
        ' appended.
        Me.nmInteger.SelectAll()
        Me.nmInteger.Focus()
    End Sub
    Private Sub frmPredPrijemkaMnozstvi_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then
                Call btnOK_Click(Me, New EventArgs())
            End If

            If e.KeyCode = Keys.F15 Then
                Call btnZpet_Click(Me, New EventArgs())
            End If

            ' F2 flips the type, so pressing it twice returns to Dodano.
            If e.KeyCode = Keys.F2 Then
                Select Case iTypPolozky
                    Case PredPrijemkaTypZapisu.Dodano : SetTypPolozky(PredPrijemkaTypZapisu.Poskozeno)
                    Case PredPrijemkaTypZapisu.Poskozeno : SetTypPolozky(PredPrijemkaTypZapisu.Dodano)
                End Select
            End If

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The two inputs are recombined into one value. For example, with 5 expected, 0 is
        ' rejected, 6 is rejected as too high, and 5 or any positive value below it is accepted.
        Dim Prevedeno As Decimal = Numeric.GetDouble(nmInteger.Value, nmDecimal.Value)
        If Prevedeno = 0 Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota musí být větší než 0 !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            Exit Sub
        End If
        If Prevedeno > iOcekavano Then
            btnWarning.Visible = True
            btnWarning.Text = "!!! Hodnota je přílíš vysoká !!!"
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            Exit Sub
        End If

        ' iDodano is stored only here, after both checks have passed.
        iDodano = Prevedeno
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            ' TopMost is turned off so the modal detail window can appear above this form, and it
            ' is turned back on after that window closes.
            Me.TopMost = False
            Dim DetailForm As New UNI.frmShowLongText(Text, FormCaption)
            DetailForm.ShowDialog()
            DetailForm.Dispose()
            Me.TopMost = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnJKPOV_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            If Trim(btnJKPOV.Text).Length > 0 Then
                Me.ShowTextDetail(btnJKPOV.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub btnDodava_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDodava.Click
        Try
            If Trim(btnDodava.Text).Length > 0 Then
                Me.ShowTextDetail(btnDodava.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Despite its name, this handler serves btnZbyva and shows the expected amount.
    ''' </summary>
    Private Sub btnObjednano_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZbyva.Click
        Try
            If Trim(btnZbyva.Text).Length > 0 Then
                Me.ShowTextDetail(btnZbyva.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Private Sub nmDecimal_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmDecimal.ValueChanged
        ' Any edit clears a shown warning, so the next OK press validates again from a clean
        ' state.
        If btnWarning.Visible = True Then
            btnWarning.Visible = False
        End If
    End Sub
    Private Sub nmInteger_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles nmInteger.ValueChanged
        If btnWarning.Visible = True Then
            btnWarning.Visible = False
        End If
    End Sub
    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Cancelling leaves iDodano at 0, while TypPolozky keeps whatever F2 last set.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
#End Region
End Class
End Namespace
