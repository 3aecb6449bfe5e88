Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrijemka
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
        Me.Label3 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnExpediceDokladu = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnZbyva = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.BtnSada = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnVyrobce = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnJKPOV = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.lblPocet = New System.Windows.Forms.Label
        Me.btnRight = New System.Windows.Forms.Button
        Me.btnLeft = New System.Windows.Forms.Button
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnRucniZadani = New System.Windows.Forms.Button
        Me.btnKonec = New System.Windows.Forms.Button
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.AxInfoPanel2 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnPozice = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Panel1.SuspendLayout()
        CType(Me.btnExpediceDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.btnZbyva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BtnSada, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPozice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.btnExpediceDokladu)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 52)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 48)
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 14)
        Me.Label3.Text = "Dokončeno :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 47)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 1)
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(93, 26)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(224, 20)
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(3, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 14)
        Me.Label1.Text = "Příjemka dokl. :"
        '
        'btnExpediceDokladu
        '
        Me.btnExpediceDokladu.BackColor = System.Drawing.Color.Yellow
        Me.btnExpediceDokladu.Location = New System.Drawing.Point(93, 3)
        Me.btnExpediceDokladu.Name = "btnExpediceDokladu"
        Me.btnExpediceDokladu.Size = New System.Drawing.Size(224, 20)
        Me.btnExpediceDokladu.TabIndex = 7
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.btnZbyva)
        Me.Panel3.Controls.Add(Me.ProgressBar2)
        Me.Panel3.Controls.Add(Me.BtnSada)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.btnVyrobce)
        Me.Panel3.Controls.Add(Me.btnJKPOV)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 100)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 76)
        '
        'btnZbyva
        '
        Me.btnZbyva.BackColor = System.Drawing.Color.Yellow
        Me.btnZbyva.Location = New System.Drawing.Point(93, 53)
        Me.btnZbyva.Name = "btnZbyva"
        Me.btnZbyva.Size = New System.Drawing.Size(106, 20)
        Me.btnZbyva.TabIndex = 36
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Location = New System.Drawing.Point(205, 53)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(112, 20)
        '
        'BtnSada
        '
        Me.BtnSada.BackColor = System.Drawing.Color.Yellow
        Me.BtnSada.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.BtnSada.Location = New System.Drawing.Point(205, 29)
        Me.BtnSada.Name = "BtnSada"
        Me.BtnSada.Size = New System.Drawing.Size(112, 20)
        Me.BtnSada.TabIndex = 32
        Me.BtnSada.Text = "SESTAVA (F1)"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 56)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(86, 14)
        Me.Label6.Text = "Zbývá :"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(86, 14)
        Me.Label5.Text = "Výrobce :"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(86, 14)
        Me.Label4.Text = "JKPOV :"
        '
        'btnVyrobce
        '
        Me.btnVyrobce.BackColor = System.Drawing.Color.Yellow
        Me.btnVyrobce.Location = New System.Drawing.Point(93, 29)
        Me.btnVyrobce.Name = "btnVyrobce"
        Me.btnVyrobce.Size = New System.Drawing.Size(106, 20)
        Me.btnVyrobce.TabIndex = 30
        '
        'btnJKPOV
        '
        Me.btnJKPOV.BackColor = System.Drawing.Color.Yellow
        Me.btnJKPOV.Location = New System.Drawing.Point(93, 5)
        Me.btnJKPOV.Name = "btnJKPOV"
        Me.btnJKPOV.Size = New System.Drawing.Size(224, 20)
        Me.btnJKPOV.TabIndex = 28
        '
        'lblPocet
        '
        Me.lblPocet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPocet.Location = New System.Drawing.Point(124, 216)
        Me.lblPocet.Name = "lblPocet"
        Me.lblPocet.Size = New System.Drawing.Size(69, 15)
        Me.lblPocet.Text = "100/100"
        Me.lblPocet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRight
        '
        Me.btnRight.BackColor = System.Drawing.Color.DarkViolet
        Me.btnRight.ForeColor = System.Drawing.Color.White
        Me.btnRight.Location = New System.Drawing.Point(205, 210)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(70, 28)
        Me.btnRight.TabIndex = 27
        Me.btnRight.Text = ">"
        '
        'btnLeft
        '
        Me.btnLeft.BackColor = System.Drawing.Color.DarkViolet
        Me.btnLeft.ForeColor = System.Drawing.Color.White
        Me.btnLeft.Location = New System.Drawing.Point(41, 210)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(70, 28)
        Me.btnLeft.TabIndex = 26
        Me.btnLeft.Text = "<"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(3, 179)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(314, 30)
        Me.Label7.Text = "Sejmi čárový kód zboží nebo proveď ruční potvrzení zboží"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRucniZadani
        '
        Me.btnRucniZadani.BackColor = System.Drawing.Color.Green
        Me.btnRucniZadani.ForeColor = System.Drawing.Color.White
        Me.btnRucniZadani.Location = New System.Drawing.Point(-1, 268)
        Me.btnRucniZadani.Name = "btnRucniZadani"
        Me.btnRucniZadani.Size = New System.Drawing.Size(90, 26)
        Me.btnRucniZadani.TabIndex = 42
        Me.btnRucniZadani.Text = "Ruční zadání"
        '
        'btnKonec
        '
        Me.btnKonec.BackColor = System.Drawing.Color.Red
        Me.btnKonec.ForeColor = System.Drawing.Color.White
        Me.btnKonec.Location = New System.Drawing.Point(230, 268)
        Me.btnKonec.Name = "btnKonec"
        Me.btnKonec.Size = New System.Drawing.Size(90, 26)
        Me.btnKonec.TabIndex = 41
        Me.btnKonec.Text = "Konec"
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(41, 242)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(234, 20)
        Me.btnWarning.TabIndex = 35
        Me.btnWarning.Text = "!! Neplatný kód zboží !!"
        '
        'AxInfoPanel2
        '
        Me.AxInfoPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel2.Location = New System.Drawing.Point(0, 26)
        Me.AxInfoPanel2.Name = "AxInfoPanel2"
        Me.AxInfoPanel2.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel2.TabIndex = 40
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Příjemka"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(87, 265)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 29)
        Me.Label2.Text = "Pozice" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F2) :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnPozice
        '
        Me.btnPozice.BackColor = System.Drawing.Color.Gold
        Me.btnPozice.Location = New System.Drawing.Point(130, 268)
        Me.btnPozice.Name = "btnPozice"
        Me.btnPozice.Size = New System.Drawing.Size(94, 26)
        Me.btnPozice.TabIndex = 49
        '
        'frmPrijemka
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnPozice)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnRucniZadani)
        Me.Controls.Add(Me.btnKonec)
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.lblPocet)
        Me.Controls.Add(Me.AxInfoPanel2)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrijemka"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnExpediceDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.btnZbyva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BtnSada, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPozice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnExpediceDokladu As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblPocet As System.Windows.Forms.Label
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnJKPOV As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnVyrobce As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnWarning As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents AxInfoPanel2 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents btnRucniZadani As System.Windows.Forms.Button
    Friend WithEvents btnKonec As System.Windows.Forms.Button
    Friend WithEvents BtnSada As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents ProgressBar2 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnZbyva As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnPozice As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
End Class
End Namespace
