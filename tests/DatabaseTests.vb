Imports Mono.Data.Sqlite
Imports VELVALOR.DataTerminal.Server.WCFService
Imports VELVALOR.DataTerminal.Server.WCFService.Enums

''' <summary>
''' The service's database jobs through a loopback ServiceHost, each over its own SQLite file made
''' from the service's schema.sql with the test's rows.
''' </summary>
Public Class DatabaseTests

    ' Mono's WCF leaves a completed TransactionScope on the thread that opened and closed a host, and
    ' SqliteConnection.Open then throws there, so the test's own database work runs on a thread of its own.
    Private Shared Function Mimo(Of T)(Prace As Func(Of T)) As T
        ' LongRunning makes the default scheduler start a dedicated thread instead of using the
        ' pool, so the work never runs on the calling thread. Result blocks until the work ends
        ' and rethrows any failure wrapped in an AggregateException.
        Return Task.Factory.StartNew(Prace, TaskCreationOptions.LongRunning).Result
    End Function

    ''' <summary>
    ''' Each call makes a new file, so no two tests share rows. The schema script and all given
    ''' statements go to SQLite as one command text. With no rows, Join gives an empty string and
    ''' only the schema runs.
    ''' </summary>
    Private Shared Function Databaze(ParamArray Radky() As String) As String
        ' The "N" format writes the GUID as 32 hex digits with no hyphens, which keeps the file
        ' name unique and free of separators.
        Dim Soubor = IO.Path.Combine(IO.Path.GetTempPath, "velvalor-" & Guid.NewGuid.ToString("N") & ".db")
        Mimo(Function()
                 ' The schema is read from the service assembly's embedded resources, so each test
                 ' builds the same tables the service expects.
                 Using Cn As New SqliteConnection("Data Source=" & Soubor), Schema As New IO.StreamReader(GetType(APSIWCFService).Assembly.GetManifestResourceStream("schema.sql"))
                     Cn.Open()
                     ' The affected-row count is returned only because Mimo takes a Func(Of T);
                     ' the caller ignores it.
                     Using Cm As New SqliteCommand(Schema.ReadToEnd & String.Join(";" & vbLf, Radky), Cn) : Return Cm.ExecuteNonQuery() : End Using
                 End Using
             End Function)
        ' The path is the test's handle on the database: it is passed to Server and later to
        ' Hodnota to read the results back.
        Return Soubor
    End Function

    ''' <summary>
    ''' Dalsi is appended after a space to carry extra settings, such as the export folder in the
    ''' CSV test.
    ''' </summary>
    Private Shared Function Server(Soubor As String, Optional Dalsi As String = "") As TestServer
        ' The connection string is wrapped in doubled quotes, so it stays one quoted value inside
        ' the larger settings string.
        Return New TestServer("VELVALORConnectionString=""Data Source=" & Soubor & """ " & Dalsi)
    End Function

    ''' <summary>
    ''' This reads one value back from a test database after or between service calls. ExecuteScalar
    ''' returns the first column of the first row, and SQLite integers come back as Int64. That is
    ''' why the assertions compare against CLng values and 0L.
    ''' </summary>
    Private Shared Function Hodnota(Soubor As String, Sql As String) As Object
        Return Mimo(Function()
                        ' The connection asks for WAL journal mode.
                        Using Cn As New SqliteConnection("Data Source=" & Soubor & ";Journal Mode=WAL"), Cm As New SqliteCommand(Sql, Cn)
                            Cn.Open()
                            Return Cm.ExecuteScalar()
                        End Using
                    End Function)
    End Function

    <Fact>
    Public Sub GetTestData_VraciFirmuZVARIAB()
        ' The stored firm name ends in two spaces.
        Using s = Server(Databaze("INSERT INTO VARIAB (FIRMA1) VALUES ('Sklad Test s.r.o.  ')"))
            Dim r = s.Sluzba.GetTestData(Heslo)
            Assert.Equal(TestStatusInfo.OK, r.Status)
            ' The expected name has no trailing spaces, so GetTestData trims the value.
            Assert.Equal("Sklad Test s.r.o.", r.VELVALORLicenceOwner)
        End Using
    End Sub

    ' The EAN and the set's receipt barcode both find the product with its stock, shelf, set and open orders.
    <Fact>
    Public Sub GetProductsInfo2_NajdeZboziPodleEANISady()
        ' The SKLAD row is inserted by position. Its values after the code and producer number are
        ' stock 1, name, variant, price, shelf, and then the three quantities asserted below.
        ' DODAL 20 links the row to the VYROBCI, BARCODE, DODBALKODY and OBJED_PL rows.
        Using s = Server(Databaze("INSERT INTO SKLAD VALUES ('SRB-4X40', 20, 1, 'Šrouby', '4x40', 89.5, 'B-02', 120, 20, 100)",
                                  "INSERT INTO VYROBCI VALUES (20, 'Beta')", "INSERT INTO BARCODE VALUES ('SRB-4X40', 20, '8590000000024')",
                                  "INSERT INTO DODBALKODY VALUES ('SRB-4X40', 20, 'K10', 'sada1', 'sada1pr')",
                                  "INSERT INTO OBJED_PL (ID, HL_AI, JKPOV, DODAL, DATUM) VALUES ('O1', 1, 'SRB-4X40', 20, '2026-12-01')"))
            ' The second code is the set's receipt barcode, stored in lower case and given here
            ' padded with spaces. The lookup therefore trims and ignores case.
            For Each Kod In {"8590000000024", " SADA1PR "}
                ' The 1 matches the third value of the inserted SKLAD row.
                Dim r = s.Sluzba.GetProductsInfo2(Heslo, 1, Kod)
                Assert.Equal(StatusInfo.OK, r.Status)
                Dim p = Assert.Single(r.ProductInfos)
                ' Vyrobce is the VYROBCI name found through the producer number 20.
                Assert.Equal({"SRB-4X40", "Beta", "Šrouby", "B-02"}, {p.JKPOV, p.Vyrobce, p.Nazev, p.Regal})
                Assert.Equal({89.5D, 120D, 20D, 100D}, {p.CenaPult, p.Stav, p.Rezervace, p.Dispozice})
                ' The set's receipt code comes back in upper case, although it is stored as lower
                ' case.
                Assert.Equal("SADA1PR", Assert.Single(p.Sada).CarovyKod_Prijem)
                ' The single OBJED_PL row for the same product and producer is enough to set
                ' MaObjednavky.
                Assert.True(p.MaObjednavky)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub UpdateSkladRegal_ZmeniRegalAZapiseHistorii()
        ' The product has two SKLAD rows that differ only in stock number, so the update must be
        ' limited to the stock it is given.
        Dim Db = Databaze("INSERT INTO SKLAD (JKPOV, DODAL, SKLAD, REGAL) VALUES ('VRT-100', 10, 1, 'A-01'), ('VRT-100', 10, 2, 'Z-09')")
        Using s = Server(Db)
            ' The arguments are the user 7, the user's name, the PC name, the product code in
            ' lower case, producer 10, stock 1, the new shelf padded with spaces, and the old
            ' shelf. The lower-case code still matches the upper-case row.
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateSkladRegal(Heslo, 7, "Jan", "PC1", "vrt-100", 10, 1, " C-03 ", "A-01").Status)
        End Using
        ' The database is read back only after the host is disposed. The new shelf was stored
        ' trimmed.
        Assert.Equal("C-03", Hodnota(Db, "SELECT REGAL FROM SKLAD WHERE SKLAD=1"))
        ' The stock 2 row keeps its shelf.
        Assert.Equal("Z-09", Hodnota(Db, "SELECT REGAL FROM SKLAD WHERE SKLAD=2"))
        ' The history row keeps the product code exactly as it was passed, in lower case. The last
        ' field, zapis IS NOT NULL, yields 1 when a write time was stored.
        Assert.Equal("7|Jan|PC1|ZMENAPOZICE|SKLAD|Nová pozice : C-03 Původní : A-01|1|vrt-100|10|1",
                     Hodnota(Db, "SELECT uzivatel||'|'||uziv_jmeno||'|'||nazev_pc||'|'||akce||'|'||db_tabulka||'|'||popis||'|'||sklad||'|'||jkpov||'|'||dodal||'|'||(zapis IS NOT NULL) FROM HISTORIE"))
    End Sub

    ' The list and detail of an expedition ready for preparation, its status and the manual checks of its lines.
    <Fact>
    Public Sub Expedice_SeznamDetailStavAKontrolaRucne()
        ' Header 7 has PRIPR_STAV 2 and header 8 has 1, and only header 7 should be listed. E1 and
        ' E2 have quantities 1 and 2. The two BARCODE rows for E1's product differ only in case.
        Dim Db = Databaze("INSERT INTO EXPED_HL (AI, K_DOKLAD, K_DRUH, FIRMA, PRIPR_STAV) VALUES (7, 70, 'OBJ', 'Horák', 2), (8, 80, 'OBJ', 'Kovář', 1)",
                          "INSERT INTO EXPED_PL (ID, HL_AI, JKPOV, DODAL, MNOZSTVI, SKLAD) VALUES ('E1', 7, 'VRT-100', 10, 1, 1), ('E2', 7, 'SRB-4X40', 20, 2, 1)",
                          "INSERT INTO BARCODE VALUES ('vrt-100', 10, '111'), ('VRT-100', 10, '222')",
                          "INSERT INTO DODBALKODY VALUES ('SRB-4X40', 20, 'K10', 'S1', 'S1P')")
        Using s = Server(Db)
            Dim l = s.Sluzba.GetExpeditonsList(Heslo)
            ' The list identifies the expedition by its K_DOKLAD, 70, while the update calls
            ' further down use its AI, 7.
            Assert.Equal(70, Assert.Single(l.Expeditions).IDDoklad)
            ' PocetKusu is the sum of the line quantities: 1 + 2 = 3.
            Assert.Equal(3D, l.Expeditions(0).PocetKusu)
            Assert.Equal("Horák", s.Sluzba.GetExpedition(Heslo, 70).Expedition.Firma)
            Dim d = s.Sluzba.GetExpeditionDetails(Heslo, 70)
            Assert.Equal(StatusInfo.OK, d.Status)
            ' Both barcodes are returned, so the barcode match ignores case. They are sorted
            ' before comparing because the service's order is not asserted.
            Assert.Equal({"111", "222"}, d.ExpeditionItems.First(Function(i) i.IDDB = "E1").BarCodes.OrderBy(Function(b) b))
            ' The one DODBALKODY row gives E2 two Sady entries.
            Assert.Equal(2, d.ExpeditionItems.First(Function(i) i.IDDB = "E2").Sady.Count)

            ' The arguments are AI 7, user 5, and the status to set.
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateExpeditionPripravaStatus(Heslo, 7, 5, ExpeditionPripravaStatus.ExpeditionInProgress).Status)
            ' Setting in-progress stores PRIPR_STAV 3, stores user 5 in PRIPRAVUJE, and fills in
            ' PRIPRSTART.
            Assert.Equal("3|5|1", Hodnota(Db, "SELECT pripr_stav||'|'||pripravuje||'|'||(priprstart IS NOT NULL) FROM EXPED_HL WHERE AI=7"))
            ' At PRIPR_STAV 3 the expedition is no longer offered, so GetExpedition now answers
            ' NotFound for 70.
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetExpedition(Heslo, 70).Status)

            ' The status of this call is not checked. Its effect shows in the query below, after
            ' E2 has been overridden.
            s.Sluzba.SetExpediceKontrolaRucneVsechnyPolozky(Heslo, 7, True)
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateExpedicePolozkaKontrolaRucne(Heslo, "E2", False).Status)
            ' The ordered subquery makes group_concat list E1 before E2. kontrola_r reads 1 for
            ' set and 0 for cleared.
            Assert.Equal("E1:1 E2:0", Hodnota(Db, "SELECT group_concat(id||':'||kontrola_r, ' ') FROM (SELECT * FROM EXPED_PL ORDER BY id)"))
        End Using
    End Sub

    <Fact>
    Public Sub SetDokladBarva_ObarviHlavickuPolozkyAPolozku()
        ' E2 belongs to header 8, which has no row, so colouring header 7's lines must leave E2
        ' alone.
        Dim Db = Databaze("INSERT INTO PRIJ_HL (DOKLAD) VALUES (30)", "INSERT INTO PRIJ_PL (ID, DOKLAD) VALUES ('P1', 30), ('P2', 30)",
                          "INSERT INTO EXPED_HL (AI) VALUES (7)", "INSERT INTO EXPED_PL (ID, HL_AI) VALUES ('E1', 7), ('E2', 8)")
        Using s = Server(Db)
            ' The expedition header is chosen by AI 7 and the receipt header by DOKLAD 30.
            Assert.Equal(StatusInfo.OK, s.Sluzba.SetDokladBarva(Heslo, DokladyBarva.Expedice, 7, Barva.Cervena).Status)
            Assert.Equal(StatusInfo.OK, s.Sluzba.SetDokladPolozkyBarva(Heslo, DokladyBarva.Expedice, 7, Barva.Zluta).Status)
            Assert.Equal(StatusInfo.OK, s.Sluzba.SetDokladBarva(Heslo, DokladyBarva.Prijemka, 30, Barva.Fialova).Status)
            ' A single receipt line is chosen by its ID. P1 is not touched.
            Assert.Equal(StatusInfo.OK, s.Sluzba.SetDokladPolozkaBarva(Heslo, DokladyBarva.Prijemka, "P2", Barva.ZelenaTmava).Status)
        End Using
        ' barva comes back as Int64, so each enum value is compared through CLng.
        Assert.Equal(CLng(Barva.Cervena), Hodnota(Db, "SELECT barva FROM EXPED_HL"))
        ' E2 reads 0 without ever being set, so the line colour reaches only lines whose HL_AI is
        ' 7.
        Assert.Equal(CLng(Barva.Zluta) & ",0", Hodnota(Db, "SELECT group_concat(barva) FROM (SELECT * FROM EXPED_PL ORDER BY id)"))
        Assert.Equal(CLng(Barva.Fialova), Hodnota(Db, "SELECT barva FROM PRIJ_HL"))
        Assert.Equal("0," & CLng(Barva.ZelenaTmava), Hodnota(Db, "SELECT group_concat(barva) FROM (SELECT * FROM PRIJ_PL ORDER BY id)"))
    End Sub

    ' A receipt with its lines and the open orders waiting for its goods, checked off by hand.
    <Fact>
    Public Sub Prijemka_CteniObjednavkyAKontrola()
        ' o1 and o2 are open (UC_DOKLAD 0) and each matches one of the receipt's products. o3 is
        ' booked to document 99 and must be left out.
        Dim Db = Databaze("INSERT INTO PRIJ_HL (DOKLAD, DAVKA, PARTNER, FIRMA) VALUES (30, 'D1', 600, 'Alfa')",
                          "INSERT INTO PRIJ_PL (ID, DOKLAD, JKPOV, DODAL, MNOZSTVI) VALUES ('P1', 30, 'VRT-100', 10, 3), ('P2', 30, 'KLA-1', 10, 2)",
                          "INSERT INTO BARCODE VALUES ('VRT-100', 10, '111')", "INSERT INTO OBJED_HL (AI, FIRMA) VALUES (1, 'Horák')",
                          "INSERT INTO OBJED_PL (ID, HL_AI, OBJEDNAVKA, JKPOV, DODAL, OBJEDNANO, DATUM, UC_DOKLAD) VALUES " &
                          "('o2', 1, 'OB1', 'VRT-100', 10, 2, '2026-12-02', 0), ('o1', 1, 'OB1', 'KLA-1', 10, 1, '2026-12-01', 0), ('o3', 1, 'OB1', 'VRT-100', 10, 5, '2026-11-01', 99)")
        Using s = Server(Db)
            Dim h = s.Sluzba.GetPrijemka(Heslo, 30).Prijemka
            ' PocetKusu is 3 + 2 = 5. It is turned into text so all three values fit in one String
            ' array.
            Assert.Equal({"D1", "Alfa", "5"}, {h.Davka, h.Firma, h.PocetKusu.ToString})
            Dim d = s.Sluzba.GetPrijemkaDetails(Heslo, 30)
            Assert.Equal(2, d.PrijemkaItems.Count)
            Assert.Equal("111", Assert.Single(d.PrijemkaItems.First(Function(i) i.IDDB = "P1").BarCodes))
            Dim o = s.Sluzba.GetPrijemkaObjednavky(Heslo, 30)
            ' The order IDs come back in upper case, with o3 excluded. o1 has both the earlier
            ' date and the lower ID, so this does not show which of the two sets the order.
            Assert.Equal({"O1", "O2"}, o.Objednavky.Select(Function(x) x.OBJED_PL_ID))
            ' Firma comes from OBJED_HL through HL_AI 1.
            Assert.Equal("Horák", o.Objednavky(0).Firma)

            s.Sluzba.SetPrijemkaKontrolaRucneVsechnyPolozky(Heslo, 30, True)
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdatePrijemkaPolozkaKontrolaRucne(Heslo, "P2", False).Status)
            ' As with expeditions, the per-line call overrides the all-lines flag only for P2.
            Assert.Equal("P1:1 P2:0", Hodnota(Db, "SELECT group_concat(id||':'||kontrola_r, ' ') FROM (SELECT * FROM PRIJ_PL ORDER BY id)"))
        End Using
    End Sub

    ' A pre-receipt read, booked (delivered and damaged quantities add up), checked and cleared.
    <Fact>
    Public Sub PredPrijemka_CteniZapisAVymazani()
        ' Header 40 expects 50 + 5. Header 41 has one line whose code is in lower case and whose
        ' OCEKAVANO is NULL. Its barcode row uses the upper-case code.
        Dim Db = Databaze("INSERT INTO PREDP_HL (DOKLAD, FIRMA, PRIJEMKA) VALUES (40, 'Beta', 0)",
                          "INSERT INTO PREDP_PL (ID, DOKLAD, JKPOV, DODAL, OCEKAVANO) VALUES ('Q1', 40, 'SRB-4X40', 20, 50), ('Q2', 40, 'KLA-1', 10, 5)",
                          "INSERT INTO PREDP_HL (DOKLAD, FIRMA) VALUES (41, 'Gama')", "INSERT INTO PREDP_PL (ID, DOKLAD, JKPOV, DODAL, OCEKAVANO) VALUES ('Q3', 41, 'kla-2', 10, NULL)",
                          "INSERT INTO BARCODE VALUES ('KLA-2', 10, '8590000000048')")
        Using s = Server(Db)
            ' PocetKusu is the sum of OCEKAVANO over the header's lines: 50 + 5 = 55.
            Assert.Equal(55D, s.Sluzba.GetPredPrijemka(Heslo, 40).PredPrijemka.PocetKusu)
            Dim d = s.Sluzba.GetPredPrijemkaDetails(Heslo, 40)
            ' The lines are sorted by ID before comparing, because the service's order is not
            ' asserted.
            Assert.Equal({50D, 5D}, d.PredPrijemkaItems.OrderBy(Function(i) i.IDDB).Select(Function(i) i.Ocekavano))
            ' A line with its code in lower case and no expected quantity: with its barcode, expecting 0.
            Dim q = Assert.Single(s.Sluzba.GetPredPrijemkaDetails(Heslo, 41).PredPrijemkaItems)
            ' CStr turns the expected quantity into "0" so it sits in one String array with the
            ' code and the barcode.
            Assert.Equal({"KLA-2", "0", "8590000000048"}, {q.JKPOV, CStr(q.Ocekavano), Assert.Single(q.BarCodes)})
            ' The last argument, 3, is the user who is stored on the line.
            s.Sluzba.UpdatePredPrijemkaPolozka(Heslo, "Q1", PredPrijemkaTypZapisu.Dodano, 2.5, 3)
            ' Dodano adds to the stored amount instead of replacing it: 2.5 + 2 = 4.5.
            s.Sluzba.UpdatePredPrijemkaPolozka(Heslo, "Q1", PredPrijemkaTypZapisu.Dodano, 2, 3)
            ' Poskozeno is kept apart from Dodano, so this 1 leaves dodano at 4.5.
            s.Sluzba.UpdatePredPrijemkaPolozka(Heslo, "Q1", PredPrijemkaTypZapisu.Poskozeno, 1, 3)
            s.Sluzba.UpdatePredPrijemkaPolozkaKontrolaRucne(Heslo, "Q1", True)
            Assert.Equal("4.5|1|3|1|1", Hodnota(Db, "SELECT dodano||'|'||poskozeno||'|'||user||'|'||kontrola_r||'|'||(zapis IS NOT NULL) FROM PREDP_PL WHERE ID='Q1'"))
            s.Sluzba.SetPredPrijemkaKontrolaRucneVsechnyPolozky(Heslo, 40, True)
            ' Only header 40's lines Q1 and Q2 are marked; Q3, under header 41, stays 0. The sum
            ' is therefore 2.
            Assert.Equal(2L, Hodnota(Db, "SELECT SUM(kontrola_r) FROM PREDP_PL"))
            Assert.Equal(StatusInfo.OK, s.Sluzba.ClearPredPrijemkaData(Heslo, 40).Status)
            ' The clear resets dodano, poskozeno, kontrola_r and user on the header's lines.
            Assert.Equal(0L, Hodnota(Db, "SELECT COUNT(*) FROM PREDP_PL WHERE dodano<>0 OR poskozeno<>0 OR kontrola_r<>0 OR user<>0"))
        End Using
    End Sub

    ' The open order lines of a product (oldest first), a box given to one and the order's lines as text.
    <Fact>
    Public Sub Objednavky_PrirazeniBoxuATextPolozek()
        ' a1 and a2 are open lines for VRT-100 from producer 10. a3 carries UC_DRUH 'FAK'. a4 has
        ' no product. PARTNER 500 leads to the route 'T1' in ADRESAR.
        Dim Db = Databaze("INSERT INTO VYROBCI VALUES (10, 'Alfa')", "INSERT INTO DOPRAVY VALUES (1, 'Česká pošta')", "INSERT INTO ADRESAR VALUES (500, 'T1')",
                          "INSERT INTO OBJED_HL (AI, FIRMA, DOPRAVA) VALUES (1, 'Horák', 1)",
                          "INSERT INTO OBJED_PL (ID, HL_AI, OBJEDNAVKA, PARTNER, JKPOV, DODAL, OBJEDNANO, DATUM, UC_DRUH) VALUES " &
                          "('a2', 1, 'OB1', 500, 'VRT-100', 10, 2, '2026-12-05', ''), ('a1', 1, 'OB1', 500, 'VRT-100', 10, 1, '2026-12-01', ''), " &
                          "('a3', 1, 'OB1', 500, 'VRT-100', 10, 4, '2026-11-01', 'FAK'), ('a4', 1, 'OB1', 500, '', 0, 1, '2026-12-01', '')")
        Using s = Server(Db)
            Dim r = s.Sluzba.GetIdentifikaceZboziObjednavky(Heslo, "VRT-100", 10)
            ' Only a1 and a2 are listed, in upper case. a1, with the earlier date, comes first.
            Assert.Equal({"A1", "A2"}, r.Objednavky.Select(Function(o) o.OBJED_PL_ID))
            ' The transport name is looked up through the header's DOPRAVA 1, and the route number
            ' through the line's PARTNER 500.
            Assert.Equal({"Horák", "Česká pošta", "T1"}, {r.Objednavky(0).Firma, r.Objednavky(0).DopravaNazev, r.Objednavky(0).TrasaCislo})
            ' The stored text date is parsed into a Date.
            Assert.Equal(New Date(2026, 12, 1), r.Objednavky(0).Datum)
            ' The upper-case ID "A2" updates the row stored as 'a2', so the ID match ignores case.
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateObjednavkaPolozkaBox(Heslo, "A2", "BOX-7").Status)
            Assert.Equal("BOX-7", Hodnota(Db, "SELECT BOX FROM OBJED_PL WHERE ID='a2'"))
            Dim t = s.Sluzba.GetObjednavkaPolozkyText(Heslo, 1, True)
            ' Splitting the text on LF must give exactly three pieces.
            Assert.Equal(3, t.Text.Split(CChar(vbLf)).Length)
            ' Quantity 4 belongs to a3, the line booked as FAK. The order's text therefore
            ' includes lines that the open-order list leaves out. The producer is shown by its
            ' VYROBCI name.
            Assert.Contains("VRT-100  Alfa  4 ks", t.Text)
        End Using
    End Sub

    <Fact>
    Public Sub GetInventura_VraciPolozkySeSadami()
        ' I1's code is in lower case, and the DODBALKODY codes for its product are in lower case
        ' too. I2 has no set.
        Using s = Server(Databaze("INSERT INTO BARININV VALUES ('I1', 'srb-4x40', 20, '859a'), ('I2', 'VRT-100', 10, '859b')",
                                  "INSERT INTO DODBALKODY VALUES ('SRB-4X40', 20, 'K10', 's1', 's1p')", "INSERT INTO VYROBCI VALUES (20, 'Beta')"))
            Dim r = s.Sluzba.GetInventura(Heslo)
            Dim i = r.InventuraItems.First(Function(x) x.ID = "I1")
            ' The code, the producer name, the product barcode and both set codes all come back in
            ' upper case.
            Assert.Equal({"SRB-4X40", "BETA", "859A", "S1", "S1P"}, {i.JKPOV, i.Vyrobce, i.CarovyKod_Produkt, i.CarovyKod_Sada, i.CarovyKod_Sada_Prijem})
            ' An item without a set gets an empty string, not Nothing.
            Assert.Equal("", r.InventuraItems.First(Function(x) x.ID = "I2").CarovyKod_Sada)
        End Using
    End Sub

    ' The goods list lands in the export folder; a second file of the same name gets a time suffix.
    <Fact>
    Public Sub WriteCSVData_ZapiseSouborDoExportu()
        ' Each run gets its own export folder, so the checks on file names below see only this
        ' test's files.
        Dim Slozka = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath, "velvalor-csv-" & Guid.NewGuid.ToString("N"))).FullName
        Using s = Server(Databaze(), "APSICSVExportFolder=""" & Slozka & """")
            ' The slash is removed from the requested name, so the file lands directly in the
            ' export folder as seznam.csv.
            Assert.Equal(StatusInfo.OK, s.Sluzba.WriteCSVData(Heslo, "sez/nam.csv", "VRT-100;2").Status)
            ' The name already exists, so this content goes to a new file named with a suffix, and
            ' the first file is kept.
            s.Sluzba.WriteCSVData(Heslo, "seznam.csv", "SRB;1")
        End Using
        Assert.Equal("VRT-100;2", IO.File.ReadAllText(IO.Path.Combine(Slozka, "seznam.csv")))
        ' Assert.Single also checks that exactly one suffixed file was made.
        Assert.Equal("SRB;1", IO.File.ReadAllText(Assert.Single(IO.Directory.GetFiles(Slozka, "seznam_*.csv"))))
    End Sub

    <Fact>
    Public Sub GetUserInfo_VraciJmeno()
        ' The trailing space in the first name is trimmed on return.
        Using s = Server(Databaze("INSERT INTO USER VALUES (1, 'Jan Novák '), (2, 'Petra')"))
            Assert.Equal("Jan Novák", s.Sluzba.GetUserInfo(Heslo, 1).UserInfo.Jmeno)
        End Using
    End Sub

    ' Packing an expedition: its state, package types, packages added with their order numbers and labels, then removed.
    <Fact>
    Public Sub Baleni_StavTypyBalikyAStitky()
        ' FIRMA1 in VARIAB is the sender printed on the labels. The EXPED_KB row is inserted by
        ' position: code, barcode, returnable flag 0, stackable flag 1, weight 0.3, then the sizes
        ' ending in height 15.5.
        Dim Db = Databaze("INSERT INTO VARIAB (FIRMA1) VALUES ('Sklad Test')",
                          "INSERT INTO EXPED_HL (AI, K_DOKLAD, K_DRUH, DOPRAVA, FIRMA, ULICE, PSC, MESTO, P_TELEFON, PRIPR_STAV, BALIC_STAV) VALUES (7, 70, 'FAK', 1, 'Horák', 'Polní 3', '77900', 'Olomouc', '605', 4, 1)",
                          "INSERT INTO EXPED_KB VALUES ('KB1', 'KRABICE', 'Krabice', 'kbs', 0, 1, 0.3, 30, 20, 15.5)")
        Using s = Server(Db)
            ' GetBaleni is looked up by K_DOKLAD 70 and reports the header's AI, 7, as IDExpedice.
            Dim b = s.Sluzba.GetBaleni(Heslo, 70).Baleni
            Assert.Equal({7, 1}, {b.IDExpedice, b.IDDoprava})
            ' PRIPR_STAV 4 reads back as ExpeditionCompleted.
            Assert.Equal(ExpeditionPripravaStatus.ExpeditionCompleted, b.PripravaStatus)
            ' The arguments are AI 7, packer 5, the status, and a package count of 0.
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateExpeditionBaleniStatus(Heslo, 7, 5, ExpeditionBaleniStatus.BaleniInProgress, 0).Status)
            Assert.Equal(ExpeditionBaleniStatus.BaleniInProgress, s.Sluzba.GetBaleni(Heslo, 70).Baleni.BaleniStatus)
            Assert.Equal(5, s.Sluzba.GetBaleni(Heslo, 70).Baleni.Balic)

            Dim t = Assert.Single(s.Sluzba.GetTypyBaliku(Heslo).TypyBaliku)
            ' The stored barcode 'kbs' comes back in upper case.
            Assert.Equal({"KRABICE", "KBS"}, {t.Kod, t.BarCode})
            Assert.Equal({False, True}, {t.VratnyObal, t.Stohovatelne})
            ' The height goes through CDec so both values compare as Decimal.
            Assert.Equal({0.3D, 15.5D}, {t.Vychozi_Vaha, CDec(t.Vychozi_Vyska)})

            For Each Kod In {"KRABICE", "PALETA"}
                ' PALETA has no EXPED_KB row, yet it is accepted, because the package code is not
                ' checked against the package types.
                Assert.Equal(StatusInfo.OK, s.Sluzba.AddExpeditionBalik(Heslo, 7, Kod, 1.25D, 30, 20, 15.5, True, False, "křehké").Status)
            Next
            ' The first package gets por_bal 1. The True and False flags are stored as 1 and 0,
            ' and mark starts at 0.
            Assert.Equal("1|1.25|15.5|1|0|křehké|0", Hodnota(Db, "SELECT por_bal||'|'||kg_brutto||'|'||vyska_cm||'|'||vrat_obal||'|'||stoh||'|'||poznampl||'|'||mark FROM EXPED_BL WHERE kod_baleni='KRABICE'"))
            Assert.Equal({"KRABICE", "PALETA"}, s.Sluzba.GetExpeditionBaliky(Heslo, 7).ExpediceBalikyItems.Select(Function(x) x.Kod))
            Dim st = s.Sluzba.GetBalikyStitky(Heslo, 7).BalikStitekItems
            ' Each label numbers its package out of the total, as "n/total". They are sorted
            ' because the label order is not asserted.
            Assert.Equal({"1/2", "2/2"}, st.Select(Function(x) x.Radek6).OrderBy(Function(x) x))
            ' The label barcode ends with K_DRUH followed by K_DOKLAD.
            Assert.EndsWith("FAK70", st(0).BarCode)
            ' The postcode and the town are joined by a space, and the phone number gets a
            ' "telefon:" prefix.
            Assert.Equal({"Horák", "Polní 3", "77900 Olomouc", "telefon:605"}, {st(0).Radek1, st(0).Radek2, st(0).Radek3, st(0).Radek4})
            Assert.EndsWith("Od:Sklad Test", st(0).Radek5)

            ' Completing the packing stores the package count passed in, here 2.
            Assert.Equal(StatusInfo.OK, s.Sluzba.UpdateExpeditionBaleniStatus(Heslo, 7, 5, ExpeditionBaleniStatus.BaleniCompleted, 2).Status)
            ' BaleniCompleted is stored as balic_stav 4, and zabaleno is filled in.
            Assert.Equal("4|2|1", Hodnota(Db, "SELECT balic_stav||'|'||baliku||'|'||(zabaleno IS NOT NULL) FROM EXPED_HL"))
            Assert.Equal(StatusInfo.OK, s.Sluzba.DeleteExpeditionBaliky(Heslo, 7).Status)
            Assert.Empty(s.Sluzba.GetExpeditionBaliky(Heslo, 7).ExpediceBalikyItems)
        End Using
    End Sub

    <Fact>
    Public Sub GetBarCodeTypes_VraciFormatyVPoradiTabulky()
        ' The rows are inserted with Z before A.
        Using s = Server(Databaze("INSERT INTO BARCODETYPES VALUES ('Z', 3, 14), ('A', 1, 13)"))
            Dim r = s.Sluzba.GetBarCodeTypes(Heslo).BarCodeTypes
            ' The types come back in table order, not sorted by name.
            Assert.Equal({"Z", "A"}, r.Select(Function(t) t.Name))
            Assert.Equal({3, 14}, {r(0).StartPosition, r(0).Length})
        End Using
    End Sub

    ' Error paths: a wrong password changes nothing, unknown records give NotFound, an expedition not
    ' ready for preparation is not offered, and a database that can't be opened gives a read error.
    <Fact>
    Public Sub Chyby_HesloNotFoundAStavExpedice()
        ' Header 8 sits at PRIPR_STAV 3, so it is outside every list and detail meant for
        ' preparation.
        Dim Db = Databaze("INSERT INTO SKLAD (JKPOV, DODAL, SKLAD, REGAL) VALUES ('VRT-100', 10, 1, 'A-01')", "INSERT INTO USER VALUES (1, 'Jan')",
                          "INSERT INTO EXPED_HL (AI, K_DOKLAD, PRIPR_STAV) VALUES (8, 80, 3)", "INSERT INTO EXPED_PL (ID, HL_AI) VALUES ('E1', 8)")
        Using s = Server(Db)
            ' Both a wrong password and an empty one are refused, on read and write calls alike.
            Assert.Equal(StatusInfo.WebServicePasswordFailed, s.Sluzba.UpdateSkladRegal("spatne", 1, "", "", "VRT-100", 10, 1, "X", "A-01").Status)
            Assert.Equal(StatusInfo.WebServicePasswordFailed, s.Sluzba.GetUserInfo("", 1).Status)
            Assert.Equal(StatusInfo.WebServicePasswordFailed, s.Sluzba.SetDokladBarva("spatne", DokladyBarva.Expedice, 8, Barva.Cervena).Status)
            Assert.Equal("A-01", Hodnota(Db, "SELECT REGAL FROM SKLAD"))
            ' Late binding adds the two Int64 results. A total of 0 means no history row was
            ' written and the colour stayed 0.
            Assert.Equal(0L, Hodnota(Db, "SELECT COUNT(*) FROM HISTORIE") + Hodnota(Db, "SELECT barva FROM EXPED_HL"))

            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetUserInfo(Heslo, 2).Status)
            ' No barcode matches "000".
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetProductsInfo2(Heslo, 1, "000").Status)
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetPrijemkaDetails(Heslo, 30).Status)
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetBaleni(Heslo, 90).Status)
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.UpdateExpeditionPripravaStatus(Heslo, 9, 1, ExpeditionPripravaStatus.ExpeditionCompleted).Status)
            ' Adding a package needs an existing header; AI 9 has none.
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.AddExpeditionBalik(Heslo, 9, "KRABICE", 1, 1, 1, 1, False, False, "").Status)

            ' An empty list is reported as NotFound, not as OK with no items.
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetExpeditonsList(Heslo).Status)
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetExpedition(Heslo, 80).Status)
            Assert.Equal(StatusInfo.NotFound, s.Sluzba.GetExpeditionDetails(Heslo, 80).Status)
            ' A status the operation doesn't set leaves the statement empty, which fails.
            Assert.Equal(StatusInfo.Error, s.Sluzba.UpdateExpeditionPripravaStatus(Heslo, 8, 1, ExpeditionPripravaStatus.ExpeditionNotPrinted).Status)
            ' The failed call left PRIPR_STAV at 3.
            Assert.Equal(3L, Hodnota(Db, "SELECT pripr_stav FROM EXPED_HL"))
        End Using
        ' The file sits in a directory that the tests never create, so SQLite cannot open it.
        Using s = Server(IO.Path.Combine(IO.Path.GetTempPath, "velvalor-chybi", "x.db"))
            ' Failing to open the database gives VELVALORDataReadError instead of an exception to
            ' the caller.
            Assert.Equal(TestStatusInfo.VELVALORDataReadError, s.Sluzba.GetTestData(Heslo).Status)
        End Using
    End Sub
End Class
