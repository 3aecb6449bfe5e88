Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIdentifikaceZbozi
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label6 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnLeft = New System.Windows.Forms.Button
        Me.btnRight = New System.Windows.Forms.Button
        Me.lblPocet = New System.Windows.Forms.Label
        Me.btnZpet = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnStav = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnSada = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.txtRegal = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnCenaMOC = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnVyrobce = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnNazev2 = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnNazev = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnJKPOV = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.btnObjednavky = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Panel1.SuspendLayout()
        CType(Me.btnStav, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnSada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRegal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCenaMOC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNazev2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnNazev, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnObjednavky, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 46)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.Text = "JKPOV"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.Text = "Název"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 121)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 14)
        Me.Label3.Text = "Název 2"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 14)
        Me.Label4.Text = "Výrobce"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 197)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 14)
        Me.Label5.Text = "Cena MOC"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 18)
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(193, 16)
        Me.Label6.Text = "Sejmi čárový kód zboží"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 17)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 1)
        '
        'btnLeft
        '
        Me.btnLeft.BackColor = System.Drawing.Color.DarkViolet
        Me.btnLeft.ForeColor = System.Drawing.Color.White
        Me.btnLeft.Location = New System.Drawing.Point(41, 233)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(70, 28)
        Me.btnLeft.TabIndex = 23
        Me.btnLeft.Text = "<"
        '
        'btnRight
        '
        Me.btnRight.BackColor = System.Drawing.Color.DarkViolet
        Me.btnRight.ForeColor = System.Drawing.Color.White
        Me.btnRight.Location = New System.Drawing.Point(205, 233)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(70, 28)
        Me.btnRight.TabIndex = 24
        Me.btnRight.Text = ">"
        '
        'lblPocet
        '
        Me.lblPocet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPocet.Location = New System.Drawing.Point(124, 239)
        Me.lblPocet.Name = "lblPocet"
        Me.lblPocet.Size = New System.Drawing.Size(69, 15)
        Me.lblPocet.Text = "100/100"
        Me.lblPocet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(245, 265)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 26)
        Me.btnZpet.TabIndex = 31
        Me.btnZpet.Text = "Zpět"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(124, 161)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(100, 14)
        Me.Label7.Text = "Regál"
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(178, 121)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(139, 14)
        Me.Label8.Text = "Stav/Rezervace/Dispozice"
        '
        'btnStav
        '
        Me.btnStav.BackColor = System.Drawing.Color.Yellow
        Me.btnStav.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnStav.Location = New System.Drawing.Point(178, 138)
        Me.btnStav.Name = "btnStav"
        Me.btnStav.Size = New System.Drawing.Size(139, 20)
        Me.btnStav.TabIndex = 57
        '
        'btnSada
        '
        Me.btnSada.BackColor = System.Drawing.Color.Yellow
        Me.btnSada.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.btnSada.Location = New System.Drawing.Point(215, 61)
        Me.btnSada.Name = "btnSada"
        Me.btnSada.Size = New System.Drawing.Size(102, 20)
        Me.btnSada.TabIndex = 47
        Me.btnSada.Text = "SESTAVA (F1)"
        '
        'txtRegal
        '
        Me.txtRegal.BackColor = System.Drawing.Color.PaleGreen
        Me.txtRegal.Font = New System.Drawing.Font("Tahoma", 18.0!, System.Drawing.FontStyle.Bold)
        Me.txtRegal.Location = New System.Drawing.Point(124, 175)
        Me.txtRegal.Name = "txtRegal"
        Me.txtRegal.Size = New System.Drawing.Size(193, 57)
        Me.txtRegal.TabIndex = 39
        '
        'btnCenaMOC
        '
        Me.btnCenaMOC.BackColor = System.Drawing.Color.Yellow
        Me.btnCenaMOC.Location = New System.Drawing.Point(3, 212)
        Me.btnCenaMOC.Name = "btnCenaMOC"
        Me.btnCenaMOC.Size = New System.Drawing.Size(108, 20)
        Me.btnCenaMOC.TabIndex = 17
        '
        'btnVyrobce
        '
        Me.btnVyrobce.BackColor = System.Drawing.Color.Yellow
        Me.btnVyrobce.Location = New System.Drawing.Point(3, 175)
        Me.btnVyrobce.Name = "btnVyrobce"
        Me.btnVyrobce.Size = New System.Drawing.Size(108, 20)
        Me.btnVyrobce.TabIndex = 14
        '
        'btnNazev2
        '
        Me.btnNazev2.BackColor = System.Drawing.Color.Yellow
        Me.btnNazev2.Location = New System.Drawing.Point(3, 138)
        Me.btnNazev2.Name = "btnNazev2"
        Me.btnNazev2.Size = New System.Drawing.Size(169, 20)
        Me.btnNazev2.TabIndex = 11
        '
        'btnNazev
        '
        Me.btnNazev.BackColor = System.Drawing.Color.Yellow
        Me.btnNazev.Location = New System.Drawing.Point(3, 98)
        Me.btnNazev.Name = "btnNazev"
        Me.btnNazev.Size = New System.Drawing.Size(314, 20)
        Me.btnNazev.TabIndex = 9
        '
        'btnJKPOV
        '
        Me.btnJKPOV.BackColor = System.Drawing.Color.Yellow
        Me.btnJKPOV.Location = New System.Drawing.Point(3, 61)
        Me.btnJKPOV.Name = "btnJKPOV"
        Me.btnJKPOV.Size = New System.Drawing.Size(210, 20)
        Me.btnJKPOV.TabIndex = 5
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Identifikace zboží"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 0
        '
        'btnObjednavky
        '
        Me.btnObjednavky.BackColor = System.Drawing.Color.Yellow
        Me.btnObjednavky.Location = New System.Drawing.Point(4, 265)
        Me.btnObjednavky.Name = "btnObjednavky"
        Me.btnObjednavky.Size = New System.Drawing.Size(110, 26)
        Me.btnObjednavky.TabIndex = 77
        Me.btnObjednavky.Text = "(F2) Objednávky"
        '
        'frmIdentifikaceZbozi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnObjednavky)
        Me.Controls.Add(Me.btnStav)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnSada)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtRegal)
        Me.Controls.Add(Me.btnZpet)
        Me.Controls.Add(Me.lblPocet)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnCenaMOC)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnVyrobce)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnNazev2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnNazev)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnJKPOV)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdentifikaceZbozi"
        Me.Text = ","
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnStav, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnSada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRegal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCenaMOC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNazev2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnNazev, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnObjednavky, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents btnJKPOV As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnNazev As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnNazev2 As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnVyrobce As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnCenaMOC As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents lblPocet As System.Windows.Forms.Label
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents txtRegal As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnSada As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnStav As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnObjednavky As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
End Class
End Namespace
