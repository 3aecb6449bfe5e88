Namespace Core.AXControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class AXInfoPanel
    Inherits System.Windows.Forms.UserControl

    'AXInfoPanel overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.pnLine = New System.Windows.Forms.Panel
        Me.lblText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'pnLine
        '
        Me.pnLine.BackColor = System.Drawing.Color.Black
        Me.pnLine.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.pnLine.Location = New System.Drawing.Point(0, 26)
        Me.pnLine.Name = "pnLine"
        Me.pnLine.Size = New System.Drawing.Size(240, 2)
        '
        'lblText
        '
        Me.lblText.ForeColor = System.Drawing.Color.White
        Me.lblText.Location = New System.Drawing.Point(3, 5)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(194, 18)
        Me.lblText.Text = "Textová informace"
        '
        'AXInfoPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.DarkViolet
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.pnLine)
        Me.Name = "AXInfoPanel"
        Me.Size = New System.Drawing.Size(240, 28)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnLine As System.Windows.Forms.Panel
    Friend WithEvents lblText As System.Windows.Forms.Label

End Class
End Namespace
