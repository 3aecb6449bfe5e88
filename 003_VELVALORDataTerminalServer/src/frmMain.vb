' Hosts a WCF service over basic HTTP from a Windows form, started and stopped by two buttons.
' Settings loaded in the constructor supply the listen address and port. The start handler builds
' and opens a ServiceHost kept in a field, and the stop handler closes that same host. Button
' enabling keeps calls in start-then-stop order.
Imports VELVALOR.DataTerminal.Server.Core.Settings
Imports VELVALOR.DataTerminal.Server.WCFService
Imports System.ServiceModel
Imports System.ServiceModel.Description


Public Class frmMain
    Dim iselfHost As ServiceHost
    Dim iAppSettings As AppSettings
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        iAppSettings = UI.LoadAppSettings()

        ' Stop is unreachable until a host has opened successfully.
        btnZastavit.Enabled = False

        txtUri.Visible = False
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnSpustit.Click

        Try

            Dim baseAddress As New Uri("http://" & iAppSettings.ListenIPAdress & ":" & iAppSettings.ListenTCPPort & "/APSIWCFService/")

            iselfHost = New ServiceHost(GetType(APSIWCFService), baseAddress)

            Dim binding As New BasicHttpBinding()

            binding.ReceiveTimeout = New TimeSpan(0, 5, 0)

            binding.SendTimeout = New TimeSpan(0, 5, 0)

            binding.MaxBufferSize = Int32.MaxValue

            binding.MaxReceivedMessageSize = Int32.MaxValue

            ' The empty relative address places the endpoint at the base address itself.
            iselfHost.AddServiceEndpoint(GetType(IAPSIWCFService), binding, "")


            ' Enable metadata publishing over HTTP GET.
            Dim smb As New ServiceMetadataBehavior()

            smb.HttpGetEnabled = True

            iselfHost.Description.Behaviors.Add(smb)

            iselfHost.Open()

            txtUri.Text = baseAddress.ToString
            txtUri.Visible = True

            btnSpustit.Enabled = False
            btnZastavit.Enabled = True

        Catch ex As Exception
            ' Abort tears down a host that failed mid-open without the graceful close that could
            ' throw again.
            If iselfHost IsNot Nothing Then iselfHost.Abort()
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub btnZastavit_Click(sender As Object, e As EventArgs) Handles btnZastavit.Click
        Try

            txtUri.Visible = False

            iselfHost.Close()

            btnSpustit.Enabled = True
            btnZastavit.Enabled = False

        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
