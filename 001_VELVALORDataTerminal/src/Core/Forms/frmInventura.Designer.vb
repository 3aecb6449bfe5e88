Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmInventura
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventura))
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnZpet = New System.Windows.Forms.Button
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lblF8Undo = New System.Windows.Forms.Label
        Me.pnlF8 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.Panel1 = New System.Windows.Forms.Panel
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlF8.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(4, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(311, 29)
        Me.Label1.Text = "Sejměte čtečkou čárový kód zboží"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(53, 51)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(211, 143)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(243, 258)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 33)
        Me.btnZpet.TabIndex = 14
        Me.btnZpet.Text = "Konec"
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(3, 234)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(312, 20)
        Me.btnWarning.TabIndex = 11
        Me.btnWarning.Text = "!!! Neplatný kód uživatele !!!"
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Inventura skladu"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 8
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(0, 197)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(315, 57)
        Me.lblInfo.Text = "Nalezeno"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblF8Undo
        '
        Me.lblF8Undo.BackColor = System.Drawing.Color.Transparent
        Me.lblF8Undo.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblF8Undo.Location = New System.Drawing.Point(7, 7)
        Me.lblF8Undo.Name = "lblF8Undo"
        Me.lblF8Undo.Size = New System.Drawing.Size(163, 20)
        Me.lblF8Undo.Text = "F8 - zpět poslední krok"
        '
        'pnlF8
        '
        Me.pnlF8.BackColor = System.Drawing.Color.Transparent
        Me.pnlF8.Controls.Add(Me.Panel4)
        Me.pnlF8.Controls.Add(Me.lblF8Undo)
        Me.pnlF8.Controls.Add(Me.Panel3)
        Me.pnlF8.Controls.Add(Me.Panel2)
        Me.pnlF8.Controls.Add(Me.Panel1)
        Me.pnlF8.Location = New System.Drawing.Point(4, 258)
        Me.pnlF8.Name = "pnlF8"
        Me.pnlF8.Size = New System.Drawing.Size(173, 33)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(1, 32)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(171, 1)
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(1, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(171, 1)
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.Panel2.Location = New System.Drawing.Point(172, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1, 33)
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Black
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1, 33)
        '
        'frmInventura
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlF8)
        Me.Controls.Add(Me.lblInfo)
        Me.Controls.Add(Me.btnZpet)
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmInventura"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlF8.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AxInfoPanel1 As AXControls.AXInfoPanel
    Friend WithEvents btnWarning As AXControls.ButtonOwn
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lblF8Undo As System.Windows.Forms.Label
    Friend WithEvents pnlF8 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
End Class
End Namespace
