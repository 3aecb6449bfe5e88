Imports Mono.Data.Sqlite
Imports VELVALOR.DataTerminal.Server.WCFService.Enums

''' <summary>
''' The NeoShip jobs through a loopback ServiceHost, against the NeoShip stand-in hosted by the test, over
''' the sample database (expedition 1 of invoice 7001, VS 2026001, carrier Česká pošta).
''' </summary>
Public Class NeoShipTests

    ''' <summary>
    ''' Runs Test with the stand-in and a server over a new sample database; returns the database's file.
    ''' </summary>
    Private Shared Function SNeoShipem(Test As Action(Of TestServer), Optional NeoShipPassword As String = "neoship") As String
        Dim Port = VolnyPort()
        Dim Dopravce As New NeoShip.NeoShipServer("http://127.0.0.1:" & Port & "/api/", "velvalor", "neoship")
        Dopravce.Start()
        Dim Db = IO.Path.Combine(IO.Path.GetTempPath, "neoship-" & Guid.NewGuid.ToString("N") & ".db")
        Try
            Using s As New TestServer("VELVALORConnectionString=""Data Source=" & Db & """ NeoShipURL=""http://127.0.0.1:" & Port & "/api"" NeoShipUserName=""velvalor"" NeoShipPassword=""" & NeoShipPassword & """")
                Test(s)
            End Using
        Finally
            Dopravce.Stop()
        End Try
        Return Db
    End Function

    <Fact>
    Public Sub SendBalikDataToNeoShip_OdesleBalikyAStitkyNajdeIDExpediciIVarSymbolem()
        Dim Db = SNeoShipem(Sub(s)
                                ' Not packed yet: NeoShip refuses a package of 0 parcels, field by field.
                                Dim r = s.Sluzba.SendBalikDataToNeoShip(Heslo, 1, True, False, False)
                                Assert.Equal(NeoShipStatusInfo.Error, r.Status)
                                Assert.StartsWith("count_of_packages : ", r.ErrorText)

                                s.Sluzba.AddExpeditionBalik(Heslo, 1, "KRABICE-S", 1.5D, 30, 20, 15, False, True, "")
                                r = s.Sluzba.SendBalikDataToNeoShip(Heslo, 1, True, False, False)
                                Assert.True(NeoShipStatusInfo.OK = r.Status, r.ErrorText)
                                Dim Pdf = Text.Encoding.ASCII.GetString(r.Label)
                                Assert.StartsWith("%PDF-", Pdf)
                                Assert.Contains("(Stavebniny Horak)", Pdf)
                                Assert.Contains("(Ref.: 2026001)", Pdf)

                                For Each Stitek In {s.Sluzba.GetNeoShipPDFLabel_IDExpedice(Heslo, 1, False, False, ""), s.Sluzba.GetNeoShipPDFLabel_VarSymbol(Heslo, "2026001", True, False, "")}
                                    Assert.True(NeoShipStatusInfo.OK = Stitek.Status, Stitek.ErrorText)
                                    Assert.Contains("(Stavebniny Horak)", Text.Encoding.ASCII.GetString(Stitek.File))
                                Next
                                ' GLS forces the GLS shipper, which has no package of this expedition.
                                Assert.Equal(NeoShipStatusInfo.PDFLabelError, s.Sluzba.GetNeoShipPDFLabel_VarSymbol(Heslo, "2026001", True, True, "").Status)
                            End Sub)
        ' The expedition records the shipment: sent (1), the carrier and NeoShip's package id. (Own thread: Mono's
        ' WCF leaves a completed TransactionScope on the thread that closed the host, and SQLite's Open fails there.)
        Assert.Equal("1|Ceska_Posta|1", Task.Factory.StartNew(Function()
                                                                  Using Cn As New SqliteConnection("Data Source=" & Db & ";Journal Mode=WAL"), Cm As New SqliteCommand("SELECT dopr_stav||'|'||dopravce||'|'||shipmentid FROM EXPED_HL WHERE AI=1", Cn)
                                                                      Cn.Open()
                                                                      Return Cm.ExecuteScalar()
                                                                  End Using
                                                              End Function, TaskCreationOptions.LongRunning).Result)
    End Sub

    <Fact>
    Public Sub NeoShip_SpatneHesloNeznamaExpediceATokenError()
        SNeoShipem(Sub(s)
                       Assert.Equal(NeoShipStatusInfo.WebServicePasswordFailed, s.Sluzba.SendBalikDataToNeoShip("spatne", 1, True, False, True).Status)
                       Dim r = s.Sluzba.SendBalikDataToNeoShip(Heslo, 999, True, False, True)
                       Assert.Equal(NeoShipStatusInfo.Error, r.Status)
                       Assert.Equal("Expedice Not found", r.ErrorText)
                       ' The stand-in refuses the configured NeoShip password.
                       Assert.Equal(NeoShipStatusInfo.TokenError, s.Sluzba.SendBalikDataToNeoShip(Heslo, 1, True, False, True).Status)
                       Assert.Equal(NeoShipStatusInfo.TokenError, s.Sluzba.GetNeoShipPDFLabel_VarSymbol(Heslo, "2026001", True, False, "").Status)
                   End Sub, "spatne")
    End Sub

End Class
