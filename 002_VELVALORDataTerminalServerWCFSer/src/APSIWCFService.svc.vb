' Serves a data terminal's reads and writes against order (OBJED_*), expedition (EXPED_*) and user
' tables over the shared OleDb Connection. Each public method first checks the web service
' password, then runs one or more commands, maps the rows into response objects and reports the
' outcome through StatusInfo: OK, NotFound, WebServicePasswordFailed, or Error carrying the full
' exception text. Readers and commands are passed to Close in Finally, which also runs after the
' early returns inside Try. GetIdentifikaceZboziObjednavky calls the private
' GetObjednavkaPocetPolozek once per row, so a second command runs on the same Connection while
' its own reader is still open.
Imports System.ServiceModel
Imports Newtonsoft
Imports System.Web
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports System.Data.OleDb
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports Newtonsoft.Json

Partial Public Class APSIWCFService
    Implements IAPSIWCFService
    ''' <summary>
    ''' Lists the order lines not yet tied to an accounting document (UC_DRUH empty and UC_DOKLAD 0)
    ''' for one JKPOV and maker DODAL. The lines are joined with the order header, maker, partner
    ''' address and carrier, and come back oldest DATUM first.
    ''' </summary>
    Public Function GetIdentifikaceZboziObjednavky(WebServicePassword As String, JKPOV As String, Dodal As Integer) As GetObjednavkyResponse Implements IAPSIWCFService.GetIdentifikaceZboziObjednavky
        ' The password is masked in the log, while the other arguments are written as sent.
        If iAppSettings.Debug Then Debug.DebugLogger("Call GetIdentifikaceZboziObjednavky [WebServicePassword : ***] , [JKPOV : " & JKPOV & "] [DODAL : " & Dodal & "]")

        ' The command is created before Try so that Finally can close it on every path.
        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim dr As OleDbDataReader = Nothing
        Try

            'Verify WebServicePassword
            If Not VerifyWebServicePassword(WebServicePassword) Then

                Return New GetObjednavkyResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)
            End If

            Dim Result As New List(Of Objednavka)
            ' Keyed Collection of the line IDs already taken. A LEFT JOIN can repeat one OBJED_PL
            ' row when a joined table has several matching rows, and only the first copy is kept.
            Dim ResultIDDB As New Collection
            Dim intSortIndex As Integer = 0

            cmd.CommandText = "SELECT OBJ.ID as OBJPL_ID,OBJ.OBJEDNAVKA, OBJ.JKPOV, OBJ.DODAL, VYROBCI.NAZEV_TCD AS VYROBCE, OBJED_HL.AI AS OBJED_AI, OBJED_HL.FIRMA, OBJED_HL.ULICE, OBJED_HL.DUMCISLO, OBJED_HL.MESTO, OBJ.OBJEDNANO AS OBJEDNANO, OBJ.DATUM AS DATUM, OBJ.BOX , OBJED_HL.DOPRAVA, DOPRAVY.NAZEV, ADRESAR.TRASA " &
                              "FROM ( SELECT ID, OBJEDNAVKA,PARTNER,JKPOV,DODAL,HL_AI,OBJEDNANO,DATUM,BOX FROM OBJED_PL WHERE UC_DRUH = '' And UC_DOKLAD = 0 AND JKPOV=?" &
                              " AND DODAL=" & Dodal &
                              " ) OBJ LEFT JOIN VYROBCI ON VYROBCI.CISLO_TCD = OBJ.DODAL LEFT JOIN OBJED_HL ON OBJED_HL.AI = OBJ.HL_AI LEFT JOIN ADRESAR ON ADRESAR.PARTNER = OBJ.PARTNER LEFT JOIN DOPRAVY ON DOPRAVY.DOPRAVA = OBJED_HL.DOPRAVA ORDER BY OBJ.DATUM ASC "
            ' OleDb binds ? markers by position, so this value fills the single JKPOV marker and
            ' its name is not used. JKPOV is trimmed, so padded input still matches.
            cmd.Parameters.Add("@p1", OleDbType.VarChar).Value = Trim(JKPOV)

            dr = cmd.ExecuteReader

            While dr.Read

                ' Appending "" turns a DBNull into an empty string. Trimming and upper-casing make
                ' IDs that differ only in case or padding count as one key.
                Dim KeyIDDB = Trim(dr("OBJPL_ID") & "").ToUpper

                ' Val of an empty string is 0, so a missing OBJED_AI gives header 0. The
                ' goods-line count is queried for every row, including copies that are dropped
                ' below.
                Dim nPolozka = New Objednavka(0, Val(dr("OBJED_AI") & ""), Trim(dr("OBJEDNAVKA") & ""), KeyIDDB, Trim(dr("JKPOV") & ""), Val(dr("DODAL") & ""), Trim(dr("VYROBCE") & ""), dr("DATUM") & "", Trim(dr("FIRMA") & ""), Trim(dr("ULICE") & ""), Trim(dr("DUMCISLO") & ""), Trim(dr("MESTO") & ""), dr("OBJEDNANO") & "", Trim(dr("BOX") & ""), Trim(dr("DOPRAVA") & ""), Trim(dr("NAZEV") & ""), Trim(dr("TRASA") & ""), GetObjednavkaPocetPolozek(Val(dr("OBJED_AI") & ""), True))


                ' Collection.Contains looks up by key, not by item.
                If Not ResultIDDB.Contains(KeyIDDB) Then

                    intSortIndex = intSortIndex + 1

                    nPolozka.SortIndex = intSortIndex
                    ResultIDDB.Add(nPolozka, KeyIDDB)
                    Result.Add(nPolozka)
                End If

            End While

            ResultIDDB.Clear()
            ResultIDDB = Nothing

            ' An empty result is reported as NotFound rather than as OK with an empty list.
            If Result.Count > 0 Then
                Return New GetObjednavkyResponse(StatusInfo.OK, "", Result)
            Else
                Return New GetObjednavkyResponse(StatusInfo.NotFound, "NotFound", Nothing)
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetIdentifikaceZboziObjednavky", ex.ToString)
            Return New GetObjednavkyResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(dr, cmd)
        End Try

    End Function

    ''' <summary>
    ''' Loads one released expedition: the EXPED_HL header whose K_DOKLAD is IDDoklad and PRIPR_STAV
    ''' is 2, then its lines, each with its EAN codes and barcode sets.
    ''' </summary>
    Public Function GetExpeditionDetails(WebServicePassword As String, IDDoklad As Long) As GetExpeditionDetailsResponse Implements IAPSIWCFService.GetExpeditionDetails
        If iAppSettings.Debug Then Debug.DebugLogger("Call GetExpeditionDetails [WebServicePassword  ***] , [IDDoklad : " & IDDoklad & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim dr As OleDbDataReader = Nothing
        Try

            'Verify WebServicePassword
            If Not VerifyWebServicePassword(WebServicePassword) Then

                Return New GetExpeditionDetailsResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing, Nothing)
            End If

            'Verify expedice and get expedice info
            Dim nExpedition As New Expedition
            ' Stays -1 until a header is read. The method returns NotFound before this value could
            ' be used.
            Dim IDExpedice As Long = -1

            ' DTBL sums MNOZSTVI over all lines of each header, so POCET is the total quantity of
            ' the expedition, not its line count.
            cmd.CommandText = "SELECT AI, K_DOKLAD , K_DRUH  ,PARTNER,FIRMA,ULICE,MESTO,PSC,ZEME,POZNAMKA,PRIPR_TISK,DTBL.POCET " &
                               "FROM EXPED_HL " &
                               "LEFT JOIN (SELECT HL_AI , SUM(Mnozstvi) as POCET FROM EXPED_PL GROUP BY HL_AI) DTBL ON DTBL.HL_AI = EXPED_HL.AI " &
                               "WHERE PRIPR_STAV = 2  And K_DOKLAD =" & IDDoklad
            dr = cmd.ExecuteReader

            ' Only the first matching header is read. Any further headers with the same K_DOKLAD
            ' are ignored.
            If dr.Read Then

                IDExpedice = Val(dr("AI") & "")

                nExpedition = New Expedition(IDExpedice, Val(dr("K_DOKLAD") & ""), Trim(dr("K_DRUH") & ""), Trim(dr("PARTNER") & ""), Trim(dr("FIRMA") & ""), Trim(dr("ULICE") & ""), Trim(dr("MESTO") & ""), Trim(dr("PSC") & ""), Trim(dr("ZEME") & ""), Trim(dr("POZNAMKA") & ""), Trim(dr("PRIPR_TISK") & ""), Val(dr("POCET") & ""))

            Else
                'Verify if is Expedice not released
                Return New GetExpeditionDetailsResponse(StatusInfo.NotFound, "NotFound", Nothing, Nothing)

            End If
            ' The reader must be closed before the same command runs the line query.
            dr.Close()


            Dim nExpeditionItems As New List(Of ExpeditionItem2)
            ' The BARCODE and dodbalkody joins multiply the rows of each line. A line with 2 EANs
            ' and 3 set rows comes back 6 times, and this dictionary folds those rows into one
            ' item per line ID.
            Dim nExpeditionItemsDictionary As Dictionary(Of String, ExpeditionItem2) = New Dictionary(Of String, ExpeditionItem2)
            ' For each line ID, the set parts are keyed by "code_barcode_order", so repeats caused
            ' by the EAN join are stored once.
            Dim Expedice_SadyHash As Dictionary(Of String, Dictionary(Of String, SadaCarKodu_Polozka)) = New Dictionary(Of String, Dictionary(Of String, SadaCarKodu_Polozka))

            cmd.CommandText = "SELECT EXPED_PL.ID, EXPED_PL.JKPOV, EXPED_PL.DODAL, EXPED_PL.NAZEV, EXPED_PL.NAZEV2, EXPED_PL.NAZEV3, EXPED_PL.POZNAMPL, EXPED_PL.MNOZSTVI, VYR.NAZEV_TCD,EXPED_PL.SKLAD, BC.EAN, SADY.dodbal_kod, SADY.barcode , SADY.barcode_pr " &
                               "FROM EXPED_PL " &
                               "LEFT JOIN VYROBCI VYR On VYR.CISLO_TCD  = EXPED_PL.DODAL " &
                               "LEFT JOIN BARCODE BC ON UPPER(BC.JKPOV)=UPPER(EXPED_PL.JKPOV) And BC.DODAL=EXPED_PL.DODAL " &
                               "LEFT JOIN dodbalkody SADY ON UPPER(SADY.JKPOV)=UPPER(EXPED_PL.JKPOV) And SADY.DODAL=EXPED_PL.DODAL " &
                               "WHERE EXPED_PL.HL_AI=" & IDExpedice
            dr = cmd.ExecuteReader


            While dr.Read


                Dim IDDB = Trim(dr("ID") & "")

                If Not nExpeditionItemsDictionary.ContainsKey(IDDB) Then
                    ' The first row of a line creates its item. Unlike in
                    ' GetIdentifikaceZboziObjednavky, the ID is only trimmed here, while JKPOV is
                    ' upper-cased.
                    nExpeditionItemsDictionary.Add(IDDB, New ExpeditionItem2(Trim(dr("ID") & ""), Trim(dr("JKPOV") & "").ToUpper, Val(dr("DODAL") & ""), Trim(dr("NAZEV_TCD") & ""), Trim(dr("NAZEV") & ""), Trim(dr("NAZEV2") & ""), Trim(dr("NAZEV3") & ""), Trim(dr("POZNAMPL") & ""), dr("MNOZSTVI") & "", Val(dr("SKLAD") & ""), New List(Of String), New List(Of SadaCarKodu)))
                End If

                Dim BarCode = Trim(dr("EAN") & "")
                ' A missing EAN (no BARCODE match) is skipped, and an EAN already listed for the
                ' line is not added twice.
                If BarCode.Length > 0 Then
                    If Not nExpeditionItemsDictionary(IDDB).BarCodes.Contains(BarCode) Then
                        nExpeditionItemsDictionary(IDDB).BarCodes.Add(BarCode)
                    End If
                End If

                Dim keySada = Trim(dr("dodbal_kod") & "")
                Dim keyCarKod = Trim(dr("barcode") & "")
                Dim keyPoradiCaru = Trim(dr("barcode_pr") & "")

                ' Only rows that have both a set code and a barcode contribute a set part. The
                ' order value may be empty and then ends the key with "_".
                If keySada.Length > 0 And keyCarKod.Length > 0 Then
                    If Not Expedice_SadyHash.ContainsKey(IDDB) Then
                        Expedice_SadyHash.Add(IDDB, New Dictionary(Of String, SadaCarKodu_Polozka))
                    End If
                    If Not Expedice_SadyHash(IDDB).ContainsKey(keySada & "_" & keyCarKod & "_" & keyPoradiCaru) Then
                        Expedice_SadyHash(IDDB).Add(keySada & "_" & keyCarKod & "_" & keyPoradiCaru, New SadaCarKodu_Polozka(keySada, keyCarKod, keyPoradiCaru))
                    End If
                End If

            End While


            For Each nExpeditionItem As ExpeditionItem2 In nExpeditionItemsDictionary.Values

                If Expedice_SadyHash.ContainsKey(nExpeditionItem.IDDB) Then

                    Dim Expedice_Car_Kody As List(Of SadaCarKodu) = New List(Of SadaCarKodu)

                    Dim Expedice_Car_Kody_Polozka As List(Of SadaCarKodu_Polozka) = New List(Of SadaCarKodu_Polozka)

                    For Each CarKod As SadaCarKodu_Polozka In Expedice_SadyHash(nExpeditionItem.IDDB).Values

                        Expedice_Car_Kody_Polozka.Add(CarKod)

                    Next

                    If Expedice_Car_Kody_Polozka.Count > 0 Then

                        Dim intIndex = 1
                        ' The item's Objednano value sets how many copies of the set are built,
                        ' one per unit. For example, Objednano 3 with 2 parts gives 3 SadaCarKodu,
                        ' each built from the same 2-part list. CInt rounds half to even, and a
                        ' value of 0 or less builds none.
                        Dim iMax = CInt(nExpeditionItem.Objednano)
                        intIndex = 1
                        While intIndex <= iMax
                            Expedice_Car_Kody.Add(New SadaCarKodu(Expedice_Car_Kody_Polozka))
                            intIndex = intIndex + 1
                        End While
                    End If

                    ' Sady is replaced only for lines that have set parts. Other lines keep
                    ' whatever their constructor set.
                    nExpeditionItem.Sady = Expedice_Car_Kody

                End If


                nExpeditionItems.Add(nExpeditionItem)
            Next


            ' A header found without any lines still gives NotFound, and the header is not
            ' returned.
            If nExpeditionItems.Count > 0 Then
                Return New GetExpeditionDetailsResponse(StatusInfo.OK, "", nExpedition, nExpeditionItems)
            Else
                Return New GetExpeditionDetailsResponse(StatusInfo.NotFound, "NotFound", Nothing, Nothing)
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetExpeditionDetails", ex.ToString)
            Return New GetExpeditionDetailsResponse(StatusInfo.Error, ex.ToString, Nothing, Nothing)
        Finally
            Close(dr, cmd)
        End Try

    End Function

    ''' <summary>
    ''' Returns the JMENO name of the user with the given number, read from the first matching row.
    ''' </summary>
    Public Function GetUserInfo(WebServicePassword As String, IDUser As Integer) As GetUserInfoResponse Implements IAPSIWCFService.GetUserInfo
        If iAppSettings.Debug Then Debug.DebugLogger("Call GetUserInfo [WebServicePassword  ***] , [IDUser : " & IDUser & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim dr As OleDbDataReader = Nothing
        Try

            'Verify WebServicePassword
            If Not VerifyWebServicePassword(WebServicePassword) Then

                Return New GetUserInfoResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)
            End If


            cmd.CommandText = "SELECT JMENO FROM USER WHERE user=" & IDUser

            dr = cmd.ExecuteReader

            If dr.Read Then

                Return New GetUserInfoResponse(StatusInfo.OK, "", New UserInfo(Trim(dr("JMENO") & "")))

            Else

                Return New GetUserInfoResponse(StatusInfo.NotFound, "NotFound", Nothing)

            End If


        Catch ex As Exception
            Debug.ErrorLogger("GetUserInfo", ex.ToString)
            Return New GetUserInfoResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(dr, cmd)
        End Try

    End Function

    ''' <summary>
    ''' Moves an expedition header to a new preparation state and records who is preparing it and
    ''' when.
    ''' </summary>
    Public Function UpdateExpeditionPripravaStatus(WebServicePassword As String, IDExpedice As Long, IDUser As Integer, PripravaStatus As ExpeditionPripravaStatus) As UpdateExpeditionPripravaStatusResponse Implements IAPSIWCFService.UpdateExpeditionPripravaStatus
        If iAppSettings.Debug Then Debug.DebugLogger("Call UpdateExpeditionPripravaStatus [WebServicePassword  ***] , [IDExpedice : " & IDExpedice & "] , [IDUser : " & IDUser & "] , [PripravaStatus : " & PripravaStatus.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try

            'Verify WebServicePassword
            If Not VerifyWebServicePassword(WebServicePassword) Then

                Return New UpdateExpeditionPripravaStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            'Verify expedice and get expedice info
            If Not VerifyExpeditionExistByIDExpedice(IDExpedice, False) Then
                Return New UpdateExpeditionPripravaStatusResponse(StatusInfo.NotFound, "NotFound")
            End If


            ' Each state writes its own columns. Printed clears pripravuje to 0, InProgress stores
            ' the user and start time, and Completed stores the finish time. For a value outside
            ' these three cases, CommandText stays empty, ExecuteNonQuery throws and the caller
            ' gets Error.
            Select Case PripravaStatus

                Case ExpeditionPripravaStatus.ExpeditionPrinted
                    cmd.CommandText = "UPDATE EXPED_HL SET pripr_stav=? , pripravuje=? WHERE AI=" & Val(IDExpedice)
                    ' The enum value is stored as an integer in pripr_stav. GetExpeditionDetails
                    ' only finds headers whose stored value is 2.
                    cmd.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionPripravaStatus.ExpeditionPrinted
                    cmd.Parameters.Add("@p2", OleDbType.Integer).Value = 0


                Case ExpeditionPripravaStatus.ExpeditionInProgress
                    cmd.CommandText = "UPDATE EXPED_HL SET pripr_stav=? , pripravuje=?, priprstart=? WHERE AI=" & Val(IDExpedice)
                    cmd.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionPripravaStatus.ExpeditionInProgress
                    cmd.Parameters.Add("@p2", OleDbType.Integer).Value = Val(IDUser)
                    ' Now() is the server's local time, not the terminal's.
                    cmd.Parameters.Add("@p3", OleDbType.DBTimeStamp).Value = Now()

                Case ExpeditionPripravaStatus.ExpeditionCompleted
                    cmd.CommandText = "UPDATE EXPED_HL SET pripr_stav=?, pripraveno=? WHERE AI=" & Val(IDExpedice)
                    cmd.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionPripravaStatus.ExpeditionCompleted
                    cmd.Parameters.Add("@p2", OleDbType.DBTimeStamp).Value = Now()

            End Select

            ' The affected-row count is not checked. Existence was verified above, so OK means the
            ' statement ran.
            cmd.ExecuteNonQuery()

            Return New UpdateExpeditionPripravaStatusResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("UpdateExpeditionPripravaStatus", ex.ToString)
            Return New UpdateExpeditionPripravaStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try

    End Function


    ''' <summary>
    ''' Sets BOX of one order line. The terminal sends OBJED_PL_ID upper-cased, so the ID is compared
    ''' upper-cased too. An empty BOX clears it.
    ''' </summary>
    Public Function UpdateObjednavkaPolozkaBox(WebServicePassword As String, IDPolozka As String, BOX As String) As UpdateObjednavkaPolozkaBoxResponse Implements IAPSIWCFService.UpdateObjednavkaPolozkaBox
        If iAppSettings.Debug Then Debug.DebugLogger("Call UpdateObjednavkaPolozkaBox [WebServicePassword : ***] , [IDPolozka : " & IDPolozka & "] , [BOX : " & BOX & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New UpdateObjednavkaPolozkaBoxResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")

            ' Comparing UPPER(ID) updates every line whose stored ID matches regardless of case.
            cmd.CommandText = "UPDATE OBJED_PL SET BOX=? WHERE UPPER(ID)=?"
            ' Appending "" turns Nothing into an empty string before trimming, so a missing BOX is
            ' written as empty.
            cmd.Parameters.Add("@p1", OleDbType.VarChar).Value = Trim(BOX & "")
            cmd.Parameters.Add("@p2", OleDbType.VarChar).Value = Trim(IDPolozka & "").ToUpper
            cmd.ExecuteNonQuery()
            Return New UpdateObjednavkaPolozkaBoxResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("UpdateObjednavkaPolozkaBox", ex.ToString)
            Return New UpdateObjednavkaPolozkaBoxResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' The lines of order OBJED_HL.AI = IDDoklad as text, one line per order line: JKPOV, maker and
    ''' quantity ordered. With OnlyGods, lines without a JKPOV (not goods) are left out. An order
    ''' without such lines gives NotFound. The response has no ErrorText, so Text carries the error.
    ''' </summary>
    Public Function GetObjednavkaPolozkyText(WebServicePassword As String, IDDoklad As Long, OnlyGods As Boolean) As GetObjednavkaPolozkyTextResponse Implements IAPSIWCFService.GetObjednavkaPolozkyText
        If iAppSettings.Debug Then Debug.DebugLogger("Call GetObjednavkaPolozkyText [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "] , [OnlyGods : " & OnlyGods.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim dr As OleDbDataReader = Nothing
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New GetObjednavkaPolozkyTextResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")

            ' The JKPOV filter is appended only when OnlyGods is set. Without it, the query
            ' returns every line of the order.
            cmd.CommandText = "SELECT OBJED_PL.JKPOV, VYROBCI.NAZEV_TCD AS VYROBCE, OBJED_PL.OBJEDNANO FROM OBJED_PL LEFT JOIN VYROBCI ON VYROBCI.CISLO_TCD = OBJED_PL.DODAL WHERE OBJED_PL.HL_AI=?" & IIf(OnlyGods, " AND OBJED_PL.JKPOV <> ''", "")
            ' The ? marker is bound by position to the order header AI.
            cmd.Parameters.Add("@p1", OleDbType.Integer).Value = IDDoklad
            dr = cmd.ExecuteReader

            Dim Radky As New List(Of String)
            While dr.Read
                ' Each line reads as "JKPOV  maker  quantity ks" with two spaces between parts,
                ' for example "ABC1  MAKER  2.5 ks". The Decimal is turned into text in the
                ' current culture, and a missing maker leaves an empty middle part.
                Radky.Add(Trim(dr("JKPOV") & "") & "  " & Trim(dr("VYROBCE") & "") & "  " & CDec(Val(dr("OBJEDNANO") & "")) & " ks")
            End While

            If Radky.Count > 0 Then
                ' Lines are joined with CRLF, with no newline after the last one.
                Return New GetObjednavkaPolozkyTextResponse(StatusInfo.OK, String.Join(vbCrLf, Radky))
            End If
            Return New GetObjednavkaPolozkyTextResponse(StatusInfo.NotFound, "NotFound")
        Catch ex As Exception
            Debug.ErrorLogger("GetObjednavkaPolozkyText", ex.ToString)
            Return New GetObjednavkaPolozkyTextResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(dr, cmd)
        End Try
    End Function

    ''' <summary>
    ''' The number of lines of order OBJED_HL.AI = IDObjednavky, only goods lines (with a JKPOV)
    ''' when OnlyGods. 0 when there are none or on error.
    ''' </summary>
    Private Function GetObjednavkaPocetPolozek(IDObjednavky As Long, OnlyGods As Boolean) As Decimal
        If iAppSettings.Debug Then Debug.DebugLogger("Call GetObjednavkaPocetPolozek [IDObjednavky : " & IDObjednavky & "] , [OnlyGods : " & OnlyGods.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            ' COUNT(HL_AI) counts the order's line rows. It is never NULL, so an order without
            ' lines gives 0.
            cmd.CommandText = "SELECT COUNT(HL_AI) AS POCET FROM OBJED_PL WHERE HL_AI=?" & IIf(OnlyGods, " AND JKPOV <> ''", "")
            cmd.Parameters.Add("@p1", OleDbType.Integer).Value = IDObjednavky
            ' Appending "" turns Nothing into an empty string, which Val reads as 0.
            Return CDec(Val(cmd.ExecuteScalar & ""))
        Catch ex As Exception
            Debug.ErrorLogger("GetObjednavkaPocetPolozek", ex.ToString)
            ' Errors are logged and returned as 0, so the caller cannot tell a failed count from
            ' an order without lines.
            Return 0
        Finally
            Close(cmd)
        End Try
    End Function
End Class
