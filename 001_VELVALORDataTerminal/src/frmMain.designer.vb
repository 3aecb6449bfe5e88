<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.btnExpediceZbozi = New System.Windows.Forms.Button
        Me.btnIdentifikaceZbozi = New System.Windows.Forms.Button
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.lblProgram = New System.Windows.Forms.Label
        Me.btnNacteniCSVSeznamu = New System.Windows.Forms.Button
        Me.btnPrijemka = New System.Windows.Forms.Button
        Me.btnNastaveni = New System.Windows.Forms.Button
        Me.btnKonec = New System.Windows.Forms.Button
        Me.btnPredprijemka = New System.Windows.Forms.Button
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.btnInventuraSkladu = New System.Windows.Forms.Button
        Me.Panel3.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnExpediceZbozi
        '
        Me.btnExpediceZbozi.BackColor = System.Drawing.Color.DarkViolet
        Me.btnExpediceZbozi.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnExpediceZbozi.ForeColor = System.Drawing.Color.White
        Me.btnExpediceZbozi.Location = New System.Drawing.Point(0, 0)
        Me.btnExpediceZbozi.Name = "btnExpediceZbozi"
        Me.btnExpediceZbozi.Size = New System.Drawing.Size(320, 30)
        Me.btnExpediceZbozi.TabIndex = 0
        Me.btnExpediceZbozi.Text = "Expedice objednávek"
        '
        'btnIdentifikaceZbozi
        '
        Me.btnIdentifikaceZbozi.BackColor = System.Drawing.Color.DarkViolet
        Me.btnIdentifikaceZbozi.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnIdentifikaceZbozi.ForeColor = System.Drawing.Color.White
        Me.btnIdentifikaceZbozi.Location = New System.Drawing.Point(0, 30)
        Me.btnIdentifikaceZbozi.Name = "btnIdentifikaceZbozi"
        Me.btnIdentifikaceZbozi.Size = New System.Drawing.Size(320, 30)
        Me.btnIdentifikaceZbozi.TabIndex = 1
        Me.btnIdentifikaceZbozi.Text = "Identifikace zboží"
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 25)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(320, 44)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkViolet
        Me.Panel3.Controls.Add(Me.lblProgram)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 25)
        '
        'lblProgram
        '
        Me.lblProgram.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblProgram.ForeColor = System.Drawing.Color.White
        Me.lblProgram.Location = New System.Drawing.Point(0, 5)
        Me.lblProgram.Name = "lblProgram"
        Me.lblProgram.Size = New System.Drawing.Size(320, 20)
        Me.lblProgram.Text = "VELVALOR Data Terminál"
        Me.lblProgram.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnNacteniCSVSeznamu
        '
        Me.btnNacteniCSVSeznamu.BackColor = System.Drawing.Color.DarkViolet
        Me.btnNacteniCSVSeznamu.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnNacteniCSVSeznamu.ForeColor = System.Drawing.Color.White
        Me.btnNacteniCSVSeznamu.Location = New System.Drawing.Point(0, 60)
        Me.btnNacteniCSVSeznamu.Name = "btnNacteniCSVSeznamu"
        Me.btnNacteniCSVSeznamu.Size = New System.Drawing.Size(320, 30)
        Me.btnNacteniCSVSeznamu.TabIndex = 2
        Me.btnNacteniCSVSeznamu.Text = "Seznam zboží do CSV"
        '
        'btnPrijemka
        '
        Me.btnPrijemka.BackColor = System.Drawing.Color.DarkViolet
        Me.btnPrijemka.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPrijemka.ForeColor = System.Drawing.Color.White
        Me.btnPrijemka.Location = New System.Drawing.Point(0, 120)
        Me.btnPrijemka.Name = "btnPrijemka"
        Me.btnPrijemka.Size = New System.Drawing.Size(320, 30)
        Me.btnPrijemka.TabIndex = 4
        Me.btnPrijemka.Text = "Kontrola příjemky"
        '
        'btnNastaveni
        '
        Me.btnNastaveni.BackColor = System.Drawing.Color.DarkViolet
        Me.btnNastaveni.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnNastaveni.ForeColor = System.Drawing.Color.White
        Me.btnNastaveni.Location = New System.Drawing.Point(0, 180)
        Me.btnNastaveni.Name = "btnNastaveni"
        Me.btnNastaveni.Size = New System.Drawing.Size(320, 30)
        Me.btnNastaveni.TabIndex = 6
        Me.btnNastaveni.Text = "Nastavení"
        '
        'btnKonec
        '
        Me.btnKonec.BackColor = System.Drawing.Color.DarkViolet
        Me.btnKonec.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnKonec.ForeColor = System.Drawing.Color.White
        Me.btnKonec.Location = New System.Drawing.Point(0, 210)
        Me.btnKonec.Name = "btnKonec"
        Me.btnKonec.Size = New System.Drawing.Size(320, 30)
        Me.btnKonec.TabIndex = 7
        Me.btnKonec.Text = "Konec"
        '
        'btnPredprijemka
        '
        Me.btnPredprijemka.BackColor = System.Drawing.Color.DarkViolet
        Me.btnPredprijemka.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnPredprijemka.ForeColor = System.Drawing.Color.White
        Me.btnPredprijemka.Location = New System.Drawing.Point(0, 150)
        Me.btnPredprijemka.Name = "btnPredprijemka"
        Me.btnPredprijemka.Size = New System.Drawing.Size(320, 30)
        Me.btnPredprijemka.TabIndex = 5
        Me.btnPredprijemka.Text = "Kontrola předpříjemky"
        '
        'Panel9
        '
        Me.Panel9.AutoScroll = True
        Me.Panel9.Controls.Add(Me.btnKonec)
        Me.Panel9.Controls.Add(Me.btnNastaveni)
        Me.Panel9.Controls.Add(Me.btnPredprijemka)
        Me.Panel9.Controls.Add(Me.btnPrijemka)
        Me.Panel9.Controls.Add(Me.btnInventuraSkladu)
        Me.Panel9.Controls.Add(Me.btnNacteniCSVSeznamu)
        Me.Panel9.Controls.Add(Me.btnIdentifikaceZbozi)
        Me.Panel9.Controls.Add(Me.btnExpediceZbozi)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(0, 69)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(320, 251)
        '
        'btnInventuraSkladu
        '
        Me.btnInventuraSkladu.BackColor = System.Drawing.Color.DarkViolet
        Me.btnInventuraSkladu.Dock = System.Windows.Forms.DockStyle.Top
        Me.btnInventuraSkladu.ForeColor = System.Drawing.Color.White
        Me.btnInventuraSkladu.Location = New System.Drawing.Point(0, 90)
        Me.btnInventuraSkladu.Name = "btnInventuraSkladu"
        Me.btnInventuraSkladu.Size = New System.Drawing.Size(320, 30)
        Me.btnInventuraSkladu.TabIndex = 3
        Me.btnInventuraSkladu.Text = "Inventura skladu"
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel9)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Panel3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMain"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel3.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExpediceZbozi As System.Windows.Forms.Button
    Friend WithEvents btnIdentifikaceZbozi As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents lblProgram As System.Windows.Forms.Label
    Friend WithEvents btnNacteniCSVSeznamu As System.Windows.Forms.Button
    Friend WithEvents btnNastaveni As System.Windows.Forms.Button
    Friend WithEvents btnKonec As System.Windows.Forms.Button
    Friend WithEvents btnPrijemka As System.Windows.Forms.Button
    Friend WithEvents btnPredprijemka As System.Windows.Forms.Button
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents btnInventuraSkladu As System.Windows.Forms.Button

End Class
