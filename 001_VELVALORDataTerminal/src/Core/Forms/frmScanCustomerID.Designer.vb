Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanCustomerID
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmScanCustomerID))
        Me.Label1 = New System.Windows.Forms.Label
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.btnZpet = New System.Windows.Forms.Button
        Me.btnDalsi = New System.Windows.Forms.Button
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(4, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(313, 49)
        Me.Label1.Text = "Sejměte čtečkou identifikační kód zákazníka nebo stiskněte volbu ""Další"" pro náhod" & _
            "ný identifikátor"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(44, 82)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(233, 173)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(247, 261)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 30)
        Me.btnZpet.TabIndex = 15
        Me.btnZpet.Text = "Zpět"
        '
        'btnDalsi
        '
        Me.btnDalsi.BackColor = System.Drawing.Color.Green
        Me.btnDalsi.ForeColor = System.Drawing.Color.White
        Me.btnDalsi.Location = New System.Drawing.Point(1, 261)
        Me.btnDalsi.Name = "btnDalsi"
        Me.btnDalsi.Size = New System.Drawing.Size(72, 30)
        Me.btnDalsi.TabIndex = 16
        Me.btnDalsi.Text = "Další"
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Identifikace zákazníka"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 8
        '
        'frmScanCustomerID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnDalsi)
        Me.Controls.Add(Me.btnZpet)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanCustomerID"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents btnDalsi As System.Windows.Forms.Button
End Class
End Namespace
