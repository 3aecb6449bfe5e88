Namespace Core.Forms.Settings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSave = New System.Windows.Forms.Button
        Me.btnStorno = New System.Windows.Forms.Button
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.Label5 = New System.Windows.Forms.Label
        Me.txtBarCodeTest = New System.Windows.Forms.TextBox
        Me.TabPage5 = New System.Windows.Forms.TabPage
        Me.Label10 = New System.Windows.Forms.Label
        Me.nmPoziceExpedice = New System.Windows.Forms.NumericUpDown
        Me.labelPozicePredprijemka = New System.Windows.Forms.Label
        Me.nmPozicePredprijemka = New System.Windows.Forms.NumericUpDown
        Me.Label8 = New System.Windows.Forms.Label
        Me.nmPozicePrijemka = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.nmPoziceUzivatele = New System.Windows.Forms.NumericUpDown
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.btnConfigSymbology = New System.Windows.Forms.Button
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.chkEnableUserDefinedBarCodes = New System.Windows.Forms.CheckBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.nmSklad = New System.Windows.Forms.NumericUpDown
        Me.txtZebraNazev = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.txtCSVDelimiter = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.chkAutoConfirmOnePieceOfGood = New System.Windows.Forms.CheckBox
        Me.txtWCFPassword = New System.Windows.Forms.TextBox
        Me.txtTCPPort = New System.Windows.Forms.TextBox
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.txtWebServiceServer = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.chkDisableSleepMode = New System.Windows.Forms.CheckBox
        Me.chkLogoutUserAfterEnd = New System.Windows.Forms.CheckBox
        Me.btnTest = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.tbSettings = New System.Windows.Forms.TabControl
        Me.chkPrijemkaObjednavky = New System.Windows.Forms.CheckBox
        Me.Panel1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage5.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.tbSettings.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnSave)
        Me.Panel1.Controls.Add(Me.btnStorno)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 289)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 31)
        '
        'btnSave
        '
        Me.btnSave.BackColor = System.Drawing.Color.Green
        Me.btnSave.ForeColor = System.Drawing.Color.White
        Me.btnSave.Location = New System.Drawing.Point(1, 5)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(90, 21)
        Me.btnSave.TabIndex = 44
        Me.btnSave.Text = "Uložit"
        '
        'btnStorno
        '
        Me.btnStorno.BackColor = System.Drawing.Color.Red
        Me.btnStorno.ForeColor = System.Drawing.Color.White
        Me.btnStorno.Location = New System.Drawing.Point(226, 5)
        Me.btnStorno.Name = "btnStorno"
        Me.btnStorno.Size = New System.Drawing.Size(90, 21)
        Me.btnStorno.TabIndex = 43
        Me.btnStorno.Text = "Storno"
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Konfigurace aplikace"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.Label5)
        Me.TabPage3.Controls.Add(Me.txtBarCodeTest)
        Me.TabPage3.Location = New System.Drawing.Point(4, 25)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(312, 265)
        Me.TabPage3.Tag = "ScanTest"
        Me.TabPage3.Text = "Test"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(3, 9)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(159, 20)
        Me.Label5.Text = "F8 - vymazat obsah testu"
        '
        'txtBarCodeTest
        '
        Me.txtBarCodeTest.BackColor = System.Drawing.Color.Yellow
        Me.txtBarCodeTest.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.txtBarCodeTest.Location = New System.Drawing.Point(0, 32)
        Me.txtBarCodeTest.Multiline = True
        Me.txtBarCodeTest.Name = "txtBarCodeTest"
        Me.txtBarCodeTest.Size = New System.Drawing.Size(312, 207)
        Me.txtBarCodeTest.TabIndex = 0
        '
        'TabPage5
        '
        Me.TabPage5.BackColor = System.Drawing.Color.White
        Me.TabPage5.Controls.Add(Me.Label10)
        Me.TabPage5.Controls.Add(Me.nmPoziceExpedice)
        Me.TabPage5.Controls.Add(Me.labelPozicePredprijemka)
        Me.TabPage5.Controls.Add(Me.nmPozicePredprijemka)
        Me.TabPage5.Controls.Add(Me.Label8)
        Me.TabPage5.Controls.Add(Me.nmPozicePrijemka)
        Me.TabPage5.Controls.Add(Me.Label7)
        Me.TabPage5.Controls.Add(Me.Label6)
        Me.TabPage5.Controls.Add(Me.nmPoziceUzivatele)
        Me.TabPage5.Location = New System.Drawing.Point(4, 25)
        Me.TabPage5.Name = "TabPage5"
        Me.TabPage5.Size = New System.Drawing.Size(312, 265)
        Me.TabPage5.Text = "ID "
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(58, 126)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(115, 20)
        Me.Label10.Text = "Expediční příkaz"
        '
        'nmPoziceExpedice
        '
        Me.nmPoziceExpedice.Location = New System.Drawing.Point(3, 123)
        Me.nmPoziceExpedice.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmPoziceExpedice.Name = "nmPoziceExpedice"
        Me.nmPoziceExpedice.Size = New System.Drawing.Size(48, 24)
        Me.nmPoziceExpedice.TabIndex = 10
        Me.nmPoziceExpedice.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'labelPozicePredprijemka
        '
        Me.labelPozicePredprijemka.Location = New System.Drawing.Point(58, 95)
        Me.labelPozicePredprijemka.Name = "labelPozicePredprijemka"
        Me.labelPozicePredprijemka.Size = New System.Drawing.Size(100, 20)
        Me.labelPozicePredprijemka.Text = "Předpříjemka"
        '
        'nmPozicePredprijemka
        '
        Me.nmPozicePredprijemka.Location = New System.Drawing.Point(3, 92)
        Me.nmPozicePredprijemka.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmPozicePredprijemka.Name = "nmPozicePredprijemka"
        Me.nmPozicePredprijemka.Size = New System.Drawing.Size(48, 24)
        Me.nmPozicePredprijemka.TabIndex = 7
        Me.nmPozicePredprijemka.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(58, 65)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(100, 20)
        Me.Label8.Text = "Příjemka"
        '
        'nmPozicePrijemka
        '
        Me.nmPozicePrijemka.Location = New System.Drawing.Point(3, 62)
        Me.nmPozicePrijemka.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmPozicePrijemka.Name = "nmPozicePrijemka"
        Me.nmPozicePrijemka.Size = New System.Drawing.Size(48, 24)
        Me.nmPozicePrijemka.TabIndex = 4
        Me.nmPozicePrijemka.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(58, 35)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 20)
        Me.Label7.Text = "Uživatelé"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(3, 6)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(208, 20)
        Me.Label6.Text = "Počáteční pozice v čár.kódu pro :"
        '
        'nmPoziceUzivatele
        '
        Me.nmPoziceUzivatele.Location = New System.Drawing.Point(3, 32)
        Me.nmPoziceUzivatele.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmPoziceUzivatele.Name = "nmPoziceUzivatele"
        Me.nmPoziceUzivatele.Size = New System.Drawing.Size(48, 24)
        Me.nmPoziceUzivatele.TabIndex = 0
        Me.nmPoziceUzivatele.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TabPage4
        '
        Me.TabPage4.BackColor = System.Drawing.Color.White
        Me.TabPage4.Controls.Add(Me.btnConfigSymbology)
        Me.TabPage4.Location = New System.Drawing.Point(4, 25)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(312, 265)
        Me.TabPage4.Text = "Skener"
        '
        'btnConfigSymbology
        '
        Me.btnConfigSymbology.BackColor = System.Drawing.Color.DarkViolet
        Me.btnConfigSymbology.ForeColor = System.Drawing.Color.White
        Me.btnConfigSymbology.Location = New System.Drawing.Point(3, 7)
        Me.btnConfigSymbology.Name = "btnConfigSymbology"
        Me.btnConfigSymbology.Size = New System.Drawing.Size(306, 31)
        Me.btnConfigSymbology.TabIndex = 23
        Me.btnConfigSymbology.Text = "Konfigurace skeneru"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.chkPrijemkaObjednavky)
        Me.TabPage2.Controls.Add(Me.chkEnableUserDefinedBarCodes)
        Me.TabPage2.Controls.Add(Me.Label11)
        Me.TabPage2.Controls.Add(Me.nmSklad)
        Me.TabPage2.Controls.Add(Me.txtZebraNazev)
        Me.TabPage2.Controls.Add(Me.Label9)
        Me.TabPage2.Controls.Add(Me.txtCSVDelimiter)
        Me.TabPage2.Controls.Add(Me.Label4)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(312, 265)
        Me.TabPage2.Text = "Další"
        '
        'chkEnableUserDefinedBarCodes
        '
        Me.chkEnableUserDefinedBarCodes.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkEnableUserDefinedBarCodes.Location = New System.Drawing.Point(4, 95)
        Me.chkEnableUserDefinedBarCodes.Name = "chkEnableUserDefinedBarCodes"
        Me.chkEnableUserDefinedBarCodes.Size = New System.Drawing.Size(167, 20)
        Me.chkEnableUserDefinedBarCodes.TabIndex = 47
        Me.chkEnableUserDefinedBarCodes.Text = "Speciální formáty čár.kódů"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(4, 67)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(83, 20)
        Me.Label11.Text = "Sklad "
        '
        'nmSklad
        '
        Me.nmSklad.Location = New System.Drawing.Point(111, 65)
        Me.nmSklad.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nmSklad.Name = "nmSklad"
        Me.nmSklad.Size = New System.Drawing.Size(48, 24)
        Me.nmSklad.TabIndex = 9
        Me.nmSklad.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtZebraNazev
        '
        Me.txtZebraNazev.BackColor = System.Drawing.Color.Yellow
        Me.txtZebraNazev.Location = New System.Drawing.Point(111, 36)
        Me.txtZebraNazev.MaxLength = 8
        Me.txtZebraNazev.Name = "txtZebraNazev"
        Me.txtZebraNazev.Size = New System.Drawing.Size(198, 23)
        Me.txtZebraNazev.TabIndex = 7
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(4, 37)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(83, 20)
        Me.Label9.Text = "Zebra název "
        '
        'txtCSVDelimiter
        '
        Me.txtCSVDelimiter.BackColor = System.Drawing.Color.Yellow
        Me.txtCSVDelimiter.Location = New System.Drawing.Point(111, 6)
        Me.txtCSVDelimiter.Name = "txtCSVDelimiter"
        Me.txtCSVDelimiter.Size = New System.Drawing.Size(198, 23)
        Me.txtCSVDelimiter.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(4, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(101, 20)
        Me.Label4.Text = "Oddělovač CSV"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.chkAutoConfirmOnePieceOfGood)
        Me.TabPage1.Controls.Add(Me.txtWCFPassword)
        Me.TabPage1.Controls.Add(Me.txtTCPPort)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.txtWebServiceServer)
        Me.TabPage1.Controls.Add(Me.Label3)
        Me.TabPage1.Controls.Add(Me.Label2)
        Me.TabPage1.Controls.Add(Me.chkDisableSleepMode)
        Me.TabPage1.Controls.Add(Me.chkLogoutUserAfterEnd)
        Me.TabPage1.Controls.Add(Me.btnTest)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 265)
        Me.TabPage1.Text = "Obecné"
        '
        'chkAutoConfirmOnePieceOfGood
        '
        Me.chkAutoConfirmOnePieceOfGood.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkAutoConfirmOnePieceOfGood.Location = New System.Drawing.Point(2, 189)
        Me.chkAutoConfirmOnePieceOfGood.Name = "chkAutoConfirmOnePieceOfGood"
        Me.chkAutoConfirmOnePieceOfGood.Size = New System.Drawing.Size(235, 20)
        Me.chkAutoConfirmOnePieceOfGood.TabIndex = 46
        Me.chkAutoConfirmOnePieceOfGood.Text = "Automaticky potvrzovat čtečkou 1ks zboží"
        '
        'txtWCFPassword
        '
        Me.txtWCFPassword.BackColor = System.Drawing.Color.Yellow
        Me.txtWCFPassword.Location = New System.Drawing.Point(81, 61)
        Me.txtWCFPassword.Name = "txtWCFPassword"
        Me.txtWCFPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtWCFPassword.Size = New System.Drawing.Size(228, 23)
        Me.txtWCFPassword.TabIndex = 41
        '
        'txtTCPPort
        '
        Me.txtTCPPort.BackColor = System.Drawing.Color.Yellow
        Me.txtTCPPort.Location = New System.Drawing.Point(81, 34)
        Me.txtTCPPort.Name = "txtTCPPort"
        Me.txtTCPPort.Size = New System.Drawing.Size(228, 23)
        Me.txtTCPPort.TabIndex = 38
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Location = New System.Drawing.Point(0, 133)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(311, 2)
        '
        'txtWebServiceServer
        '
        Me.txtWebServiceServer.BackColor = System.Drawing.Color.Yellow
        Me.txtWebServiceServer.Location = New System.Drawing.Point(81, 7)
        Me.txtWebServiceServer.Name = "txtWebServiceServer"
        Me.txtWebServiceServer.Size = New System.Drawing.Size(228, 23)
        Me.txtWebServiceServer.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(4, 61)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 20)
        Me.Label3.Text = "WCF Heslo :"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(4, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 20)
        Me.Label2.Text = "TCP Port :"
        '
        'chkDisableSleepMode
        '
        Me.chkDisableSleepMode.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkDisableSleepMode.Location = New System.Drawing.Point(2, 163)
        Me.chkDisableSleepMode.Name = "chkDisableSleepMode"
        Me.chkDisableSleepMode.Size = New System.Drawing.Size(235, 20)
        Me.chkDisableSleepMode.TabIndex = 32
        Me.chkDisableSleepMode.Text = "Zakázat přechod do SLEEP režimu"
        '
        'chkLogoutUserAfterEnd
        '
        Me.chkLogoutUserAfterEnd.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkLogoutUserAfterEnd.Location = New System.Drawing.Point(2, 140)
        Me.chkLogoutUserAfterEnd.Name = "chkLogoutUserAfterEnd"
        Me.chkLogoutUserAfterEnd.Size = New System.Drawing.Size(235, 20)
        Me.chkLogoutUserAfterEnd.TabIndex = 27
        Me.chkLogoutUserAfterEnd.Text = "Při ukončení aplikace odhlásit uživatele"
        '
        'btnTest
        '
        Me.btnTest.BackColor = System.Drawing.Color.DarkViolet
        Me.btnTest.ForeColor = System.Drawing.Color.White
        Me.btnTest.Location = New System.Drawing.Point(8, 88)
        Me.btnTest.Name = "btnTest"
        Me.btnTest.Size = New System.Drawing.Size(301, 41)
        Me.btnTest.TabIndex = 17
        Me.btnTest.Text = "Test komunikace"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(4, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 20)
        Me.Label1.Text = "WCF Server :"
        '
        'tbSettings
        '
        Me.tbSettings.Controls.Add(Me.TabPage1)
        Me.tbSettings.Controls.Add(Me.TabPage2)
        Me.tbSettings.Controls.Add(Me.TabPage4)
        Me.tbSettings.Controls.Add(Me.TabPage5)
        Me.tbSettings.Controls.Add(Me.TabPage3)
        Me.tbSettings.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tbSettings.Location = New System.Drawing.Point(0, 26)
        Me.tbSettings.Name = "tbSettings"
        Me.tbSettings.SelectedIndex = 0
        Me.tbSettings.Size = New System.Drawing.Size(320, 294)
        Me.tbSettings.TabIndex = 0
        '
        'chkPrijemkaObjednavky
        '
        Me.chkPrijemkaObjednavky.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.chkPrijemkaObjednavky.Location = New System.Drawing.Point(4, 121)
        Me.chkPrijemkaObjednavky.Name = "chkPrijemkaObjednavky"
        Me.chkPrijemkaObjednavky.Size = New System.Drawing.Size(235, 20)
        Me.chkPrijemkaObjednavky.TabIndex = 52
        Me.chkPrijemkaObjednavky.Text = "Zpracovávat objednávky během příjemky"
        '
        'frmSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.tbSettings)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSettings"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage5.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.tbSettings.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents btnStorno As System.Windows.Forms.Button
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtBarCodeTest As System.Windows.Forms.TextBox
    Friend WithEvents TabPage5 As System.Windows.Forms.TabPage
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nmPoziceExpedice As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelPozicePredprijemka As System.Windows.Forms.Label
    Friend WithEvents nmPozicePredprijemka As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nmPozicePrijemka As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents nmPoziceUzivatele As System.Windows.Forms.NumericUpDown
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents btnConfigSymbology As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents txtCSVDelimiter As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents chkAutoConfirmOnePieceOfGood As System.Windows.Forms.CheckBox
    Friend WithEvents txtWCFPassword As System.Windows.Forms.TextBox
    Friend WithEvents txtTCPPort As System.Windows.Forms.TextBox
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txtWebServiceServer As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkDisableSleepMode As System.Windows.Forms.CheckBox
    Friend WithEvents chkLogoutUserAfterEnd As System.Windows.Forms.CheckBox
    Friend WithEvents btnTest As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbSettings As System.Windows.Forms.TabControl
    Friend WithEvents txtZebraNazev As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nmSklad As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkEnableUserDefinedBarCodes As System.Windows.Forms.CheckBox
    Friend WithEvents chkPrijemkaObjednavky As System.Windows.Forms.CheckBox
End Class
End Namespace
