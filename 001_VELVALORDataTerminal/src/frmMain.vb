' Runs the terminal's main menu of eight buttons, one highlighted at a time, which the user moves
' through with the Up and Down keys and activates with F14 or a tap. AktualIndex holds the shared
' selection state. SetButtons repaints and focuses from it, and each menu click handler first sets
' it to its own enum value so keyboard and touch stay in step. Most handlers check for a logged-in
' user through VerifyUser, drop TopMost, show a modal form from Core.Forms, dispose it and restore
' TopMost. Startup builds the shared web service client from the stored settings, and the settings
' handler rebuilds it after changes.
Imports VELVALOR.DataTerminal.Core

Public Class frmMain
    ''' <summary>
    ''' Must equal the highest Buttons value and the last Case in SetButtons, because the
    ''' wrap-around logic uses it as the upper bound.
    ''' </summary>
    Dim ButtonIndexMax As Integer = 8 'Maximální číslo tlačítka v menu
    ''' <summary>
    ''' Selected menu position, kept within 1 to ButtonIndexMax; it starts on the first button,
    ''' which the constructor paints through SetButtons(0).
    ''' </summary>
    Dim AktualIndex As Integer = 1 'Aktuální index tlačítka v menu
    ''' <summary>
    ''' These values are the menu positions used by SetButtons and by the F14 dispatch in
    ''' frmMain_KeyUp. Adding a button means updating the enum, ButtonIndexMax and both Select Case
    ''' blocks.
    ''' </summary>
    Enum Buttons
        ExpediceObjednavek = 1
        IdentifikaceZbozi = 2
        SeznamCSV = 3
        InventuraSkladu = 4
        Prijemka = 5
        PredPrijemka = 6
        Nastaveni = 7
        Konec = 8
    End Enum
    ''' <summary>
    ''' Moves the selection by IndexIncrement with wrap-around, then paints the selected button
    ''' green and the rest DarkViolet and gives it focus. Passing 0 only repaints the current
    ''' position. Wrapping jumps straight to the other end rather than carrying the remainder, which
    ''' fits the -1, 0 and 1 the callers pass.
    ''' </summary>
    Public Sub SetButtons(ByVal IndexIncrement As Integer)
        Try
            'Patří k tlačítkovému menu podle tlačítek se vracím nahoru / dolu v menu
            '------------------------------------------------------------------------
            If IndexIncrement < 0 Then
                ' Example: at position 1 with -1 the sum is 0, so the selection wraps to 8.
                If AktualIndex + IndexIncrement <= 0 Then
                    AktualIndex = ButtonIndexMax
                Else
                    AktualIndex = AktualIndex + IndexIncrement
                End If
            Else
                ' Example: at position 8 with +1 the sum is 9, so the selection wraps to 1. With
                ' an increment of 0 this test is false for any index already in range.
                If AktualIndex + IndexIncrement > ButtonIndexMax Then
                    AktualIndex = 1
                Else
                    AktualIndex = AktualIndex + IndexIncrement
                End If
            End If

            ' Every case sets all eight colours, so the previous highlight is cleared without
            ' tracking which button it was.
            Select Case AktualIndex
                Case 1
                    btnExpediceZbozi.BackColor = Color.Green
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnExpediceZbozi.Focus()
                Case 2
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.Green
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.Focus()
                Case 3
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.Green
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.Focus()
                Case 4
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.Green
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnInventuraSkladu.Focus()
                Case 5
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.Green
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnPrijemka.Focus()
                Case 6
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.Green
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.DarkViolet
                    btnPredprijemka.Focus()
                Case 7
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.Green
                    btnKonec.BackColor = Color.DarkViolet
                    btnNastaveni.Focus()
                Case 8
                    btnExpediceZbozi.BackColor = Color.DarkViolet
                    btnIdentifikaceZbozi.BackColor = Color.DarkViolet
                    btnNacteniCSVSeznamu.BackColor = Color.DarkViolet
                    btnInventuraSkladu.BackColor = Color.DarkViolet
                    btnPrijemka.BackColor = Color.DarkViolet
                    btnPredprijemka.BackColor = Color.DarkViolet
                    btnNastaveni.BackColor = Color.DarkViolet
                    btnKonec.BackColor = Color.Green
                    btnKonec.Focus()
                ' Reached only if AktualIndex leaves 1..8; in that case nothing is repainted or
                ' focused.
                Case Else

            End Select
        Catch ex As Exception
            ' Errors are passed to [Error].Show rather than rethrown, so a key press never lets an
            ' exception escape the menu.
            [Error].Show(ex.ToString)
        End Try
    End Sub
    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Application.DoEvents()
        ' Lets the form receive KeyUp for the arrow and F14 keys before the focused button does,
        ' which frmMain_KeyUp relies on.
        Me.KeyPreview = True
        'Inicializace programu
        InitApplication()
        ' Paints the initial highlight on position 1 after initialisation, since AktualIndex
        ' starts at 1.
        SetButtons(0)


    End Sub
    Private Sub InitApplication()
        Try
            ' Shows the running assembly's version number next to the program title.
            lblProgram.Text = "VELVALOR Data Terminál (Symbol MC3200) " & System.Reflection.Assembly.GetExecutingAssembly.GetName.Version.ToString
            'Inicializace HostService
            InitWebService()

        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Creates Current.WebService, which the other forms share. With a host name set, it builds a
    ''' SOAP 1.1, UTF-8 text binding over HTTP and an endpoint from the host, the port and a fixed
    ''' service path. With a blank host it uses the client's parameterless constructor. It is called
    ''' at startup and again after settings are saved.
    ''' </summary>
    Private Sub InitWebService()
        If Not Trim(Core.Current.AppSettings.WebServiceHostName) = "" Then
            'Custom Binding
            Dim binding As New System.ServiceModel.Channels.CustomBinding
            With binding.Elements
                .Add(New System.ServiceModel.Channels.TextMessageEncodingBindingElement(System.ServiceModel.Channels.MessageVersion.Soap11, System.Text.Encoding.UTF8))
                Dim HttpTransportBindingElement As New System.ServiceModel.Channels.HttpTransportBindingElement
                With HttpTransportBindingElement
                    ' Raises the WCF size quotas to the Int32 maximum so that large replies are
                    ' not rejected by the default limits.
                    .MaxBufferPoolSize = Int32.MaxValue
                    .MaxBufferSize = Int32.MaxValue
                    .MaxReceivedMessageSize = Int32.MaxValue
                End With

                .Add(HttpTransportBindingElement)
            End With
            'Service Address
            Dim endpoint As New System.ServiceModel.EndpointAddress("http://" & Trim(Core.Current.AppSettings.WebServiceHostName) & ":" & Val(Core.Current.AppSettings.WebServiceTCPPort) & "/APSIWCFService/")
            Current.WebService = New APSIWCFServiceClient(binding, endpoint)
        Else
            'Service Address
            Current.WebService = New APSIWCFServiceClient()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when a user ID is already stored. Otherwise it shows the scan dialog and checks
    ''' again, so the result is False only if the dialog left UserID at -1.
    ''' </summary>
    Private Function VerifyUser() As Boolean
        If Current.AppSettings.UserID = -1 Then
            Dim frmScanUserId As New Core.Forms.frmScanUserID
            ' TopMost is dropped while a child dialog is shown so the dialog can appear above this
            ' form, and it is restored afterwards.
            Me.TopMost = False
            frmScanUserId.ShowDialog()
            frmScanUserId.Dispose()
            Me.TopMost = True
            If Current.AppSettings.UserID = -1 Then
                Return False
            Else
                Return True
            End If
        Else
            Return True
        End If
    End Function
    Private Sub mnKonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        AppEnd()
    End Sub
    ''' <summary>
    ''' Asks for confirmation. On Yes it optionally clears and saves the logged-in user, releases
    ''' the audio and scanner objects and exits the application. Any other answer, or an error, puts
    ''' TopMost back.
    ''' </summary>
    Private Sub AppEnd()
        Try
            'Konec programu
            Dim DialogValue As Windows.Forms.DialogResult = Nothing
            Dim frmKonec As New Core.Forms.frmKonec
            Me.TopMost = False
            DialogValue = frmKonec.ShowDialog
            frmKonec.Dispose()
            If DialogValue = Windows.Forms.DialogResult.Yes Then
                'Uzavření aplikace
                If Current.AppSettings.LogOutUserAfterAppEnd Then
                    Current.AppSettings.UserID = -1
                    Current.AppSettings.UserName = ""
                    Core.Settings.UI.SaveAppSettings()
                End If
                Current.SymbolAudio.Dispose()
                ' Symbology is released before the scanner object itself is disposed.
                Current.BarCodeScanner.DisposeSymbology()
                Current.BarCodeScanner.Dispose()
                Application.Exit()
            Else
                Me.TopMost = True
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
            Me.TopMost = True
        End Try

    End Sub
    ''' <summary>
    ''' Up and Down move the selection by one. F14 beeps and calls the click handler for the current
    ''' position directly, with a fresh EventArgs.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            If e.KeyCode = Windows.Forms.Keys.Up Then
                SetButtons(-1)
            End If
            If e.KeyCode = Windows.Forms.Keys.Down Then
                SetButtons(1)
            End If
            If e.KeyCode = Windows.Forms.Keys.F14 Then
                Beep()
                Select Case AktualIndex

                    Case 1
                        btnExpediceZbozi_Click(Me, New System.EventArgs)
                    Case 2
                        btnIdentifikaceZbozi_Click(Me, New System.EventArgs)
                    Case 3
                        btnNacteniCSVSeznamu_Click(Me, New System.EventArgs)
                    Case 4
                        btnInventuraSkladu_Click(Me, New System.EventArgs)
                    Case 5
                        btnPrijemka_Click(Me, New System.EventArgs)
                    Case 6
                        btnPredprijemka_Click(Me, New System.EventArgs)
                    Case 7
                        btnNastaveni_Click(Me, New System.EventArgs)
                    Case 8
                        btnKonec_Click(Me, New System.EventArgs)
                End Select
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Setting AktualIndex and repainting first keeps the highlight on the tapped button, and the
    ''' other menu handlers except btnKonec_Click do the same. The Finally block restores TopMost
    ''' even if the dialog throws.
    ''' </summary>
    Private Sub btnExpediceZbozi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpediceZbozi.Click
        Try
            AktualIndex = Buttons.ExpediceObjednavek
            SetButtons(0)
            If VerifyUser() Then
                Me.TopMost = False
                Dim DialogValue As Windows.Forms.DialogResult = Nothing
                Dim frmSelectExpedice As New Core.Forms.frmSelectExpedice
                DialogValue = frmSelectExpedice.ShowDialog
                frmSelectExpedice.Dispose()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub
    Private Sub btnIdentifikaceZbozi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnIdentifikaceZbozi.Click
        Try
            AktualIndex = Buttons.IdentifikaceZbozi
            SetButtons(0)
            If VerifyUser() Then
                Dim frmIdentifikaceZbozi As New Core.Forms.frmIdentifikaceZbozi
                Me.TopMost = False
                frmIdentifikaceZbozi.ShowDialog()
                frmIdentifikaceZbozi.Dispose()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub

    ''' <summary>
    ''' Needs no logged-in user. It asks for a customer ID and opens the CSV list form with that ID
    ''' only when the ID dialog returns OK.
    ''' </summary>
    Private Sub btnNacteniCSVSeznamu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNacteniCSVSeznamu.Click
        Try
            AktualIndex = Buttons.SeznamCSV
            SetButtons(0)
            Dim CustomerID As String
            Dim DialogResult As Windows.Forms.DialogResult
            Dim frmScanCustomerID As New Core.Forms.frmScanCustomerID
            Me.TopMost = False
            DialogResult = frmScanCustomerID.ShowDialog()
            ' CustomerID is read before Dispose, while the dialog object is still intact.
            CustomerID = frmScanCustomerID.CustomerID
            frmScanCustomerID.Dispose()
            If DialogResult = Windows.Forms.DialogResult.OK Then
                Dim frmNacteniCSVSeznamu As New Core.Forms.frmScanCSVList(CustomerID)
                frmNacteniCSVSeznamu.ShowDialog()
                frmNacteniCSVSeznamu.Dispose()
            End If

        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub
    Private Sub btnInventuraSkladu_Click( _
                       ByVal sender As System.Object, _
                       ByVal e As System.EventArgs) _
                   Handles btnInventuraSkladu.Click
        Try

            AktualIndex = Buttons.InventuraSkladu
            SetButtons(0)
            If VerifyUser() Then
                Dim frmInventuraPrepare As Core.Forms.frmInventuraPrepare
                Me.TopMost = False
                frmInventuraPrepare = New Core.Forms.frmInventuraPrepare
                ' The prepare form is disposed only after frmInventura closes, because its
                ' ColInventuraItem, ColProduktySady and Popis values are passed to the inventory
                ' form's constructor.
                If frmInventuraPrepare.ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim frmInventura As New Core.Forms.frmInventura(frmInventuraPrepare.ColInventuraItem, frmInventuraPrepare.ColProduktySady, frmInventuraPrepare.Popis)
                    frmInventura.ShowDialog()
                    frmInventura.Dispose()
                End If
                frmInventuraPrepare.Dispose()
            End If


        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub
    Private Sub btnPrijemka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrijemka.Click
        Try
            AktualIndex = Buttons.Prijemka
            SetButtons(0)
            If VerifyUser() Then
                Me.TopMost = False
                Dim DialogValue As Windows.Forms.DialogResult = Nothing
                Dim frmSelectPrijemka As New Core.Forms.frmSelectPrijemka
                DialogValue = frmSelectPrijemka.ShowDialog
                frmSelectPrijemka.Dispose()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub
    Private Sub btnPredprijemka_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPredprijemka.Click
        Try
            AktualIndex = Buttons.PredPrijemka
            SetButtons(0)
            If VerifyUser() Then
                Me.TopMost = False
                Dim DialogValue As Windows.Forms.DialogResult = Nothing
                Dim frmSelectPredPrijemka As New Core.Forms.frmSelectPredPrijemka
                DialogValue = frmSelectPredPrijemka.ShowDialog
                frmSelectPredPrijemka.Dispose()
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            Me.TopMost = True
        End Try
    End Sub
    ''' <summary>
    ''' On OK it reloads both settings objects, reinitialises scanner symbology and rebuilds the web
    ''' service client. AppSettings is loaded before InitWebService so the new host and port take
    ''' effect. TopMost is restored right after the dialog closes instead of in a Finally block.
    ''' </summary>
    Private Sub btnNastaveni_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNastaveni.Click
        Try
            AktualIndex = Buttons.Nastaveni
            SetButtons(0)
            Dim DialogValue As Windows.Forms.DialogResult = Nothing
            Dim frmSetting As New Core.Forms.Settings.frmSettings
            Me.TopMost = False
            DialogValue = frmSetting.ShowDialog
            frmSetting.Dispose()
            Me.TopMost = True
            If DialogValue = Windows.Forms.DialogResult.OK Then
                'Načtu konfiguraci ze xml souboru
                Current.AppSettings = Settings.UI.LoadAppSettings
                Current.ZebraSettings = Settings.UI.LoadZebraSettings
                Current.BarCodeScanner.InitSymbology()
                InitWebService() 'Inicializace service
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Takes the same exit path that F14 triggers at position 8.
    ''' </summary>
    Private Sub btnKonec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnKonec.Click
        AppEnd()
    End Sub
End Class
