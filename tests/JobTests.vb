Imports VELVALOR.DataTerminal
Imports VELVALOR.DataTerminal.Core
Imports VELVALOR.DataTerminal.Core.Forms

''' <summary>
''' The terminal's jobs as a user runs them: the screens' own handlers fed with scanned codes and key
''' presses, the modal screens they open answered, against the service on loopback over a fresh
''' copy of the sample database, with the client joined by frmMain as the program joins it.
''' </summary>
Public Class JobTests
    Implements IDisposable

    Private ReadOnly Slozka As String = IO.Path.Combine(IO.Path.GetTempPath, "jobs-" & Guid.NewGuid.ToString("N"))
    Private ReadOnly Server As TestServer
    Private ReadOnly Hlavni As frmMain
    Private ReadOnly Chyby As New IO.StringWriter
    Private ReadOnly Casovac As New Windows.Forms.Timer With {.Interval = 50}
    Private ReadOnly Odpovedi As New Dictionary(Of String, String)

    Public Sub New()
        IO.Directory.CreateDirectory(Slozka)
        Server = New TestServer("VELVALORConnectionString=""Data Source=" & IO.Path.Combine(Slozka, "velvalor.db") & """ APSICSVExportFolder=""" & Slozka & """")
        Current.ApplicationPath = Slozka
        Current.AppSettings = New Settings.AppSettings("127.0.0.1", Server.Adresa.Port, Heslo, "Jan Novák", 1, 1, False, False, True, ";", 4, 1, 4, 4, "TERM", True, False)
        Current.BarCodeScanner = New Hardware.Scanner
        Current.BarCodeStartPosition = 0 : Current.BarCodeLength = 0
        Hlavni = New frmMain
        Console.SetError(Chyby)
        ' Each modal screen is answered once, by the steps given for it, else Ano, else OK.
        Dim Hotove As New HashSet(Of Windows.Forms.Form)
        AddHandler Casovac.Tick, Sub()
                                     For Each f In Windows.Forms.Application.OpenForms.Cast(Of Windows.Forms.Form).Where(Function(x) x.Modal AndAlso x.Visible AndAlso Hotove.Add(x)).ToList
                                         Dim Kroky As String = Nothing
                                         If Not Odpovedi.TryGetValue(f.Name, Kroky) Then Kroky = If(Metoda(f, "btnAno_Click") Is Nothing, "btnOK_Click", "btnAno_Click")
                                         ' Run outside Tick, so the screens these steps open are answered too.
                                         f.BeginInvoke(New Action(Sub()
                                                                      Try
                                                                          Proved(f, Kroky)
                                                                      Catch ex As Exception
                                                                          Console.Error.WriteLine(ex)
                                                                      End Try
                                                                  End Sub))
                                     Next
                                 End Sub
        Casovac.Start()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Casovac.Dispose()
        Hlavni.Dispose()
        Server.Dispose()
        Console.SetError(New IO.StreamWriter(Console.OpenStandardError) With {.AutoFlush = True})
        Assert.True(Chyby.ToString = "", Chyby.ToString)
    End Sub

    Private Shared Function Metoda(f As Object, Jmeno As String) As Reflection.MethodInfo
        Return f.GetType.GetMethod(Jmeno, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance)
    End Function

    ''' <summary>
    ''' Steps split by "|": "=n" types n into the quantity field, "x_Click" presses that button or
    ''' key handler (a message box, having none, is closed); on a message box or file dialog (they
    ''' have no name) a path is typed into the file name and other text taps that button; the text
    ''' of a button in pnlButtons taps it, anything else is a scanned code.
    ''' </summary>
    Private Shared Sub Proved(f As Windows.Forms.Form, Kroky As String)
        For Each k In Kroky.Split({"|"c}, StringSplitOptions.RemoveEmptyEntries)
            If k.StartsWith("=") Then
                CType(f.Controls.Find("nmInteger", True)(0), Windows.Forms.NumericUpDown).Value = CDec(k.Substring(1))
            ElseIf k.Contains("_Click") Then
                If Metoda(f, k) Is Nothing Then f.Close() Else Metoda(f, k).Invoke(f, {f, EventArgs.Empty})
            ElseIf f.Name = "" AndAlso IO.Path.IsPathRooted(k) Then
                f.Controls.OfType(Of Windows.Forms.ComboBox).First(Function(c) c.Text = "").Text = k
            ElseIf f.Name = "" Then
                f.Controls.OfType(Of Windows.Forms.Button).First(Function(b) b.Text = k).PerformClick()
            ElseIf Metoda(f, "Barcode_BarCodeScanner") Is Nothing Then
                f.Controls.Find("pnlButtons", True)(0).Controls.OfType(Of Windows.Forms.Button).First(Function(b) b.Text = k).PerformClick()
            Else
                Metoda(f, "Barcode_BarCodeScanner").Invoke(f, {New Hardware.Scanner.BarCodeData(k)})
            End If
        Next
    End Sub

    Private Function Spust(f As Windows.Forms.Form, Kroky As String) As Windows.Forms.Form
        f.Show()
        Proved(f, Kroky)
        Return f
    End Function

    ' The service's database, read on a thread of its own (see DatabaseTests.Mimo).
    Private Function Sql(Dotaz As String) As String
        Return Task.Factory.StartNew(Function()
                                         Using Cn As New Mono.Data.Sqlite.SqliteConnection("Data Source=" & IO.Path.Combine(Slozka, "velvalor.db")), Cm As New Mono.Data.Sqlite.SqliteCommand(Dotaz, Cn)
                                             Cn.Open()
                                             Return CStr(Cm.ExecuteScalar)
                                         End Using
                                     End Function, TaskCreationOptions.LongRunning).Result
    End Function

    Private Function Soubor(Jmeno As String) As String
        Return IO.File.ReadAllText(IO.Path.Combine(Slozka, Jmeno)).Replace(vbCr, "")
    End Function

    ' Log-in by badge: an unknown badge is refused, a known one signs the user in and is saved.
    <Fact>
    Public Sub Prihlaseni_KartouUzivatele()
        Current.AppSettings.UserID = -1
        Spust(New frmScanUserID, "USR0091|USR0021")
        Assert.Equal({"2", "Petra Svobodová"}, {CStr(Current.AppSettings.UserID), Current.AppSettings.UserName})
        Assert.Contains("UserID=""2""", IO.File.ReadAllText(IO.Path.Combine(Slozka, "config.cfg")))
    End Sub

    ' Expedition: a scanned item, a set by its part, the rest typed by hand; then it is completed.
    <Fact>
    Public Sub Expedice_ZboziSadaARucneAzDokonceni()
        Odpovedi("frmExpediceMnozstvi") = "=19|btnOK_Click"
        Spust(New frmExpedice(7001), "8590000000017|8590000001021|btnRucniZadani_Click")
        Assert.Equal("4/32768", Sql("SELECT PRIPR_STAV||'/'||BARVA FROM EXPED_HL WHERE AI=1"))
        Assert.Equal("EPL1:32768:0 EPL2:0:1", Sql("SELECT group_concat(ID||':'||BARVA||':'||KONTROLA_R, ' ') FROM EXPED_PL WHERE HL_AI=1"))
    End Sub

    ' Product identification: the shelf changed with a history record, an order given a box.
    <Fact>
    Public Sub IdentifikaceZbozi_RegalAObjednavka()
        Odpovedi("frmIdentifikaceZboziAddRegal") = "C-05-2|btnOK_Click"
        Odpovedi("frmObjednavky") = "=1|btnBox_Click|btnOK_Click"
        Odpovedi("frmScanBox") = "BOX-07"
        Spust(New frmIdentifikaceZbozi, "8590000000017|txtRegal_Click|btnObjednavky_Click")
        Assert.Equal("C-05-2/TERM", Sql("SELECT REGAL||'/'||(SELECT NAZEV_PC FROM HISTORIE) FROM SKLAD WHERE JKPOV='VRT-100'"))
        Assert.Equal("OPL1:BOX-07", Sql("SELECT group_concat(ID||':'||BOX) FROM OBJED_PL WHERE BOX<>''"))
    End Sub

    ' Goods list: repeated codes counted, sent as a CSV file named after the customer; the empty
    ' list's row menu does nothing; the file, loaded with the delimiter left blank, is read back
    ' (sent again under the same name, it is kept beside the first).
    <Fact>
    Public Sub SeznamCSV_OdeslanNaServer()
        Odpovedi("") = "Yes"
        Spust(New frmScanCSVList("ZAK-42"), "grip_EditCount_Click|grid_DeleteRow_Click|8590000000017|8590000000024|8590000000017|btnOdeslat_Click")
        Assert.Equal("8590000000024;1" & vbLf & "8590000000017;2", Soubor("ZAK-42.txt"))
        Current.AppSettings = New Settings.AppSettings("127.0.0.1", Server.Adresa.Port, Heslo, "Jan Novák", 1, 1, False, False, True, "", 4, 1, 4, 4, "TERM", True, False)
        Odpovedi("") = IO.Path.Combine(Slozka, "ZAK-42.txt") & "|Open"
        Spust(New frmScanCSVList(""), "mn_LoadFile_Click|8590000000031|btnOdeslat_Click")
        Assert.Equal("8590000000024;1" & vbLf & "8590000000017;2" & vbLf & "8590000000031;1", Soubor(IO.Directory.GetFiles(Slozka, "ZAK-42_*")(0)))
    End Sub

    ' Stock-taking: the list from GetInventura, a set refused by its own code and counted by the
    ' codes of its part, the counts sent as a CSV file named after the description.
    <Fact>
    Public Sub Inventura_PripravaSkenyAOdeslani()
        Dim Priprava = CType(Spust(New frmInventuraPrepare, ""), frmInventuraPrepare)
        Priprava.Controls("txtPopis").Text = " PROSINEC "
        Proved(Priprava, "btnOK_Click")
        Assert.Equal(Windows.Forms.DialogResult.OK, Priprava.DialogResult)
        Spust(New frmInventura(Priprava.ColInventuraItem, Priprava.ColProduktySady, Priprava.Popis),
              "8590000000017|8590000000017|8590000000024|8590000001014|8590000001021|btnZpet_Click")
        Assert.Equal("INV1;VRT-100;10;8590000000017;PRODUKT;2;1" & vbLf & "INV2;SRB-4X40;20;8590000001014;SADA;1;1" & vbLf &
                     "INV2;SRB-4X40;20;8590000001021;SADA;1;1" & vbLf, Soubor("INVENTURA_PROSINEC.txt"))
    End Sub

    ' Receipt: a position, scans and a typed rest; once all is checked, green and a CSV file.
    <Fact>
    Public Sub Prijemka_PoziceSkenyARucneAzHotovo()
        Odpovedi("frmScanPozice") = "A-02-5"
        Odpovedi("frmPrijemkaMnozstvi") = "=9|btnOK_Click"
        Spust(New frmPrijemka(3001), "btnPozice_Click|8590000000017|8590000000017|8590000000017|8590000000031|btnRucniZadani_Click")
        Assert.Equal("32768", Sql("SELECT BARVA FROM PRIJ_HL"))
        Dim Radky = Soubor("P-01_3001.txt").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(5, Radky.Length)
        Assert.StartsWith("PPL2;KLADIVO-1;10;9;;PRODUKT;A-02-5;1;", Radky(4))
    End Sub

    ' Receipt with orders switched on, none of them open: the load says so, the booking goes on to the end.
    <Fact>
    Public Sub Prijemka_ObjednavkyZapnuteBezOtevrenych()
        ' The service makes its database on first use. Called off this thread: Mono's transport would
        ' finish the call through the screens' SynchronizationContext, which waits here (see CFClientBase).
        Threading.Tasks.Task.Run(Function() Server.Sluzba.GetTestData(Heslo)).Wait()
        Sql("UPDATE OBJED_PL SET UC_DOKLAD=1")
        Current.AppSettings = New Settings.AppSettings("127.0.0.1", Server.Adresa.Port, Heslo, "Jan Novák", 1, 1, False, False, True, ";", 4, 1, 4, 4, "TERM", True, True)
        Odpovedi("frmPrijemkaMnozstvi") = "=9|btnOK_Click"
        Spust(New frmPrijemka(3001), "8590000000017|8590000000017|8590000000017|8590000000031|btnRucniZadani_Click")
        Assert.Equal("32768", Sql("SELECT BARVA FROM PRIJ_HL"))
        Assert.Equal("Chyba při načítání dat objednávek k příjemce." & vbNewLine & "NotFound", Chyby.ToString.TrimEnd)
        Chyby.GetStringBuilder.Clear()
    End Sub

    ' Pre-receipt from its barcode (cut at PozicePredprijemka): cleared, a set part scanned, the rest
    ' typed, booked per line and written as a CSV file.
    <Fact>
    Public Sub PredPrijemka_ZKoduAzHotovo()
        Odpovedi("frmPredPrijemka") = "8590000001014|btnRucniZadani_Click|8590000000031|btnRucniZadani_Click"
        Spust(New frmSelectPredPrijemka, "PRE40011")
        Assert.Equal("PDL1:50:0:1 PDL2:5:0:1", Sql("SELECT group_concat(ID||':'||DODANO||':'||POSKOZENO||':'||KONTROLA_R, ' ') FROM PREDP_PL"))
        Assert.Equal(5, Soubor("PREDP_4001.txt").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).Length)
    End Sub

    ' Settings: the connection test answers (its message box is closed) and a changed setting is
    ' saved. (Scanner symbologies are left out: they start the stand-in's one reader of standard input.)
    <Fact>
    Public Sub Nastaveni_TestKomunikaceAUlozeni()
        Dim Nastaveni As New Forms.Settings.frmSettings
        CType(Nastaveni.Controls.Find("chkPrijemkaObjednavky", True)(0), Windows.Forms.CheckBox).Checked = True
        Spust(Nastaveni, "btnTest_Click|btnSave_Click")
        Assert.Contains("PrijemkaObjednavky=""True""", IO.File.ReadAllText(IO.Path.Combine(Slozka, "config.cfg")))
    End Sub

    ' Ctrl+0: the formats from GetBarCodeTypes; the one picked cuts the codes the screens read.
    <Fact>
    Public Sub CtrlNula_FormatKodu()
        Odpovedi("frmSelectUserDefinedBarCodeTypes") = "Kód zboží v GS1-128"
        Main.HotKeyPress(Windows.Forms.Keys.D0)
        Assert.Equal("08590000000017", New Hardware.Scanner.BarCodeData("0108590000000017").Modified)
    End Sub

    ' Document IDs are read from the configured position, without the last (check) character.
    <Theory>
    <InlineData("EXP70011", 4, 7001)>
    <InlineData(" USR0021 ", 4, 2)>
    <InlineData("EXP", 4, -1)>
    Public Sub GetIDFromBarCodeString_OdPoziceBezKontrolnihoZnaku(Kod As String, Pozice As Integer, Id As Integer)
        Assert.Equal(CLng(Id), Strings.Strings.GetIDFromBarCodeStringLong(Kod, Pozice))
        Assert.Equal(Id, Strings.Strings.GetIDFromBarCodeStringInteger(Kod, Pozice))
    End Sub
End Class
