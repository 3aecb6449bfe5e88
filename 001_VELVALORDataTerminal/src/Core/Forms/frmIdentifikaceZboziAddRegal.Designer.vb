Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmIdentifikaceZboziAddRegal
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
        Me.btnZpet = New System.Windows.Forms.Button
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnJKPOV = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Label7 = New System.Windows.Forms.Label
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.txtRegal = New System.Windows.Forms.TextBox
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnZpet)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 244)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 76)
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(245, 49)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 24)
        Me.btnZpet.TabIndex = 1
        Me.btnZpet.Text = "Zpět"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 1)
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.Color.Green
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(4, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(313, 40)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.Text = "JKPOV :"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.btnJKPOV)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 38)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 37)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 1)
        '
        'btnJKPOV
        '
        Me.btnJKPOV.BackColor = System.Drawing.Color.Yellow
        Me.btnJKPOV.Location = New System.Drawing.Point(59, 6)
        Me.btnJKPOV.Name = "btnJKPOV"
        Me.btnJKPOV.Size = New System.Drawing.Size(258, 20)
        Me.btnJKPOV.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(45, 73)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(234, 38)
        Me.Label7.Text = "Zadejte nebo naskenujte nový regál pro zboží"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Regál"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 1
        '
        'txtRegal
        '
        Me.txtRegal.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular)
        Me.txtRegal.Location = New System.Drawing.Point(24, 118)
        Me.txtRegal.Name = "txtRegal"
        Me.txtRegal.Size = New System.Drawing.Size(275, 45)
        Me.txtRegal.TabIndex = 0
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(43, 178)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(234, 20)
        Me.btnWarning.TabIndex = 21
        Me.btnWarning.Text = "!!! Zadejte minimálně 1 znak !!!"
        '
        'frmIdentifikaceZboziAddRegal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.txtRegal)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmIdentifikaceZboziAddRegal"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnJKPOV As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents txtRegal As System.Windows.Forms.TextBox
    Friend WithEvents btnWarning As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
End Class
End Namespace
