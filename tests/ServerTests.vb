Imports System.ServiceModel
Imports VELVALOR.DataTerminal.Server.WCFService
Imports VELVALOR.DataTerminal.Server.WCFService.Enums

Public Class ServerTests

    ' The settings screen's connection test: a wrong or blank password is refused before any
    ' database access, and the answer still carries the server's version.
    <Theory>
    <InlineData("spatne")>
    <InlineData("  ")>
    Public Sub GetTestData_SpatneHeslo_VraciWebServicePasswordFailedSVerzi(HesloKlienta As String)
        Using s As New TestServer
            Dim r = s.Sluzba.GetTestData(HesloKlienta)
            Assert.Equal(TestStatusInfo.WebServicePasswordFailed, r.Status)
            Assert.Equal("WebServicePasswordFailed", r.ErrorText)
            Assert.Equal(Reflection.Assembly.GetEntryAssembly().GetName().Version.ToString, r.Version)
            ' The terminal reads BarCodeTypes.Length, so a refused call still gives an empty list.
            Dim t = s.Sluzba.GetBarCodeTypes(HesloKlienta)
            Assert.Equal(StatusInfo.WebServicePasswordFailed, t.Status)
            Assert.Empty(t.BarCodeTypes)
        End Using
    End Sub

    ' 003: "Spustit WCF" opens the host at the address in config.cfg and shows it, "Zastavit WCF"
    ' closes it, and it starts again.
    <Fact>
    Public Sub frmMain_SpustiZastaviASpustiZnovuHost()
        Dim Port = VolnyPort()
        ZapisConfig(Port)
        Using frm As New VELVALOR.DataTerminal.Server.frmMain
            frm.Show()
            Dim Host = Function() CType(frm.GetType().GetField("iselfHost", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(frm), ServiceHost)
            For i = 1 To 2
                CType(frm.Controls("btnSpustit"), Windows.Forms.Button).PerformClick()
                Assert.Equal(CommunicationState.Opened, Host().State)
                Assert.True(frm.Controls("txtUri").Visible)
                Assert.Equal("http://127.0.0.1:" & Port & "/APSIWCFService/", frm.Controls("txtUri").Text)
                Assert.Contains("GetTestData", New Net.WebClient().DownloadString("http://127.0.0.1:" & Port & "/APSIWCFService/?wsdl"))

                CType(frm.Controls("btnZastavit"), Windows.Forms.Button).PerformClick()
                Assert.Equal(CommunicationState.Closed, Host().State)
                Assert.False(frm.Controls("txtUri").Visible)
                Assert.True(frm.Controls("btnSpustit").Enabled)
            Next
        End Using
    End Sub
End Class
