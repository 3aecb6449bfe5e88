' Lets the user pick a barcode type fetched from the web service and stores that type's start
' position and length in the shared Current values. The constructor calls Nacist, which adds one
' button per type. Clicking one of those buttons writes its values, the default button writes
' zeros, and back cancels. The F14 and F15 keys mirror the default and back buttons, and closing
' detaches and disposes the generated buttons.
Imports VELVALOR.DataTerminal.Core.AXControls
Imports VELVALOR.DataTerminal.Core.GetBarCodeTypes
Imports System.ComponentModel

Namespace Core.Forms
Public Class frmSelectUserDefinedBarCodeTypes

#Region "Constructors"

    Public Sub New()
        Try
            InitializeComponent()
            System.Windows.Forms.Application.DoEvents()

            Me.KeyPreview = True

            Nacist()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

#Region "Methods"

    Private Sub Nacist()
        Try
            Dim response As GetBarCodeTypesResponse = Current.WebService.GetBarCodeTypes(Current.AppSettings.WebServicePassword)
            ' An empty list hides the button panel and shows the warning instead; a failed call or
            ' a null list throws and is reported by the Catch.
            If response.BarCodeTypes.Length > 0 Then
                pnlButtons.Visible = True
                btnWarning.Visible = False
                ' The types are walked in reverse because, of several Dock=Top buttons, the last
                ' one added appears at the top, so the panel shows them in the service's order.
                For Each BarCodeType As BarCodeType In response.BarCodeTypes.Reverse
                    Dim btn As New Button
                    btn.Dock = DockStyle.Top
                    btn.Text = BarCodeType.Name
                    ' The Tag carries the whole type, so btnClick reads it back without a lookup.
                    btn.Tag = BarCodeType
                    btn.Size = New Size(320, 50)
                    btn.ForeColor = Color.White
                    btn.BackColor = Color.Orange
                    AddHandler btn.Click, AddressOf btnClick
                    pnlButtons.Controls.Add(btn)
                Next
            Else
                pnlButtons.Visible = False
                btnWarning.Visible = True
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
        Finally
            ' Focus goes to the default button whether loading succeeded or failed.
            btnDefault.Focus()
        End Try
    End Sub

    Private Sub btnClick(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim cmd As Button = DirectCast(sender, Button)
            Dim type As BarCodeType = DirectCast(cmd.Tag, BarCodeType)
            ' btnDefault_Click writes 0 and 0 into these same two values, so the caller sees
            ' either the picked type's numbers or zeros.
            Current.BarCodeStartPosition = type.StartPosition
            Current.BarCodeLength = type.Length
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub frmSelectUserDefinedBarCodeTypes_Closing(ByVal sender As Object, ByVal e As CancelEventArgs) Handles Me.Closing
        Try
            ' Counting down keeps the indexes valid, since disposing a button removes it from the
            ' panel's Controls collection.
            For i As Integer = pnlButtons.Controls.Count - 1 To 0 Step -1
                Dim btn As Object = pnlButtons.Controls(i)
                RemoveHandler DirectCast(btn, Button).Click, AddressOf btnClick
                DirectCast(btn, Button).Dispose()
            Next
        Catch
        End Try
    End Sub

#End Region

#Region "Standard Buttons"

    Private Sub frmSelectUserDefinedBarCodeTypes_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyUp
        Try
            If e.KeyCode = Keys.F14 Then btnDefault_Click(Me, New System.EventArgs)
            If e.KeyCode = Keys.F15 Then btnBack_Click(Me, New System.EventArgs)
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnDefault_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDefault.Click
        Try
            Current.BarCodeStartPosition = 0
            Current.BarCodeLength = 0
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
        End Try
    End Sub

#End Region

End Class
End Namespace
