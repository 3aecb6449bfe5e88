' Asks a yes/no question, with the label text and caption given by the caller, and returns Yes or
' No through DialogResult. The form stays above other windows. F14 and F15 beep and then call the
' Yes and No click handlers, so keys and buttons end the same way.
Imports System.Windows.Forms

Namespace Core.Forms
Public Class frmYesNoDialog

    Public Sub New(ByVal _LabelText As String, ByVal _AXInfoText As String)
        MyBase.New()

        InitializeComponent()

        Me.TopMost = True

        'Zobrazeni textu v label
        Label1.Text = _LabelText
        AxInfoPanel1.Caption = _AXInfoText

        Application.DoEvents()

        'Povoleni formuláři přijmout stisk klávesy

        Me.KeyPreview = True

    End Sub

    Private Sub frmYesNoDialog_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp


        If e.KeyCode = Keys.F14 Then
            Beep()
            btnAno_Click(Me, New System.EventArgs)
        End If
        ' Each KeyUp carries a single key code, so at most one of these two branches runs per key
        ' press.
        If e.KeyCode = Keys.F15 Then
            Beep()
            btnNe_Click(Me, New System.EventArgs)
        End If


    End Sub

    Private Sub btnNe_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNe.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()

    End Sub

    Private Sub btnAno_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAno.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()

    End Sub


End Class
End Namespace
