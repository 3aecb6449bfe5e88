' Lets the operator pick a goods receipt by scanning its barcode, then opens that receipt in its
' own dialog. The constructor subscribes to the shared scanner event and switches the scanner on.
' Each scan is turned into a numeric ID, looked up through the web service, and either opens
' frmPrijemka or shows a warning with an error tone. While a child dialog is open, this form
' detaches its scan handler and drops TopMost. Afterwards it restores both and re-activates the
' scanner. Closing the form always detaches the handler.
Imports VELVALOR.DataTerminal.Core.AXControls
Imports VELVALOR.DataTerminal.Core.Hardware.Scanner
Imports VELVALOR.DataTerminal.Core.Strings
Imports VELVALOR.DataTerminal.Core.Hardware

Namespace Core.Forms
Partial Public Class frmSelectPrijemka
    Inherits System.Windows.Forms.Form

#Region "New"

    Public Sub New()

        MyBase.New()

        Try
            'Toto volání je vyžadováno návrhářem.
            InitializeComponent()
            ' Lets pending window messages, such as painting, run right after the designer builds
            ' the controls.
            Application.DoEvents()
            ' The KeyPreview property permits the form to 
            ' intercept KeyDown events.
            Me.KeyPreview = True

            btnWarning.SetButtonStyle(ButtonOwn.Style.Center)
            btnWarning.Visible = False

            btnUzivatel.Text = Current.AppSettings.UserName

            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
            Current.BarCodeScanner.ScannerActivate = True

        Catch ex As Exception
            ' An exception here skips the remaining setup, so the scan handler may never be
            ' attached.
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Barcode scanner"

    Private Sub Barcode_BarCodeScanner(ByVal Code As BarCodeData)
        Try

            Dim cid As Long

            Try
                ' Clears a warning left by an earlier scan, and Refresh repaints before the slower
                ' web service call.
                btnWarning.Visible = False
                Me.Refresh()

                ' Extracts the receipt ID from the raw scanned text, using the position configured
                ' for receipts.
                cid = GetIDFromBarCodeStringLong(Code.Original, Current.AppSettings.PozicePrijemka)
                Dim response As GetPrijemkaResponse
                response = Current.WebService.GetPrijemka(Current.AppSettings.WebServicePassword, cid)

                ' Any status other than OK counts as an invalid receipt code. The operator sees a
                ' warning button and hears an error tone, and can simply scan again.
                Select Case response.Status

                    Case StatusInfo.OK
                        RunPrijem(response.Prijemka.Doklad)
                    Case Else
                        btnWarning.Text = "!!! Neplatný kód příjemky !!!"
                        btnWarning.Visible = True
                        VELVALOR.DataTerminal.Core.Hardware.Sound.PlayWavTone(VELVALOR.DataTerminal.Core.Hardware.Sound.SoundType.Error)

                End Select

            Catch ex As Exception
                [Error].Show(ex.ToString)
                Exit Sub
            End Try

        Finally
            ' Runs after every scan, including the error and Exit Sub paths, so the scanner is
            ' always switched back on.
            Current.BarCodeScanner.ScannerActivate = True
        End Try
    End Sub

#End Region

#Region "Close Form"

    Private Sub CloseForm()
        Try
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

#End Region


#Region "Closing"

    Private Sub frmSelectPrijemka_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try
            ' The scanner object is shared and outlives this form, so without this the closed form
            ' would still receive scans.
            RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner

        Catch ex As Exception
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub


#End Region


#Region "Key Up"

    Private Sub frmSelectPrijemka_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            ' F15 acts as the hardware back key and behaves exactly like the Zpet button.
            If e.KeyCode = System.Windows.Forms.Keys.F15 Then
                btnZpet_Click(Me, New System.EventArgs)
            End If
        Catch ex As Exception
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Menu"

    Private Sub mnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

#End Region

#Region "Run prijem"
    Private Sub RunPrijem(ByVal IDPrijemka As Long)
        ' Detached so that scans made inside the receipt dialog are not also handled here.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        VELVALOR.DataTerminal.Core.Hardware.Sound.PlayWavTone(VELVALOR.DataTerminal.Core.Hardware.Sound.SoundType.OK)
        Me.TopMost = False
        Try
            Dim frm As New frmPrijemka(IDPrijemka)
            frm.ShowDialog()
            frm.Dispose()
        Finally
            Me.TopMost = True
            AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        End Try
        Current.BarCodeScanner.ScannerActivate = True
    End Sub

#End Region


#Region "Scan Operator ID"

    Private Sub btnUzivatel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUzivatel.Click
        Dim frm As frmScanUserID
        Dim dg As DialogResult

        btnWarning.Visible = False

        ' Scans inside the user ID dialog must not be read as receipt codes, so the handler is off
        ' until it closes.
        RemoveHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner

        Me.TopMost = False
        frm = New frmScanUserID
        dg = frm.ShowDialog
        frm.Dispose()

        ' The displayed user name changes only when the dialog confirms with OK. A cancelled
        ' dialog leaves the old name.
        If dg = DialogResult.OK Then btnUzivatel.Text = Current.AppSettings.UserName

        Me.TopMost = True

        AddHandler Current.BarCodeScanner.BarCodeScanner, AddressOf Barcode_BarCodeScanner
        Current.BarCodeScanner.ScannerActivate = True


    End Sub

#End Region

#Region "Zpet"

    Private Sub btnZpet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnZpet.Click
        Try

            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Me.Close()

        Catch ex As Exception
            [Error].Show(ex.ToString)
            Exit Sub
        End Try
    End Sub

#End Region
End Class
End Namespace
