' A modal dialog for entering or scanning a new regal value for the goods given by JKPOV and
' Dodava, replacing PuvodniRegal. The constructor stores these inputs and subscribes to the shared
' barcode scanner in Current, whose scans fill txtRegal. The Closing handler removes that
' subscription. Confirming with OK or F14 sends the trimmed text and the trimmed original regal to
' UpdateSkladRegal. Only an OK status stores the value in Regal and closes the dialog with
' DialogResult.OK, while F15 or Zpet closes it with Cancel.
Imports VELVALOR.DataTerminal.Core
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.Forms.UNI

Namespace Core.Forms
Public Class frmIdentifikaceZboziAddRegal

    ''' <summary>
    ''' Stays "" unless the web service accepted the update, so callers should read Regal only after
    ''' DialogResult.OK.
    ''' </summary>
    Private iRegal As String = ""
    Private iJKPOV As String = ""
    Private iPuvodniRegal As String = ""
    ''' <summary>
    ''' -1 until the constructor runs, then passed unchanged to UpdateSkladRegal.
    ''' </summary>
    Private iDodava As Integer = -1

    ''' <summary>
    ''' Declared without a type, so callers receive the String as Object.
    ''' </summary>
    Public ReadOnly Property Regal()
        Get
            Return iRegal
        End Get
    End Property

    Public Sub New(ByVal JKPOV As String, ByVal Dodava As Integer, ByVal PuvodniRegal As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Application.DoEvents()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner

        ' Kept for btnOK_Click; PuvodniRegal is trimmed only when it is sent to the service.
        Me.iJKPOV = JKPOV
        iDodava = Dodava
        iPuvodniRegal = PuvodniRegal

        ' Lets the form's KeyDown and KeyUp handlers see keys and softkeys even while txtRegal has
        ' focus.
        Me.KeyPreview = True
        btnWarning.Visible = False

        btnJKPOV.Text = JKPOV

        Me.txtRegal.SelectAll()
        Me.txtRegal.Focus()

    End Sub

    Private Sub frmIdentifikaceZboziAddRegal_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Without this, the handler would stay attached to the shared scanner after the form
        ' closes.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
    End Sub

    Private Sub Barcode_BarCodeScanner(ByVal Code As Core.Hardware.Scanner.BarCodeData)
        Try
            ' Each scan replaces the whole text with the raw code rather than appending to it.
            txtRegal.Text = Code.Original

            '*** Scanner activate
            Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmIdentifikaceZboziAddRegal_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Any key press hides the empty-input warning raised by btnOK_Click.
        If btnWarning.Visible = True Then
            btnWarning.Visible = False
        End If
    End Sub


    Private Sub frmIdentifikaceZboziAddRegal_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then
                '*** Volaj metodu ktera se vola na lefm softkey
                btnOK_Click(Me, New System.EventArgs)
            End If

            If e.KeyCode = Keys.F15 Then
                '*** Volaj metodu ktera se vola na pravem softkey
                btnZpet_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Whitespace-only input counts as empty: the warning is shown, the error tone plays and no
        ' web call is made.
        If Trim(txtRegal.Text).Length = 0 Then
            btnWarning.Visible = True
            Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
            Exit Sub
        End If

        Try
            Dim iUpdateSkladRegalResponse As UpdateSkladRegalResponse = Current.WebService.UpdateSkladRegal(Current.AppSettings.WebServicePassword, _
                                                                                                             Current.AppSettings.UserID, _
                                                                                                             Current.AppSettings.UserName, _
                                                                                                             Current.AppSettings.TerminalName, _
                                                                                                             iJKPOV, _
                                                                                                             iDodava, _
                                                                                                             Current.AppSettings.Sklad, _
                                                                                                             Trim(txtRegal.Text), _
                                                                                                             Trim(iPuvodniRegal))


            ' On failure the dialog stays open with the entered text so the user can retry, and
            ' Regal keeps its earlier value.
            If iUpdateSkladRegalResponse.Status <> StatusInfo.OK Then
                Hardware.Sound.PlayWavTone(Hardware.Sound.SoundType.Error)
                [Error].Show("Nastala chyba při updatu regálu" & vbCrLf & iUpdateSkladRegalResponse.ErrorText)
                Exit Sub
            Else
                iRegal = Trim(txtRegal.Text)
            End If

            ' Reached only after a successful update, so an OK result always comes with Regal set.
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub


    Private Sub ShowTextDetail(ByVal Text As String, Optional ByVal FormCaption As String = "Detail textu")
        Try
            '*** Zobrazuje detail textu

            '*** Hardcoduju TopMost false
            Me.TopMost = False

            ' Lowering TopMost first lets this modal window appear above the form. TopMost is then
            ' set to True afterwards regardless of its earlier value.
            Dim iFrm As New UNI.frmShowLongText(Text, FormCaption)

            iFrm.ShowDialog()
            iFrm.Dispose()

            '*** Vrať TopMost
            Me.TopMost = True

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Blank button text opens no detail window.
    ''' </summary>
    Private Sub btnJKPOV_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnJKPOV.Click
        Try
            '*** Cti text...
            If Trim(btnJKPOV.Text).Length > 0 Then
                '*** Zobraz detail
                ShowTextDetail(btnJKPOV.Text, "Detail textu")
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnZpet_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        ' Regal stays unchanged on this path, so a cancelled dialog returns its initial "".
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnWarning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

End Class
End Namespace
