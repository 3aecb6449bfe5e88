Imports VELVALOR.DataTerminal
Imports VELVALOR.DataTerminal.Core

Public Class ClientTests

    ' The settings screen's connection test: the terminal's own client against the service gets
    ' the same answer as a WCF channel, and a wrong password gives WebServicePasswordFailed.
    <Fact>
    Public Sub GetTestData_PresKlientaTerminalu()
        Using s As New TestServer
            Dim Klient As New APSIWCFServiceClient(New ServiceModel.BasicHttpBinding, New ServiceModel.EndpointAddress(s.Adresa))
            For Each h In {"spatne", Heslo}
                Dim r = Klient.GetTestData(h), o = s.Sluzba.GetTestData(h)
                Assert.Equal(o.Status.ToString, r.Status.ToString)
                Assert.Equal({o.ErrorText, o.Version, o.VELVALORDirectory, o.VELVALORLicenceOwner}, {r.ErrorText, r.Version, r.VELVALORDirectory, r.VELVALORLicenceOwner})
            Next
            Assert.Equal(TestStatusInfo.WebServicePasswordFailed, Klient.GetTestData("spatne").Status)
            Assert.False(String.IsNullOrEmpty(Klient.GetTestData("spatne").Version))
        End Using
    End Sub

    ' Every operation's request and reply wrapper reaches the service and comes back: with a wrong
    ' password each one answers WebServicePasswordFailed through the terminal's client.
    <Fact>
    Public Sub VsechnyOperace_SpatneHeslo_PresKlientaTerminalu()
        Using s As New TestServer
            Dim Klient As IAPSIWCFService = New APSIWCFServiceClient(APSIWCFServiceClient.CreateDefaultBinding, New ServiceModel.EndpointAddress(s.Adresa))
            For Each m In GetType(IAPSIWCFService).GetMethods
                Dim Argumenty = m.GetParameters.Select(Function(p) If(p.ParameterType Is GetType(String), "spatne",
                    If(p.ParameterType.IsEnum, [Enum].GetValues(p.ParameterType).GetValue(0), Activator.CreateInstance(p.ParameterType)))).ToArray
                Dim r As Object = m.Invoke(Klient, Argumenty)
                Assert.True("WebServicePasswordFailed" = r.Status.ToString, m.Name & ": " & r.Status.ToString)
            Next
        End Using
    End Sub

    ' A SOAP fault comes out of Invoke as CFFaultException with the fault's XML.
    <Fact>
    Public Sub Invoke_Fault_HodiCFFaultException()
        Using s As New TestServer
            Dim e = Assert.Throws(Of VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFFaultException)(Function() New NeznamaAkce(s.Adresa).Zavolej())
            Assert.Contains("Fault", e.FaultMessage)
        End Using
    End Sub

    Private Class NeznamaAkce
        Inherits VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of IAPSIWCFService)
        Public Sub New(Adresa As Uri)
            MyBase.New(New ServiceModel.BasicHttpBinding, New ServiceModel.EndpointAddress(Adresa))
        End Sub
        Public Function Zavolej() As GetTestDataResponse1
            Return Invoke(Of GetTestDataRequest, GetTestDataResponse1)(New CFInvokeInfo With {.Action = "http://tempuri.org/IAPSIWCFService/Neznama"}, New GetTestDataRequest(Heslo))
        End Function
    End Class

    ' A line of standard input is one scan: it comes once per ScannerActivate, on the thread that
    ' made the scanner, with Modified cut by the user-defined barcode format.
    <Fact>
    Public Sub Scanner_RadekVstupu_JedenSkenNaAktivaci()
        Console.SetIn(New IO.StringReader("X12345Y" & vbLf & "8591234567890" & vbLf))
        Current.ZebraSettings = New Settings.ZebraSettings
        Current.BarCodeStartPosition = 2 : Current.BarCodeLength = 5
        Dim Skener As New Hardware.Scanner, Kody As New List(Of Hardware.Scanner.BarCodeData), Vlakna As New List(Of Threading.Thread)
        AddHandler Skener.BarCodeScanner, Sub(k)
                                              Vlakna.Add(Threading.Thread.CurrentThread)
                                              Kody.Add(k)
                                          End Sub
        Try
            Skener.InitSymbology()
            For i = 1 To 2
                Skener.ScannerActivate = True
                Dim Konec = Now.AddSeconds(10)
                Do While Kody.Count < i AndAlso Now < Konec
                    Windows.Forms.Application.DoEvents()
                Loop
                Threading.Thread.Sleep(300)
                Windows.Forms.Application.DoEvents()
                Assert.Equal(i, Kody.Count)
            Next
            Assert.Equal({"X12345Y", "12345", "8591234567890", "59123"}, {Kody(0).Original, Kody(0).Modified, Kody(1).Original, Kody(1).Modified})
            Assert.All(Vlakna, Sub(v) Assert.Same(Threading.Thread.CurrentThread, v))
        Finally
            Current.BarCodeStartPosition = 0 : Current.BarCodeLength = 0
            Skener.Dispose()
        End Try
    End Sub

    <Theory>
    <InlineData(0, 0, "ABC123X", "ABC123X")>
    <InlineData(4, 0, "ABC123X", "123X")>
    <InlineData(0, 3, "ABC123X", "ABC")>
    <InlineData(2, 10, "ABC123X", "BC123X")>
    Public Sub BarCodeData_Modified_PodleZacatkuADelky(Zacatek As Integer, Delka As Integer, Kod As String, Ocekavano As String)
        Current.BarCodeStartPosition = Zacatek : Current.BarCodeLength = Delka
        Try
            Assert.Equal(Ocekavano, New Hardware.Scanner.BarCodeData(Kod).Modified)
        Finally
            Current.BarCodeStartPosition = 0 : Current.BarCodeLength = 0
        End Try
    End Sub

    ' The quantity screens split a quantity into the fields either side of "." and join them back.
    <Theory>
    <InlineData(2.5, 2, 5)>
    <InlineData(3, 3, 0)>
    <InlineData(12.25, 12, 25)>
    Public Sub Numeric_RozdeliASpoji(Hodnota As Double, Cela As Integer, Desetinna As Integer)
        Dim d = Numeric.DoubleParser(Hodnota)
        Assert.Equal({CDec(Cela), CDec(Desetinna)}, {d.IntegerPart, d.DecimalPart})
        Assert.Equal(Hodnota, Numeric.GetDouble(d.IntegerPart, d.DecimalPart))
    End Sub
End Class
