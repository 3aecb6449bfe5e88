Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmScanCSVList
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
        Me.btnCustomerID = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.Label4 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.gridmenu = New System.Windows.Forms.ContextMenu
        Me.mnEditRow = New System.Windows.Forms.MenuItem
        Me.MenuItem5 = New System.Windows.Forms.MenuItem
        Me.mnDeleteRow = New System.Windows.Forms.MenuItem
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.btnOdeslat = New System.Windows.Forms.Button
        Me.btnMožnosti = New System.Windows.Forms.Button
        Me.ContextMenu1 = New System.Windows.Forms.ContextMenu
        Me.mn_SaveToFile = New System.Windows.Forms.MenuItem
        Me.MenuItem1 = New System.Windows.Forms.MenuItem
        Me.mn_LoadFile = New System.Windows.Forms.MenuItem
        Me.MenuItem2 = New System.Windows.Forms.MenuItem
        Me.mn_Back = New System.Windows.Forms.MenuItem
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.Panel1.SuspendLayout()
        CType(Me.btnCustomerID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.btnCustomerID)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 26)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 35)
        '
        'btnCustomerID
        '
        Me.btnCustomerID.BackColor = System.Drawing.Color.Yellow
        Me.btnCustomerID.Location = New System.Drawing.Point(76, 6)
        Me.btnCustomerID.Name = "btnCustomerID"
        Me.btnCustomerID.Size = New System.Drawing.Size(241, 20)
        Me.btnCustomerID.TabIndex = 37
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(78, 14)
        Me.Label4.Text = "Identifikátor :"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.Black
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(0, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(320, 1)
        '
        'DataGrid1
        '
        Me.DataGrid1.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DataGrid1.ContextMenu = Me.gridmenu
        Me.DataGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGrid1.Font = New System.Drawing.Font("Tahoma", 12.0!, System.Drawing.FontStyle.Regular)
        Me.DataGrid1.Location = New System.Drawing.Point(0, 61)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.RowHeadersVisible = False
        Me.DataGrid1.Size = New System.Drawing.Size(320, 200)
        Me.DataGrid1.TabIndex = 9
        '
        'gridmenu
        '
        Me.gridmenu.MenuItems.Add(Me.mnEditRow)
        Me.gridmenu.MenuItems.Add(Me.MenuItem5)
        Me.gridmenu.MenuItems.Add(Me.mnDeleteRow)
        '
        'mnEditRow
        '
        Me.mnEditRow.Text = "Editovat množství"
        '
        'MenuItem5
        '
        Me.MenuItem5.Text = "-"
        '
        'mnDeleteRow
        '
        Me.mnDeleteRow.Text = "Odstranit řádek"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.White
        Me.Panel3.Controls.Add(Me.btnOdeslat)
        Me.Panel3.Controls.Add(Me.btnMožnosti)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 261)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 59)
        '
        'btnOdeslat
        '
        Me.btnOdeslat.BackColor = System.Drawing.Color.Green
        Me.btnOdeslat.ForeColor = System.Drawing.Color.White
        Me.btnOdeslat.Location = New System.Drawing.Point(3, 6)
        Me.btnOdeslat.Name = "btnOdeslat"
        Me.btnOdeslat.Size = New System.Drawing.Size(90, 36)
        Me.btnOdeslat.TabIndex = 43
        Me.btnOdeslat.Text = "Odeslat"
        '
        'btnMožnosti
        '
        Me.btnMožnosti.BackColor = System.Drawing.Color.Red
        Me.btnMožnosti.ContextMenu = Me.ContextMenu1
        Me.btnMožnosti.ForeColor = System.Drawing.Color.White
        Me.btnMožnosti.Location = New System.Drawing.Point(227, 6)
        Me.btnMožnosti.Name = "btnMožnosti"
        Me.btnMožnosti.Size = New System.Drawing.Size(90, 36)
        Me.btnMožnosti.TabIndex = 42
        Me.btnMožnosti.Text = "Možnosti"
        '
        'ContextMenu1
        '
        Me.ContextMenu1.MenuItems.Add(Me.mn_SaveToFile)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem1)
        Me.ContextMenu1.MenuItems.Add(Me.mn_LoadFile)
        Me.ContextMenu1.MenuItems.Add(Me.MenuItem2)
        Me.ContextMenu1.MenuItems.Add(Me.mn_Back)
        '
        'mn_SaveToFile
        '
        Me.mn_SaveToFile.Text = "Uložit do souboru"
        '
        'MenuItem1
        '
        Me.MenuItem1.Text = "-"
        '
        'mn_LoadFile
        '
        Me.mn_LoadFile.Text = "Načíst ze souboru"
        '
        'MenuItem2
        '
        Me.MenuItem2.Text = "-"
        '
        'mn_Back
        '
        Me.mn_Back.Text = "Zpět"
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Seznam zboží"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 8
        '
        'frmScanCSVList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmScanCSVList"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnCustomerID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnCustomerID As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents btnMožnosti As System.Windows.Forms.Button
    Friend WithEvents btnOdeslat As System.Windows.Forms.Button
    Friend WithEvents ContextMenu1 As System.Windows.Forms.ContextMenu
    Friend WithEvents mn_SaveToFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem1 As System.Windows.Forms.MenuItem
    Friend WithEvents mn_LoadFile As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem2 As System.Windows.Forms.MenuItem
    Friend WithEvents mn_Back As System.Windows.Forms.MenuItem
    Friend WithEvents gridmenu As System.Windows.Forms.ContextMenu
    Friend WithEvents mnEditRow As System.Windows.Forms.MenuItem
    Friend WithEvents MenuItem5 As System.Windows.Forms.MenuItem
    Friend WithEvents mnDeleteRow As System.Windows.Forms.MenuItem
End Class
End Namespace
