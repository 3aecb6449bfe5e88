' Lets the operator pick a shipment document on a handheld terminal, either by scanning its
' barcode or by choosing from a list returned by the web service. Both paths resolve a document ID
' and pass it to RunExpedice, which opens the shipment screen. The scanner is shared
' application-wide, so this form detaches its scan handler before opening a child dialog that
' scans, reattaches it afterwards, and reactivates the scanner when it is done. KeyPreview lets
' the F14 and F15 hardware keys drive the list and back buttons.
Imports System.ComponentModel
Imports VELVALOR.DataTerminal.Core
Imports VELVALOR.DataTerminal.Core.Hardware
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner
Imports VELVALOR.DataTerminal.Core.Strings
Imports VELVALOR.DataTerminal.Services.BarcosService

Namespace Core.Forms
Public Class frmSelectExpedice

    Sub New()

        Try
            ' Initialisation
            InitializeComponent()
            ' Lets pending window messages run so the freshly built controls can paint before the
            ' rest of the setup.
            Application.DoEvents()

            ' Settings
            Me.KeyPreview = True

            ' Init buttons
            Me.btnWarning.SetButtonStyle(AXControls.ButtonOwn.Style.Center)
            Me.btnWarning.Visible = False

            ' Set user name
            Me.btnUzivatel.Text = Core.Current.AppSettings.UserName

            ' Register for barcode events
            AddHandler Core.Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            ' The handler attached here stays attached until the Closing handler detaches it.
            Core.Current.BarCodeScanner.ScannerActivate = True
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try

    End Sub

#Region "Events"

    ''' <summary>
    ''' Converts the scanned text to a numeric ID using the configured expedition position, then
    ''' asks the server for it. Only an OK status opens the shipment; any other status shows the
    ''' warning and plays the error tone.
    ''' </summary>
    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)

        Try
            Me.btnWarning.Visible = False
            Me.Refresh()

            ' Get identifier from code
            Dim Identifier As Long = Strings.GetIDFromBarCodeStringLong(Code.Original, Core.Current.AppSettings.PoziceExpedice)

            ' Get the info from the server
            Dim Result As GetExpeditionResponse = Core.Current.WebService.GetExpedition(Core.Current.AppSettings.WebServicePassword, Identifier)
            Select Case Result.Status
                Case StatusInfo.OK
                    RunExpedice(Result.Expedition.IDDoklad)
                Case Else
                    Me.btnWarning.Text = "!!! Neplatný kód expedice !!!"
                    Me.btnWarning.Visible = True
                    Hardware.Sound.PlayWavTone(Sound.SoundType.Error)
                    ' Leaving here still runs the Finally block, so the scanner is reactivated
                    ' after an invalid code too.
                    Exit Sub
            End Select

        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        Finally
            ' Runs whether the lookup succeeded, was rejected or threw, so the form is ready for
            ' the next scan.
            Core.Current.BarCodeScanner.ScannerActivate = True
        End Try

    End Sub

    ''' <summary>
    ''' Closes with an OK result, unlike the back paths, which return Cancel.
    ''' </summary>
    Private Sub CloseForm()

        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Detaching here stops the shared scanner from calling into a form that is closing.
    ''' </summary>
    Private Sub frmSelectExpedice_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles MyBase.Closing

        Try
            ' Remove listener
            RemoveHandler Core.Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' Receives the keys because KeyPreview is on. F15 acts as Back and F14 opens the manual list.
    ''' </summary>
    Private Sub frmSelectExpedice_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            Select Case e.KeyCode

                ' ===== Up
                Case Keys.F15
                    btnZpet_Click(Me, New EventArgs)

                ' ===== Down
                Case Keys.F14
                    btnSelectExpediceMan_Click(Me, New EventArgs)

            End Select
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Closes with Cancel, the same result as the back button.
    ''' </summary>
    Private Sub mnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try

    End Sub

    Private Sub btnSelectExpediceMan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectExpediceMan.Click

        Application.DoEvents()

        Me.btnWarning.Visible = False
        Me.Refresh()

        ' Turn off the barcode scanning
        Me.KeyPreview = False
        ' Key handling and scanning are both switched off while the list loads and its dialog is
        ' open. The Finally block turns both back on.
        Current.BarCodeScanner.ScannerActivate = False

        Me.btnWarning.Visible = False

        ' Get the list
        Dim ExpeditionID As Long = -1
        Try
            Dim Result As GetExpeditionsListResponse = Current.WebService.GetExpeditonsList(Current.AppSettings.WebServicePassword)
            Select Case Result.Status
                Case StatusInfo.OK
                    Hardware.Sound.PlaySystemTone(Sound.SystemSoundType.Success)
                    ' TopMost is dropped so the child dialog can appear in front, and restored
                    ' once it has closed.
                    Me.TopMost = False
                    Dim FrmManual As New Core.Forms.frmSelectExpediceManually(Result.Expeditions)
                    If FrmManual.ShowDialog = Windows.Forms.DialogResult.OK Then
                        ExpeditionID = FrmManual.Expedition.IDDoklad
                    End If
                    FrmManual.Dispose()
                    Me.TopMost = True
                Case Else
                    Me.btnWarning.Text = "!!! Žádná připravená expedice  !!!"
                    Me.btnWarning.Visible = True
                    Hardware.Sound.PlayWavTone(Sound.SoundType.Error)
            End Select

            ' Run expedice
            If ExpeditionID > -1 Then
                ' Called inside the Try, so errors from the shipment screen are reported through
                ' Core.Error.Show.
                RunExpedice(ExpeditionID)
            End If
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        Finally
            ' Turn on
            Current.BarCodeScanner.ScannerActivate = True

            Application.DoEvents()
            Me.KeyPreview = True
        End Try

    End Sub

    ''' <summary>
    ''' The listener is removed while the shipment screen is open so that scans made there do not
    ''' also reach this form. It is added back after that dialog returns, or when it fails to open.
    ''' </summary>
    Private Sub RunExpedice(ByVal OrderID As Long)

        ' Next screen
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Hardware.Sound.PlayWavTone(Sound.SoundType.OK)
        Me.TopMost = False
        Try
            ' The Finally block restores TopMost and the handler even if building or showing the
            ' dialog throws.
            Dim FrmExpedition As New frmExpedice(OrderID)
            FrmExpedition.ShowDialog()
            FrmExpedition.Dispose()
        Finally
            Me.TopMost = True

            ' Add the barcode listener back
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        End Try

        ' Enabled scanner
        Current.BarCodeScanner.ScannerActivate = True

    End Sub

    Private Sub btnUzivatel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUzivatel.Click

        Me.btnWarning.Visible = False

        ' Scan user id - remove the codes
        RemoveHandler Core.Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Me.TopMost = False
        Dim FrmScan As New frmScanUserID
        Dim UserResult As DialogResult = FrmScan.ShowDialog
        FrmScan.Dispose()
        If UserResult = Windows.Forms.DialogResult.OK Then

            ' Update user name
            Me.btnUzivatel.Text = Current.AppSettings.UserName
        End If

        ' Add the positions back
        Me.TopMost = True
        AddHandler Core.Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner

        ' Enabled scanner
        Current.BarCodeScanner.ScannerActivate = True

    End Sub

#End Region

    ''' <summary>
    ''' Leaves with Cancel, the same as F15.
    ''' </summary>
    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click

        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try

    End Sub

End Class
End Namespace
