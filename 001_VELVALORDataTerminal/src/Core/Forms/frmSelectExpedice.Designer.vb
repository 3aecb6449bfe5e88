Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectExpedice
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSelectExpedice))
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.btnSelectExpediceMan = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.btnUzivatel = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.btnZpet = New System.Windows.Forms.Button
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.btnUzivatel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(0, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(320, 51)
        Me.Label1.Text = "Sejměte čtečkou čárový kód expedice nebo proveďte ruční výběr "
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(91, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(142, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnSelectExpediceMan)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 195)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 56)
        '
        'btnSelectExpediceMan
        '
        Me.btnSelectExpediceMan.BackColor = System.Drawing.Color.Green
        Me.btnSelectExpediceMan.ForeColor = System.Drawing.Color.White
        Me.btnSelectExpediceMan.Location = New System.Drawing.Point(0, 5)
        Me.btnSelectExpediceMan.Name = "btnSelectExpediceMan"
        Me.btnSelectExpediceMan.Size = New System.Drawing.Size(320, 46)
        Me.btnSelectExpediceMan.TabIndex = 0
        Me.btnSelectExpediceMan.Text = "Ruční výběr expedice"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 101)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 94)
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(4, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 14)
        Me.Label2.Text = "Uživatel :"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label1)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 75)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Controls.Add(Me.Label2)
        Me.Panel4.Controls.Add(Me.Panel5)
        Me.Panel4.Controls.Add(Me.btnUzivatel)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 27)
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.Black
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel5.Location = New System.Drawing.Point(0, 26)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(320, 1)
        '
        'btnUzivatel
        '
        Me.btnUzivatel.BackColor = System.Drawing.Color.Yellow
        Me.btnUzivatel.Location = New System.Drawing.Point(59, 3)
        Me.btnUzivatel.Name = "btnUzivatel"
        Me.btnUzivatel.Size = New System.Drawing.Size(245, 20)
        Me.btnUzivatel.TabIndex = 13
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(44, 253)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(234, 20)
        Me.btnWarning.TabIndex = 11
        Me.btnWarning.Text = "!!! Neplatný kód expedice !!!"
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Příkaz k přípravě objednávky"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 8
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(247, 277)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 17)
        Me.btnZpet.TabIndex = 61
        Me.btnZpet.Text = "Zpět"
        '
        'frmSelectExpedice
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnZpet)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectExpedice"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.btnUzivatel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents btnWarning As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnSelectExpediceMan As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnUzivatel As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnZpet As System.Windows.Forms.Button
End Class
End Namespace
