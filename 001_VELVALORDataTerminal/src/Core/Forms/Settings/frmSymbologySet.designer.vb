Namespace Core.Forms.Settings
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSymbologySet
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
        Me.chkEAN13 = New System.Windows.Forms.CheckBox
        Me.chkEAN8 = New System.Windows.Forms.CheckBox
        Me.chkCode11 = New System.Windows.Forms.CheckBox
        Me.chkCode39 = New System.Windows.Forms.CheckBox
        Me.chkCode93 = New System.Windows.Forms.CheckBox
        Me.chkCode128 = New System.Windows.Forms.CheckBox
        Me.chkI25 = New System.Windows.Forms.CheckBox
        Me.chkUPCA = New System.Windows.Forms.CheckBox
        Me.chkUPCE0 = New System.Windows.Forms.CheckBox
        Me.chkCodabar = New System.Windows.Forms.CheckBox
        Me.btnUlozit = New System.Windows.Forms.Button
        Me.btnStorno = New System.Windows.Forms.Button
        Me.chkUPCE1 = New System.Windows.Forms.CheckBox
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtBeepFreq = New System.Windows.Forms.TextBox
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkEAN13
        '
        Me.chkEAN13.Location = New System.Drawing.Point(3, 13)
        Me.chkEAN13.Name = "chkEAN13"
        Me.chkEAN13.Size = New System.Drawing.Size(100, 20)
        Me.chkEAN13.TabIndex = 4
        Me.chkEAN13.Text = "EAN13"
        '
        'chkEAN8
        '
        Me.chkEAN8.Location = New System.Drawing.Point(3, 38)
        Me.chkEAN8.Name = "chkEAN8"
        Me.chkEAN8.Size = New System.Drawing.Size(100, 20)
        Me.chkEAN8.TabIndex = 5
        Me.chkEAN8.Text = "EAN8"
        '
        'chkCode11
        '
        Me.chkCode11.Location = New System.Drawing.Point(3, 142)
        Me.chkCode11.Name = "chkCode11"
        Me.chkCode11.Size = New System.Drawing.Size(100, 20)
        Me.chkCode11.TabIndex = 6
        Me.chkCode11.Text = "CODE11"
        '
        'chkCode39
        '
        Me.chkCode39.Location = New System.Drawing.Point(3, 64)
        Me.chkCode39.Name = "chkCode39"
        Me.chkCode39.Size = New System.Drawing.Size(100, 20)
        Me.chkCode39.TabIndex = 7
        Me.chkCode39.Text = "CODE39"
        '
        'chkCode93
        '
        Me.chkCode93.Location = New System.Drawing.Point(3, 90)
        Me.chkCode93.Name = "chkCode93"
        Me.chkCode93.Size = New System.Drawing.Size(100, 20)
        Me.chkCode93.TabIndex = 8
        Me.chkCode93.Text = "CODE93"
        '
        'chkCode128
        '
        Me.chkCode128.Location = New System.Drawing.Point(115, 116)
        Me.chkCode128.Name = "chkCode128"
        Me.chkCode128.Size = New System.Drawing.Size(100, 20)
        Me.chkCode128.TabIndex = 9
        Me.chkCode128.Text = "CODE128"
        '
        'chkI25
        '
        Me.chkI25.Location = New System.Drawing.Point(115, 90)
        Me.chkI25.Name = "chkI25"
        Me.chkI25.Size = New System.Drawing.Size(100, 20)
        Me.chkI25.TabIndex = 10
        Me.chkI25.Text = "I25"
        '
        'chkUPCA
        '
        Me.chkUPCA.Location = New System.Drawing.Point(115, 64)
        Me.chkUPCA.Name = "chkUPCA"
        Me.chkUPCA.Size = New System.Drawing.Size(100, 20)
        Me.chkUPCA.TabIndex = 11
        Me.chkUPCA.Text = "UPC_A"
        '
        'chkUPCE0
        '
        Me.chkUPCE0.Location = New System.Drawing.Point(115, 13)
        Me.chkUPCE0.Name = "chkUPCE0"
        Me.chkUPCE0.Size = New System.Drawing.Size(100, 20)
        Me.chkUPCE0.TabIndex = 12
        Me.chkUPCE0.Text = "UPCE_0"
        '
        'chkCodabar
        '
        Me.chkCodabar.Location = New System.Drawing.Point(3, 116)
        Me.chkCodabar.Name = "chkCodabar"
        Me.chkCodabar.Size = New System.Drawing.Size(100, 20)
        Me.chkCodabar.TabIndex = 13
        Me.chkCodabar.Text = "CODABAR"
        '
        'btnUlozit
        '
        Me.btnUlozit.BackColor = System.Drawing.Color.Green
        Me.btnUlozit.ForeColor = System.Drawing.Color.White
        Me.btnUlozit.Location = New System.Drawing.Point(3, 3)
        Me.btnUlozit.Name = "btnUlozit"
        Me.btnUlozit.Size = New System.Drawing.Size(90, 41)
        Me.btnUlozit.TabIndex = 45
        Me.btnUlozit.Text = "Uložit"
        '
        'btnStorno
        '
        Me.btnStorno.BackColor = System.Drawing.Color.Red
        Me.btnStorno.ForeColor = System.Drawing.Color.White
        Me.btnStorno.Location = New System.Drawing.Point(227, 3)
        Me.btnStorno.Name = "btnStorno"
        Me.btnStorno.Size = New System.Drawing.Size(90, 41)
        Me.btnStorno.TabIndex = 44
        Me.btnStorno.Text = "Zpět"
        '
        'chkUPCE1
        '
        Me.chkUPCE1.Location = New System.Drawing.Point(115, 39)
        Me.chkUPCE1.Name = "chkUPCE1"
        Me.chkUPCE1.Size = New System.Drawing.Size(100, 20)
        Me.chkUPCE1.TabIndex = 46
        Me.chkUPCE1.Text = "UPCE_1"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 26)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(320, 294)
        Me.TabControl1.TabIndex = 47
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.txtBeepFreq)
        Me.TabPage1.Location = New System.Drawing.Point(4, 25)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(312, 265)
        Me.TabPage1.Text = "Obecné"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(56, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(218, 20)
        Me.Label1.Text = "Beep frequency decode (def.2470)"
        '
        'txtBeepFreq
        '
        Me.txtBeepFreq.Location = New System.Drawing.Point(3, 13)
        Me.txtBeepFreq.Name = "txtBeepFreq"
        Me.txtBeepFreq.Size = New System.Drawing.Size(46, 23)
        Me.txtBeepFreq.TabIndex = 0
        Me.txtBeepFreq.Text = "2470"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.White
        Me.TabPage2.Controls.Add(Me.chkUPCE0)
        Me.TabPage2.Controls.Add(Me.chkEAN13)
        Me.TabPage2.Controls.Add(Me.chkCode128)
        Me.TabPage2.Controls.Add(Me.chkUPCA)
        Me.TabPage2.Controls.Add(Me.chkCode93)
        Me.TabPage2.Controls.Add(Me.chkCodabar)
        Me.TabPage2.Controls.Add(Me.chkCode39)
        Me.TabPage2.Controls.Add(Me.chkI25)
        Me.TabPage2.Controls.Add(Me.chkUPCE1)
        Me.TabPage2.Controls.Add(Me.chkEAN8)
        Me.TabPage2.Controls.Add(Me.chkCode11)
        Me.TabPage2.Location = New System.Drawing.Point(4, 25)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(312, 239)
        Me.TabPage2.Text = "VELVALOR DataTerminal"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnStorno)
        Me.Panel1.Controls.Add(Me.btnUlozit)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 273)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 47)
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Konfigurace skeneru"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 2
        '
        'frmSymbologySet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmSymbologySet"
        Me.Text = "frmSymbologySet"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents chkEAN13 As System.Windows.Forms.CheckBox
    Friend WithEvents chkEAN8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCode11 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCode39 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCode93 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCode128 As System.Windows.Forms.CheckBox
    Friend WithEvents chkI25 As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPCA As System.Windows.Forms.CheckBox
    Friend WithEvents chkUPCE0 As System.Windows.Forms.CheckBox
    Friend WithEvents chkCodabar As System.Windows.Forms.CheckBox
    Friend WithEvents btnUlozit As System.Windows.Forms.Button
    Friend WithEvents btnStorno As System.Windows.Forms.Button
    Friend WithEvents chkUPCE1 As System.Windows.Forms.CheckBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents txtBeepFreq As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class
End Namespace
