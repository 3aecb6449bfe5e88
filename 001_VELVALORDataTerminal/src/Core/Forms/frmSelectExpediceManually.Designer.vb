Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectExpediceManually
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
        Me.btnLeft = New System.Windows.Forms.Button
        Me.btnRight = New System.Windows.Forms.Button
        Me.lblPocet = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.btnSelect = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnZpet = New System.Windows.Forms.Button
        Me.btnPoznamka = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnDatumTisku = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnPocetPolozek = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnPSCMesto = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnFirma = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.btnCisloDokladu = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
        Me.Label7 = New System.Windows.Forms.Label
        Me.btnDruhDokladu = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
        CType(Me.btnPoznamka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDatumTisku, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPocetPolozek, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPSCMesto, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnCisloDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDruhDokladu, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label1.Location = New System.Drawing.Point(77, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 14)
        Me.Label1.Text = "Čislo dokladu"
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(3, 70)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 14)
        Me.Label2.Text = "Firma"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(3, 110)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 14)
        Me.Label3.Text = "PSČ Město "
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(57, 14)
        Me.Label4.Text = "Poznámka"
        '
        'btnLeft
        '
        Me.btnLeft.BackColor = System.Drawing.Color.DarkViolet
        Me.btnLeft.ForeColor = System.Drawing.Color.White
        Me.btnLeft.Location = New System.Drawing.Point(46, 189)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(70, 28)
        Me.btnLeft.TabIndex = 23
        Me.btnLeft.Text = "<"
        '
        'btnRight
        '
        Me.btnRight.BackColor = System.Drawing.Color.DarkViolet
        Me.btnRight.ForeColor = System.Drawing.Color.White
        Me.btnRight.Location = New System.Drawing.Point(210, 189)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(70, 28)
        Me.btnRight.TabIndex = 24
        Me.btnRight.Text = ">"
        '
        'lblPocet
        '
        Me.lblPocet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPocet.Location = New System.Drawing.Point(129, 195)
        Me.lblPocet.Name = "lblPocet"
        Me.lblPocet.Size = New System.Drawing.Size(69, 15)
        Me.lblPocet.Text = "100/100"
        Me.lblPocet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(246, 29)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(70, 14)
        Me.Label6.Text = "Datum tisku"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'btnSelect
        '
        Me.btnSelect.BackColor = System.Drawing.Color.Green
        Me.btnSelect.ForeColor = System.Drawing.Color.White
        Me.btnSelect.Location = New System.Drawing.Point(3, 245)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(187, 46)
        Me.btnSelect.TabIndex = 41
        Me.btnSelect.Text = "Spustit expedici"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(180, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(57, 14)
        Me.Label5.Text = "Počet ks"
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(248, 245)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 48)
        Me.btnZpet.TabIndex = 60
        Me.btnZpet.Text = "Zpět"
        '
        'btnPoznamka
        '
        Me.btnPoznamka.BackColor = System.Drawing.Color.Yellow
        Me.btnPoznamka.Location = New System.Drawing.Point(3, 165)
        Me.btnPoznamka.Name = "btnPoznamka"
        Me.btnPoznamka.Size = New System.Drawing.Size(317, 20)
        Me.btnPoznamka.TabIndex = 51
        '
        'btnDatumTisku
        '
        Me.btnDatumTisku.BackColor = System.Drawing.Color.Yellow
        Me.btnDatumTisku.Location = New System.Drawing.Point(237, 48)
        Me.btnDatumTisku.Name = "btnDatumTisku"
        Me.btnDatumTisku.Size = New System.Drawing.Size(82, 20)
        Me.btnDatumTisku.TabIndex = 32
        '
        'btnPocetPolozek
        '
        Me.btnPocetPolozek.BackColor = System.Drawing.Color.Yellow
        Me.btnPocetPolozek.Location = New System.Drawing.Point(180, 48)
        Me.btnPocetPolozek.Name = "btnPocetPolozek"
        Me.btnPocetPolozek.Size = New System.Drawing.Size(50, 20)
        Me.btnPocetPolozek.TabIndex = 14
        '
        'btnPSCMesto
        '
        Me.btnPSCMesto.BackColor = System.Drawing.Color.Yellow
        Me.btnPSCMesto.Location = New System.Drawing.Point(3, 126)
        Me.btnPSCMesto.Name = "btnPSCMesto"
        Me.btnPSCMesto.Size = New System.Drawing.Size(317, 20)
        Me.btnPSCMesto.TabIndex = 11
        '
        'btnFirma
        '
        Me.btnFirma.BackColor = System.Drawing.Color.Yellow
        Me.btnFirma.Location = New System.Drawing.Point(3, 87)
        Me.btnFirma.Name = "btnFirma"
        Me.btnFirma.Size = New System.Drawing.Size(317, 20)
        Me.btnFirma.TabIndex = 9
        '
        'btnCisloDokladu
        '
        Me.btnCisloDokladu.BackColor = System.Drawing.Color.Yellow
        Me.btnCisloDokladu.Location = New System.Drawing.Point(77, 48)
        Me.btnCisloDokladu.Name = "btnCisloDokladu"
        Me.btnCisloDokladu.Size = New System.Drawing.Size(90, 20)
        Me.btnCisloDokladu.TabIndex = 5
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Vyberte expedici"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(3, 29)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(75, 14)
        Me.Label7.Text = "Druh dokladu"
        '
        'btnDruhDokladu
        '
        Me.btnDruhDokladu.BackColor = System.Drawing.Color.Yellow
        Me.btnDruhDokladu.Location = New System.Drawing.Point(3, 48)
        Me.btnDruhDokladu.Name = "btnDruhDokladu"
        Me.btnDruhDokladu.Size = New System.Drawing.Size(58, 20)
        Me.btnDruhDokladu.TabIndex = 70
        '
        'frmSelectExpediceManually
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.btnDruhDokladu)
        Me.Controls.Add(Me.btnZpet)
        Me.Controls.Add(Me.btnPoznamka)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.btnDatumTisku)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblPocet)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnPocetPolozek)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnPSCMesto)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnFirma)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnCisloDokladu)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectExpediceManually"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        CType(Me.btnPoznamka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDatumTisku, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPocetPolozek, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPSCMesto, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnCisloDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDruhDokladu, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AxInfoPanel1 As VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel
    Friend WithEvents btnCisloDokladu As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnFirma As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnPSCMesto As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnPocetPolozek As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents lblPocet As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnDatumTisku As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnSelect As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnPoznamka As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnDruhDokladu As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn

End Class
End Namespace
