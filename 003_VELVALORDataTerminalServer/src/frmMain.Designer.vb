<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnSpustit = New System.Windows.Forms.Button()
        Me.btnZastavit = New System.Windows.Forms.Button()
        Me.txtUri = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'btnSpustit
        '
        Me.btnSpustit.Location = New System.Drawing.Point(3, 12)
        Me.btnSpustit.Name = "btnSpustit"
        Me.btnSpustit.Size = New System.Drawing.Size(92, 23)
        Me.btnSpustit.TabIndex = 0
        Me.btnSpustit.Text = "Spustit WCF"
        Me.btnSpustit.UseVisualStyleBackColor = True
        '
        'btnZastavit
        '
        Me.btnZastavit.Location = New System.Drawing.Point(3, 41)
        Me.btnZastavit.Name = "btnZastavit"
        Me.btnZastavit.Size = New System.Drawing.Size(92, 23)
        Me.btnZastavit.TabIndex = 1
        Me.btnZastavit.Text = "Zastavit WCF"
        Me.btnZastavit.UseVisualStyleBackColor = True
        '
        'txtUri
        '
        Me.txtUri.Location = New System.Drawing.Point(102, 13)
        Me.txtUri.Name = "txtUri"
        Me.txtUri.ReadOnly = True
        Me.txtUri.Size = New System.Drawing.Size(387, 20)
        Me.txtUri.TabIndex = 2
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(591, 75)
        Me.Controls.Add(Me.txtUri)
        Me.Controls.Add(Me.btnZastavit)
        Me.Controls.Add(Me.btnSpustit)
        Me.Name = "frmMain"
        Me.Text = "VELVALOR WCFService"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnSpustit As Button
    Friend WithEvents btnZastavit As Button
    Friend WithEvents txtUri As TextBox
End Class
