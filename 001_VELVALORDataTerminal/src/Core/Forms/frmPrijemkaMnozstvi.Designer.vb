Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPrijemkaMnozstvi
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
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.btnJKPOV = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnDodava = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnZbyva = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.nmDecimal = New VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect
        Me.nmInteger = New VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDodava, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnZbyva, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInteger, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnZpet.TabIndex = 61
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
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 61)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 14)
        Me.Label6.Text = "Zbývá :"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 14)
        Me.Label5.Text = "Dodává :"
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
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.btnJKPOV)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.btnDodava)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.btnZbyva)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 82)
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 81)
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
        'btnDodava
        '
        Me.btnDodava.BackColor = System.Drawing.Color.Yellow
        Me.btnDodava.Location = New System.Drawing.Point(59, 32)
        Me.btnDodava.Name = "btnDodava"
        Me.btnDodava.Size = New System.Drawing.Size(258, 20)
        Me.btnDodava.TabIndex = 36
        '
        'btnZbyva
        '
        Me.btnZbyva.BackColor = System.Drawing.Color.Yellow
        Me.btnZbyva.Location = New System.Drawing.Point(59, 58)
        Me.btnZbyva.Name = "btnZbyva"
        Me.btnZbyva.Size = New System.Drawing.Size(258, 20)
        Me.btnZbyva.TabIndex = 37
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(45, 111)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(234, 20)
        Me.Label7.Text = "Zadejte přijaté množství"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(153, 135)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 42)
        Me.Label1.Text = "."
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(45, 192)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(234, 20)
        Me.btnWarning.TabIndex = 12
        Me.btnWarning.Text = "!!! Hodnota je přílíš vysoká !!!"
        '
        'nmDecimal
        '
        Me.nmDecimal.BackColor = System.Drawing.Color.Yellow
        Me.nmDecimal.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular)
        Me.nmDecimal.Location = New System.Drawing.Point(172, 132)
        Me.nmDecimal.Name = "nmDecimal"
        Me.nmDecimal.Size = New System.Drawing.Size(78, 46)
        Me.nmDecimal.TabIndex = 4
        '
        'nmInteger
        '
        Me.nmInteger.BackColor = System.Drawing.Color.Yellow
        Me.nmInteger.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular)
        Me.nmInteger.Location = New System.Drawing.Point(75, 132)
        Me.nmInteger.Name = "nmInteger"
        Me.nmInteger.Size = New System.Drawing.Size(78, 46)
        Me.nmInteger.TabIndex = 2
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Příjem zboží"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 1
        '
        'frmPrijemkaMnozstvi
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.nmDecimal)
        Me.Controls.Add(Me.nmInteger)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPrijemkaMnozstvi"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDodava, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnZbyva, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInteger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents nmInteger As VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect
    Friend WithEvents nmDecimal As VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnZbyva As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnDodava As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnJKPOV As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnWarning As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnZpet As System.Windows.Forms.Button
End Class
End Namespace
