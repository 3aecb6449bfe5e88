Namespace Core.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmObjednavky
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.btnBox = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.btnZpet = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlMain = New System.Windows.Forms.Panel()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnDoprava = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.btnJKPOV = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnPocet = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.btnPripraveno = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btnDatum = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.btnFirma = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.btnObjednavka = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnVyrobce = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.lblMnozstvi = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnRight = New System.Windows.Forms.Button()
        Me.btnLeft = New System.Windows.Forms.Button()
        Me.lblPocet = New System.Windows.Forms.Label()
        Me.btnWarning = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.nmDecimal = New VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect()
        Me.nmInteger = New VELVALOR.DataTerminal.Core.AXControls.NumericUpDownWithSelect()
        Me.AxInfoPanel1 = New VELVALOR.DataTerminal.Core.AXControls.AXInfoPanel()
        Me.pnlOther = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.btnPocetPolObj = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.btnTrasa = New VELVALOR.DataTerminal.Core.AXControls.ButtonOwn()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel1.SuspendLayout()
        CType(Me.btnBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.btnDoprava, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPocet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnPripraveno, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnDatum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnFirma, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnObjednavka, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmDecimal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nmInteger, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlOther.SuspendLayout()
        CType(Me.btnPocetPolObj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.btnTrasa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.btnBox)
        Me.Panel1.Controls.Add(Me.btnZpet)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 286)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(320, 34)
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label8.Location = New System.Drawing.Point(76, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 29)
        Me.Label8.Text = "Box " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(F2) :"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnBox
        '
        Me.btnBox.BackColor = System.Drawing.Color.Gold
        Me.btnBox.Location = New System.Drawing.Point(119, 3)
        Me.btnBox.Name = "btnBox"
        Me.btnBox.Size = New System.Drawing.Size(111, 26)
        Me.btnBox.TabIndex = 64
        '
        'btnZpet
        '
        Me.btnZpet.BackColor = System.Drawing.Color.Red
        Me.btnZpet.ForeColor = System.Drawing.Color.White
        Me.btnZpet.Location = New System.Drawing.Point(237, 3)
        Me.btnZpet.Name = "btnZpet"
        Me.btnZpet.Size = New System.Drawing.Size(72, 26)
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
        Me.btnOK.Location = New System.Drawing.Point(7, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 26)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "OK"
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label6.Location = New System.Drawing.Point(3, 32)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(50, 14)
        Me.Label6.Text = "Firma :"
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label5.Location = New System.Drawing.Point(3, 57)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 14)
        Me.Label5.Text = "Výrobce :"
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label4.Location = New System.Drawing.Point(3, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 14)
        Me.Label4.Text = "JKPOV :"
        '
        'pnlMain
        '
        Me.pnlMain.BackColor = System.Drawing.Color.White
        Me.pnlMain.Controls.Add(Me.Label14)
        Me.pnlMain.Controls.Add(Me.btnDoprava)
        Me.pnlMain.Controls.Add(Me.Panel4)
        Me.pnlMain.Controls.Add(Me.btnJKPOV)
        Me.pnlMain.Controls.Add(Me.Label7)
        Me.pnlMain.Controls.Add(Me.Label4)
        Me.pnlMain.Controls.Add(Me.Label5)
        Me.pnlMain.Controls.Add(Me.Label6)
        Me.pnlMain.Controls.Add(Me.Label3)
        Me.pnlMain.Controls.Add(Me.btnPocet)
        Me.pnlMain.Controls.Add(Me.btnPripraveno)
        Me.pnlMain.Controls.Add(Me.Label10)
        Me.pnlMain.Controls.Add(Me.btnDatum)
        Me.pnlMain.Controls.Add(Me.Label11)
        Me.pnlMain.Controls.Add(Me.Label9)
        Me.pnlMain.Controls.Add(Me.btnFirma)
        Me.pnlMain.Controls.Add(Me.btnObjednavka)
        Me.pnlMain.Controls.Add(Me.Label2)
        Me.pnlMain.Controls.Add(Me.btnVyrobce)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMain.Location = New System.Drawing.Point(0, 26)
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(320, 124)
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label14.Location = New System.Drawing.Point(3, 107)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 14)
        Me.Label14.Text = "Další (F4)"
        '
        'btnDoprava
        '
        Me.btnDoprava.BackColor = System.Drawing.Color.Yellow
        Me.btnDoprava.Location = New System.Drawing.Point(217, 30)
        Me.btnDoprava.Name = "btnDoprava"
        Me.btnDoprava.Size = New System.Drawing.Size(90, 20)
        Me.btnDoprava.TabIndex = 71
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.Black
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel4.Location = New System.Drawing.Point(0, 123)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(320, 1)
        '
        'btnJKPOV
        '
        Me.btnJKPOV.BackColor = System.Drawing.Color.Yellow
        Me.btnJKPOV.Location = New System.Drawing.Point(59, 6)
        Me.btnJKPOV.Name = "btnJKPOV"
        Me.btnJKPOV.Size = New System.Drawing.Size(111, 20)
        Me.btnJKPOV.TabIndex = 35
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label7.Location = New System.Drawing.Point(172, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(42, 14)
        Me.Label7.Text = "Dopr.:"
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label3.Location = New System.Drawing.Point(172, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(45, 14)
        Me.Label3.Text = "Datum :"
        '
        'btnPocet
        '
        Me.btnPocet.BackColor = System.Drawing.Color.Yellow
        Me.btnPocet.Location = New System.Drawing.Point(59, 81)
        Me.btnPocet.Name = "btnPocet"
        Me.btnPocet.Size = New System.Drawing.Size(100, 20)
        Me.btnPocet.TabIndex = 53
        '
        'btnPripraveno
        '
        Me.btnPripraveno.BackColor = System.Drawing.Color.Yellow
        Me.btnPripraveno.Location = New System.Drawing.Point(230, 81)
        Me.btnPripraveno.Name = "btnPripraveno"
        Me.btnPripraveno.Size = New System.Drawing.Size(77, 20)
        Me.btnPripraveno.TabIndex = 61
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label10.Location = New System.Drawing.Point(161, 83)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(64, 14)
        Me.Label10.Text = "Připraveno :"
        '
        'btnDatum
        '
        Me.btnDatum.BackColor = System.Drawing.Color.Yellow
        Me.btnDatum.Location = New System.Drawing.Point(217, 6)
        Me.btnDatum.Name = "btnDatum"
        Me.btnDatum.Size = New System.Drawing.Size(90, 20)
        Me.btnDatum.TabIndex = 42
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label11.Location = New System.Drawing.Point(251, 107)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 14)
        Me.Label11.Text = "Reset (F8)"
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label9.Location = New System.Drawing.Point(3, 83)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 14)
        Me.Label9.Text = "Počet :"
        '
        'btnFirma
        '
        Me.btnFirma.BackColor = System.Drawing.Color.Yellow
        Me.btnFirma.Location = New System.Drawing.Point(59, 30)
        Me.btnFirma.Name = "btnFirma"
        Me.btnFirma.Size = New System.Drawing.Size(111, 20)
        Me.btnFirma.TabIndex = 37
        '
        'btnObjednavka
        '
        Me.btnObjednavka.BackColor = System.Drawing.Color.Yellow
        Me.btnObjednavka.Location = New System.Drawing.Point(217, 55)
        Me.btnObjednavka.Name = "btnObjednavka"
        Me.btnObjednavka.Size = New System.Drawing.Size(90, 20)
        Me.btnObjednavka.TabIndex = 39
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label2.Location = New System.Drawing.Point(171, 57)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 14)
        Me.Label2.Text = "Obj.č. :"
        '
        'btnVyrobce
        '
        Me.btnVyrobce.BackColor = System.Drawing.Color.Yellow
        Me.btnVyrobce.Location = New System.Drawing.Point(59, 55)
        Me.btnVyrobce.Name = "btnVyrobce"
        Me.btnVyrobce.Size = New System.Drawing.Size(111, 20)
        Me.btnVyrobce.TabIndex = 36
        '
        'lblMnozstvi
        '
        Me.lblMnozstvi.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMnozstvi.Location = New System.Drawing.Point(21, 177)
        Me.lblMnozstvi.Name = "lblMnozstvi"
        Me.lblMnozstvi.Size = New System.Drawing.Size(276, 15)
        Me.lblMnozstvi.Text = "Množství objednávka [ Příjmuto 9999]"
        Me.lblMnozstvi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(153, 196)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(17, 42)
        Me.Label1.Text = "."
        '
        'btnRight
        '
        Me.btnRight.BackColor = System.Drawing.Color.DarkViolet
        Me.btnRight.ForeColor = System.Drawing.Color.White
        Me.btnRight.Location = New System.Drawing.Point(231, 152)
        Me.btnRight.Name = "btnRight"
        Me.btnRight.Size = New System.Drawing.Size(70, 22)
        Me.btnRight.TabIndex = 29
        Me.btnRight.Text = ">"
        '
        'btnLeft
        '
        Me.btnLeft.BackColor = System.Drawing.Color.DarkViolet
        Me.btnLeft.ForeColor = System.Drawing.Color.White
        Me.btnLeft.Location = New System.Drawing.Point(15, 152)
        Me.btnLeft.Name = "btnLeft"
        Me.btnLeft.Size = New System.Drawing.Size(70, 22)
        Me.btnLeft.TabIndex = 28
        Me.btnLeft.Text = "<"
        '
        'lblPocet
        '
        Me.lblPocet.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblPocet.Location = New System.Drawing.Point(128, 154)
        Me.lblPocet.Name = "lblPocet"
        Me.lblPocet.Size = New System.Drawing.Size(69, 15)
        Me.lblPocet.Text = "100/100"
        Me.lblPocet.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'btnWarning
        '
        Me.btnWarning.BackColor = System.Drawing.Color.Yellow
        Me.btnWarning.Location = New System.Drawing.Point(29, 237)
        Me.btnWarning.Name = "btnWarning"
        Me.btnWarning.Size = New System.Drawing.Size(264, 17)
        Me.btnWarning.TabIndex = 12
        Me.btnWarning.Text = "!!! Hodnota je přílíš vysoká !!!"
        Me.btnWarning.Visible = False
        '
        'nmDecimal
        '
        Me.nmDecimal.BackColor = System.Drawing.Color.Yellow
        Me.nmDecimal.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular)
        Me.nmDecimal.Location = New System.Drawing.Point(172, 197)
        Me.nmDecimal.Name = "nmDecimal"
        Me.nmDecimal.Size = New System.Drawing.Size(78, 35)
        Me.nmDecimal.TabIndex = 4
        '
        'nmInteger
        '
        Me.nmInteger.BackColor = System.Drawing.Color.Yellow
        Me.nmInteger.Font = New System.Drawing.Font("Tahoma", 24.0!, System.Drawing.FontStyle.Regular)
        Me.nmInteger.Location = New System.Drawing.Point(75, 197)
        Me.nmInteger.Name = "nmInteger"
        Me.nmInteger.Size = New System.Drawing.Size(78, 35)
        Me.nmInteger.TabIndex = 2
        '
        'AxInfoPanel1
        '
        Me.AxInfoPanel1.Caption = "Objednávky na položku"
        Me.AxInfoPanel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.AxInfoPanel1.Location = New System.Drawing.Point(0, 0)
        Me.AxInfoPanel1.Name = "AxInfoPanel1"
        Me.AxInfoPanel1.Size = New System.Drawing.Size(320, 26)
        Me.AxInfoPanel1.TabIndex = 1
        '
        'pnlOther
        '
        Me.pnlOther.BackColor = System.Drawing.Color.White
        Me.pnlOther.Controls.Add(Me.Panel3)
        Me.pnlOther.Controls.Add(Me.Label16)
        Me.pnlOther.Controls.Add(Me.Label15)
        Me.pnlOther.Controls.Add(Me.Label12)
        Me.pnlOther.Controls.Add(Me.btnPocetPolObj)
        Me.pnlOther.Controls.Add(Me.btnTrasa)
        Me.pnlOther.Controls.Add(Me.Label13)
        Me.pnlOther.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlOther.Location = New System.Drawing.Point(0, 150)
        Me.pnlOther.Name = "pnlOther"
        Me.pnlOther.Size = New System.Drawing.Size(320, 124)
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label16.Location = New System.Drawing.Point(223, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(84, 14)
        Me.Label16.Text = "Detail obj (F7)"
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label15.Location = New System.Drawing.Point(3, 107)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(58, 14)
        Me.Label15.Text = "Hlavní (F4)"
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label12.Location = New System.Drawing.Point(142, 7)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(75, 14)
        Me.Label12.Text = "Počet pol.obj :"
        '
        'btnPocetPolObj
        '
        Me.btnPocetPolObj.BackColor = System.Drawing.Color.Yellow
        Me.btnPocetPolObj.Location = New System.Drawing.Point(223, 4)
        Me.btnPocetPolObj.Name = "btnPocetPolObj"
        Me.btnPocetPolObj.Size = New System.Drawing.Size(84, 20)
        Me.btnPocetPolObj.TabIndex = 46
        '
        'btnTrasa
        '
        Me.btnTrasa.BackColor = System.Drawing.Color.Yellow
        Me.btnTrasa.Location = New System.Drawing.Point(59, 4)
        Me.btnTrasa.Name = "btnTrasa"
        Me.btnTrasa.Size = New System.Drawing.Size(77, 20)
        Me.btnTrasa.TabIndex = 45
        '
        'Label13
        '
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular)
        Me.Label13.Location = New System.Drawing.Point(3, 7)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(50, 14)
        Me.Label13.Text = "Trasa :"
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.Black
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel3.Location = New System.Drawing.Point(0, 123)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(320, 1)
        '
        'frmObjednavky
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(320, 320)
        Me.ControlBox = False
        Me.Controls.Add(Me.pnlOther)
        Me.Controls.Add(Me.lblPocet)
        Me.Controls.Add(Me.btnRight)
        Me.Controls.Add(Me.btnLeft)
        Me.Controls.Add(Me.btnWarning)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblMnozstvi)
        Me.Controls.Add(Me.pnlMain)
        Me.Controls.Add(Me.nmDecimal)
        Me.Controls.Add(Me.nmInteger)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.AxInfoPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmObjednavky"
        Me.Text = "VELVALOR DataTerminal"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.Panel1.ResumeLayout(False)
        CType(Me.btnBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        CType(Me.btnDoprava, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnJKPOV, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPocet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnPripraveno, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnDatum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnFirma, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnObjednavka, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnVyrobce, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnWarning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmDecimal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nmInteger, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlOther.ResumeLayout(False)
        CType(Me.btnPocetPolObj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.btnTrasa, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents btnFirma As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnVyrobce As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnJKPOV As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents lblMnozstvi As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnWarning As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnZpet As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnObjednavka As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnDatum As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents btnPocet As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnRight As System.Windows.Forms.Button
    Friend WithEvents btnLeft As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnBox As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents lblPocet As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents btnPripraveno As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents btnDoprava As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents pnlOther As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents btnPocetPolObj As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents btnTrasa As VELVALOR.DataTerminal.Core.AXControls.ButtonOwn
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Panel3 As System.Windows.Forms.Panel

End Class
End Namespace
