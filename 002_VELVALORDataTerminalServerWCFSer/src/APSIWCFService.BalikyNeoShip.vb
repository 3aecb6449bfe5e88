' Handles the parcels of a shipment: it adds parcel rows with a generated barcode, sets the
' manual-check flag on the lines of shipments, receipts and pre-receipts, reads a receipt header,
' and sends a shipment to the NeoShip REST API and fetches its labels. Each public operation first
' checks the web service password. The database helpers each open an OleDbCommand on the shared
' Me.Connection and release it through Me.Close in Finally. Two cached fields are shared across
' calls: iNeoshipDopravy, the carrier map loaded once, and iNeoshipToken, the log-in token, which
' a 401 answer clears. SendBalikDataToNeoShip reads the header, gets a token, picks the carrier,
' posts the package, records it on the shipment and then asks for the label with the same
' reference number and token.
Imports VELVALOR.DataTerminal.Server.Core
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports System.Data.OleDb
Imports System.ServiceModel
Imports Newtonsoft.Json
Imports System.Text.RegularExpressions


Partial Public Class APSIWCFService
    Implements IAPSIWCFService

#Region "Přidání balíku na expedici"
    ''' <summary>
    ''' Inserts one parcel row into exped_bl for an existing shipment. A new uppercase GUID becomes
    ''' the row id and also seeds the barcode, and the position follows the shipment's highest one.
    ''' Only a completed insert returns OK. Any exception, including one raised by GetBalikPoradi,
    ''' returns Error with the full exception text.
    ''' </summary>
    Public Function AddExpeditionBalik(WebServicePassword As String, IDExpedice As Integer, KodBaleni As String, Vaha As Decimal, Delka As Double, Sirka As Double, Vyska As Double, VratnyObal As Boolean, Stohovatelny As Boolean, Poznamka As String) As AddExpeditionBalikResponse Implements IAPSIWCFService.AddExpeditionBalik

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call AddExpeditionBalik [WebServicePassword : " & WebServicePassword & "] , [IDExpedice : " & IDExpedice & "] , [KodBaleni : " & KodBaleni & "] , [Vaha : " & Vaha.ToString & "] , [Delka : " & Delka & "], [Sirka : " & Sirka & "], [Vyska : " & Vyska & "], [VratnyObal : " & VratnyObal.ToString & "], [Stohovatelny : " & Stohovatelny.ToString & "], [Poznamka : " & Poznamka & "]")

        ' The command runs on the instance's shared Connection. The Finally block passes it to
        ' Me.Close on early returns, on success and on failure alike.
        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New AddExpeditionBalikResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            ' A missing shipment returns NotFound before any GUID, barcode or row is made.
            If Not (VerifyExpeditionExistByIDExpedice(IDExpedice, False)) Then Return New AddExpeditionBalikResponse(StatusInfo.NotFound, "NotFound")

            ' Generate uniq key bal
            Dim sGUID As String = Guid.NewGuid().ToString.ToUpper

            ' Generove barcode
            Dim genBarcodeResponse As GenerateBalikBarcodeResponse = Me.GenerateBalikBarcode(IDExpedice, sGUID)
            ' A failed barcode, for example when the shipment header row is missing, returns Error
            ' with the helper's ErrorText after a line break, and nothing is inserted.
            If genBarcodeResponse.Status <> GenerateBalikStatus.OK Then Return New AddExpeditionBalikResponse(StatusInfo.Error, "Barcode generate error" & vbNewLine & genBarcodeResponse.ErrorText)

            ' The sixteen ? placeholders are positional. OleDb binds parameters in the order they
            ' are added, not by their @p names, so the Add calls below must follow this column
            ' list exactly.
            SQLCommand.CommandText = "INSERT INTO exped_bl (hl_ai, por_bal,kod_baleni, kg_brutto, delka_cm, sirka_cm, vyska_cm," _
            & "vrat_obal, stoh, barcode, poznampl,zapis,id,barva,bold,mark) values ( ?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?) "

            ' hl_ai links the parcel to the shipment header, whose key EXPED_HL.ai is also read by
            ' GenerateBalikBarcode.
            SQLCommand.Parameters.Add("@p1", Data.OleDb.OleDbType.Integer).Value = IDExpedice
            ' The position is one more than the highest por_bal of this shipment. A shipment
            ' with no parcels gives NULL there, which Val turns into 0, so the first parcel
            ' gets 1. A read error there is raised, so the call returns Error.
            SQLCommand.Parameters.Add("@p2", Data.OleDb.OleDbType.Integer).Value = GetBalikPoradi(IDExpedice) + 1
            SQLCommand.Parameters.Add("@p3", Data.OleDb.OleDbType.BSTR).Value = KodBaleni
            SQLCommand.Parameters.Add("@p4", Data.OleDb.OleDbType.Decimal).Value = Vaha
            SQLCommand.Parameters.Add("@p5", Data.OleDb.OleDbType.Double).Value = Delka
            SQLCommand.Parameters.Add("@p6", Data.OleDb.OleDbType.Double).Value = Sirka
            SQLCommand.Parameters.Add("@p7", Data.OleDb.OleDbType.Double).Value = Vyska
            ' vrat_obal and stoh store the two flags as 1 or 0 integers.
            SQLCommand.Parameters.Add("@p8", Data.OleDb.OleDbType.Integer).Value = IIf(VratnyObal, 1, 0)
            SQLCommand.Parameters.Add("@p9", Data.OleDb.OleDbType.Integer).Value = IIf(Stohovatelny, 1, 0)
            ' The barcode is the one built above from this row's GUID, so it is computed before
            ' the row exists.
            SQLCommand.Parameters.Add("@p10", Data.OleDb.OleDbType.BSTR).Value = genBarcodeResponse.BarCode
            SQLCommand.Parameters.Add("@p11", Data.OleDb.OleDbType.BSTR).Value = Poznamka
            ' zapis records the server's local time of the insert.
            SQLCommand.Parameters.Add("@p12", Data.OleDb.OleDbType.DBTimeStamp).Value = Now
            ' id holds the same uppercase GUID whose first ten letters and digits open the
            ' barcode.
            SQLCommand.Parameters.Add("@p13", Data.OleDb.OleDbType.BSTR).Value = sGUID
            ' barva, bold and mark start at 0, 0 and False on every new parcel.
            SQLCommand.Parameters.Add("@p14", Data.OleDb.OleDbType.Integer).Value = 0
            SQLCommand.Parameters.Add("@p15", Data.OleDb.OleDbType.Integer).Value = 0
            SQLCommand.Parameters.Add("@p16", Data.OleDb.OleDbType.Boolean).Value = False

            ' The affected-row count is not checked, so reaching the next line counts as success.
            SQLCommand.ExecuteNonQuery()

            Return New AddExpeditionBalikResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("AddExpeditionBalik", ex.ToString)
            Return New AddExpeditionBalikResponse(StatusInfo.Error, ex.ToString)
        Finally
            Me.Close(SQLCommand)
        End Try

    End Function


#End Region

#Region "Balik"

    ''' <summary>
    ''' Returns the highest por_bal among the shipment's parcels, which AddExpeditionBalik
    ''' increments to number the next parcel. Unlike the other helpers here, it rethrows after
    ''' logging so that a failed read cannot yield a wrong position.
    ''' </summary>
    Private Function GetBalikPoradi(ByVal IDExpedice As Long) As Integer

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetBalikPoradi [IDExpedice : " & IDExpedice & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            ' IDExpedice is a Long, so the concatenation puts only its digits into the SQL.
            SQLCommand.CommandText = "SELECT max(por_bal) from EXPED_BL WHERE hl_ai = " & IDExpedice
            ' Val of NULL & "" is 0, so a shipment with no parcels returns 0. A query error
            ' is logged and raised to the caller.
            Return Val(SQLCommand.ExecuteScalar & "")

        Catch ex As Exception
            Debug.ErrorLogger("GetBalikPoradi", ex.ToString)
            Throw
        Finally
            Me.Close(SQLCommand)
        End Try

    End Function

    ''' <summary>
    ''' Counts the parcel rows of a shipment. SendBalikDataToNeoShip uses this count when the count
    ''' was not entered by hand; for example, three exped_bl rows with this hl_ai give 3. A read
    ''' error is logged and gives 0, so the package would then be sent with a count of 0.
    ''' </summary>
    Private Function GetBalikPocetCelkem(ByVal IDExpedice As Long) As Integer

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetBalikPoradi [IDExpedice : " & IDExpedice & "]")
        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            ' count(hl_ai) counts every matched row, because the WHERE clause makes hl_ai non-null
            ' in each of them.
            SQLCommand.CommandText = "SELECT count(hl_ai) as pocet from EXPED_BL WHERE hl_ai = " & IDExpedice
            Return Val(SQLCommand.ExecuteScalar & "")

        Catch ex As Exception
            Debug.ErrorLogger("GetBalikPocetCelkem", ex.ToString)
            Return 0
        Finally
            Me.Close(SQLCommand)
        End Try

    End Function

    ''' <summary>
    ''' Gives the invoice's variable symbol (vs) for GetNeoshipReferenceNumber. A vs padded with
    ''' spaces is trimmed, and a NULL vs gives "" because NULL &amp; "" is "". With no invoice row
    ''' the document number is returned as text, and a read error returns "".
    ''' </summary>
    Private Function GetFakturaVariabSymbol(ByVal IDDoklad As Long) As String

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetFakturaVariable [IDDoklad : " & IDDoklad & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection
        Dim SQLDataReader As OleDbDataReader = Nothing

        Try

            SQLCommand.CommandText = "SELECT vs from FAKT_HL WHERE doklad = " & IDDoklad
            SQLDataReader = SQLCommand.ExecuteReader()

            ' Only the first matching row is read.
            If SQLDataReader.Read Then
                Return Trim(SQLDataReader("vs") & "")
            Else
                Return IDDoklad.ToString
            End If


        Catch ex As Exception
            Debug.ErrorLogger("GetFakturaVariabSymbol", ex.ToString)
            Return ""
        Finally
            ' The reader is closed together with the command, because an open reader would keep
            ' the shared connection busy.
            Me.Close(SQLDataReader, SQLCommand)
        End Try

    End Function

    ''' <summary>
    ''' Gives the carrier and parcel-shop id from the order (OBJ) or invoice (FAK) header of the
    ''' shipment's document. A missing row or any error falls back to Ceska_Posta with no parcel
    ''' shop.
    ''' </summary>
    Private Function GetBalikDoprava(ByVal KDruh As String, ByVal IDDoklad As Long) As BalikDoprava

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetBalikDoprava [KDRUH : " & KDruh & "] [IDDoklad : " & IDDoklad & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection
        Dim SQLDataReader As OleDbDataReader = Nothing

        Try

            ' Any KDruh other than OBJ or FAK leaves CommandText empty. ExecuteReader then throws,
            ' and the Catch returns the Ceska_Posta default.
            Select Case KDruh.ToUpper
                Case "OBJ" : SQLCommand.CommandText = "SELECT doprava,o_id from OBJED_HL WHERE doklad = " & IDDoklad
                Case "FAK" : SQLCommand.CommandText = "SELECT doprava,o_id from FAKT_HL WHERE doklad = " & IDDoklad
            End Select

            SQLDataReader = SQLCommand.ExecuteReader()

            If SQLDataReader.Read = True Then
                ' The document's numeric doprava is translated through the cached carrier map in
                ' GetNeoshipDopravaID.
                Dim NeoshipDoprava As Core.Enums.NeoshipDopravy = Me.GetNeoshipDopravaID(Val(SQLDataReader("doprava") & ""))
                Dim OID As String = Trim(SQLDataReader("o_id") & "")
                ' An o_id shorter than two characters, such as "0" or "", counts as no parcel
                ' shop.
                If OID.Length < 2 Then OID = ""
                Return New BalikDoprava(NeoshipDoprava, OID)
            Else
                Return New BalikDoprava(Core.Enums.NeoshipDopravy.Ceska_Posta, "")
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetBalikDoprava", ex.ToString)
            Return New BalikDoprava(Core.Enums.NeoshipDopravy.Ceska_Posta, "")
        Finally
            Me.Close(SQLDataReader, SQLCommand)
        End Try

    End Function

    ''' <summary>
    ''' Finds the carrier for a reference number by matching it as either an order document number
    ''' or an invoice variable symbol. The parcel shop is always "" on this path.
    ''' </summary>
    Private Function GetBalikDoprava_ReferenceNumber(ByVal RefNumber As String) As BalikDoprava
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetBalikDoprava_ReferenceNumber [RefNumber : " & RefNumber & "]")
        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection
        Dim SQLDataReader As OleDbDataReader = Nothing
        Try
            ' Only digits, optionally surrounded by whitespace, reach the SQL. Anything else,
            ' including Nothing (Nothing & "" is ""), returns Ceska_Posta at once.
            If Not Regex.IsMatch(RefNumber & "", "^\s*\d+\s*$") Then Return New BalikDoprava(Core.Enums.NeoshipDopravy.Ceska_Posta, "")
            ' The union joins the matches from both tables. When an order and an invoice match
            ' with different carriers, TOP 1 with ORDER BY doprava DESC keeps the higher carrier
            ' number.
            SQLCommand.CommandText = "select top 1 * FROM ( select doprava from objed_hl where doklad = " & RefNumber & " union select doprava from fakt_hl where vs = " & RefNumber & " ) DTBL ORDER BY doprava DESC "
            SQLDataReader = SQLCommand.ExecuteReader()
            If SQLDataReader.Read = True Then
                Dim NeoshipDoprava As Core.Enums.NeoshipDopravy = Me.GetNeoshipDopravaID(Val(SQLDataReader("doprava") & ""))
                Return New BalikDoprava(NeoshipDoprava, "")
            Else
                Return New BalikDoprava(Core.Enums.NeoshipDopravy.Ceska_Posta, "")
            End If
        Catch ex As Exception
            Debug.ErrorLogger("GetBalikDoprava_ReferenceNumber", ex.ToString)
            Return New BalikDoprava(Core.Enums.NeoshipDopravy.Ceska_Posta, "")
        Finally
            Me.Close(SQLDataReader, SQLCommand)
        End Try
    End Function

    ''' <summary>
    ''' Maps a VELVALOR carrier number (DOPRAVY.DOPRAVA) to the NeoShip carrier whose name its
    ''' DOPRAVY.NAZEV holds. DOPRAVY is read once into iNeoshipDopravy. An unknown number, a name
    ''' with no NeoShip carrier in it, or a read error gives Ceska_Posta.
    ''' </summary>
    Private Function GetNeoshipDopravaID(ByVal VELVALORDopravaID As Integer) As Core.Enums.NeoshipDopravy
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetNeoshipDopravaID [VELVALORDopravaID : " & VELVALORDopravaID & "]")

        ' The map is filled only while iNeoshipDopravy is Nothing. Once filled, later changes to
        ' DOPRAVY are not seen while this instance holds the list.
        If iNeoshipDopravy Is Nothing Then
            Dim SQLCommand = New OleDbCommand
            SQLCommand.Connection = Me.Connection
            Dim SQLDataReader As OleDbDataReader = Nothing
            Try
                ' The keys are matched as substrings of the upper-cased name, so both "PACKETA"
                ' and the accented "ZÁSILKOVNA" map to Packeta.
                Dim Nazvy As New Dictionary(Of String, Core.Enums.NeoshipDopravy) From {{"GLS", Core.Enums.NeoshipDopravy.GLS}, {"SPS", Core.Enums.NeoshipDopravy.SPS},
                    {"PACKETA", Core.Enums.NeoshipDopravy.Packeta}, {"ZÁSILKOVNA", Core.Enums.NeoshipDopravy.Packeta}, {"123", Core.Enums.NeoshipDopravy.Kurier123}, {"DPD", Core.Enums.NeoshipDopravy.DPD}}
                Dim lDopravy As New List(Of NeoshipDoprava)

                SQLCommand.CommandText = "SELECT doprava, nazev FROM DOPRAVY"
                SQLDataReader = SQLCommand.ExecuteReader()
                While SQLDataReader.Read
                    Dim sNazev As String = Trim(SQLDataReader("nazev") & "").ToUpper
                    ' When a name contains several keys, First takes whichever the dictionary
                    ' enumerates first. With no key present, DefaultIfEmpty supplies Ceska_Posta.
                    ' For example, "Kurýr 123" upper-cased contains "123" and becomes Kurier123.
                    Dim NeoshipDoprava = Nazvy.Where(Function(n) sNazev.Contains(n.Key)).Select(Function(n) n.Value).DefaultIfEmpty(Core.Enums.NeoshipDopravy.Ceska_Posta).First
                    lDopravy.Add(New NeoshipDoprava(Val(SQLDataReader("doprava") & ""), NeoshipDoprava))
                End While
                ' The cache is assigned only after every row is read. A failure part-way leaves it
                ' Nothing, so the next call reloads the whole table instead of using a partial
                ' list.
                iNeoshipDopravy = lDopravy
            Catch ex As Exception
                Debug.ErrorLogger("GetNeoshipDopravaID", ex.ToString)
                Return Core.Enums.NeoshipDopravy.Ceska_Posta
            Finally
                Me.Close(SQLDataReader, SQLCommand)
            End Try
        End If

        ' This is a linear search in table order, so if two rows share a carrier number, the first
        ' one wins.
        For Each oDoprava As NeoshipDoprava In iNeoshipDopravy
            If oDoprava.VELVALORDopravaID = VELVALORDopravaID Then Return oDoprava.NeoshipDopravaID
        Next
        Return Core.Enums.NeoshipDopravy.Ceska_Posta
    End Function

    ''' <summary>
    ''' Builds a parcel barcode from the row GUID and the shipment's document type and number read
    ''' from EXPED_HL. A missing header or a read error returns Status Error with text instead of
    ''' throwing.
    ''' </summary>
    Private Function GenerateBalikBarcode(ByVal IDExpedice As Long, ByVal IDPolozka As String) As GenerateBalikBarcodeResponse
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GenerateBalikBarcode [IDExpedice : " & IDExpedice & "] , [IDPolozka : " & IDPolozka & "]")
        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection
        Dim SQLDataReader As OleDbDataReader = Nothing

        Try

            SQLCommand.CommandText = "SELECT k_druh,k_doklad FROM EXPED_HL WHERE ai = " & IDExpedice
            SQLDataReader = SQLCommand.ExecuteReader()

            Dim ResultBalik As New GenerateBalikBarcodeResponse

            If SQLDataReader.Read = True Then

                Dim KDruh As String = Trim(SQLDataReader("k_druh") & "")
                ' A k_doklad that is empty or not numeric becomes 0 through Val.
                Dim KDoklad As Long = Val(SQLDataReader("k_doklad") & "")

                ' Everything except letters and digits is removed, up to the first 10 characters
                ' are kept, and the document type and number are appended. For example, GUID
                ' "3F2A9C1E-7B4D-…" with OBJ and 1520 gives "3F2A9C1E7BOBJ1520".
                Dim strBarcode As String = Mid(Regex.Replace(IDPolozka, "[^A-Ža-ž0-9]", ""), 1, 10) & Trim(KDruh) & KDoklad.ToString

                ResultBalik.BarCode = strBarcode.ToUpper
                ResultBalik.ErrorText = ""
                ResultBalik.Status = GenerateBalikStatus.OK
            Else

                ' AddExpeditionBalik relays this text after its "Barcode generate error" line.
                ResultBalik.BarCode = ""
                ResultBalik.ErrorText = "Expedice not found in DB"
                ResultBalik.Status = GenerateBalikStatus.Error
            End If

            Return ResultBalik

        Catch ex As Exception
            Debug.ErrorLogger("GenerateBalikBarcode", ex.ToString)
            Dim ResultBalik As New GenerateBalikBarcodeResponse
            ResultBalik.BarCode = ""
            ResultBalik.ErrorText = ex.ToString
            ResultBalik.Status = GenerateBalikStatus.Error

            Return ResultBalik

        Finally
            Me.Close(SQLDataReader, SQLCommand)
        End Try
    End Function

#End Region

#Region "Collector - Přijímaní"

    ''' <summary>
    ''' Reads a receipt header together with the total quantity of its lines. A missing receipt
    ''' returns NotFound with no data, and an exception returns Error with its text.
    ''' </summary>
    Public Function GetPrijemka(WebServicePassword As String, IDDoklad As Long) As GetPrijemkaResponse Implements IAPSIWCFService.GetPrijemka
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPrijemka [WebServicePassword : " & WebServicePassword & "] , [IDDoklad : " & IDDoklad & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Dim SQLDataReader As OleDbDataReader = Nothing

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New GetPrijemkaResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            ' The LEFT JOIN keeps a receipt that has no lines. Its POCET is then NULL, which Val
            ' turns into 0.
            SQLCommand.CommandText = "SELECT DAVKA,PRIJ_HL.DOKLAD,PARTNER,FIRMA,POZNAMKA, DOD_FAK, DTBL.POCET FROM PRIJ_HL LEFT JOIN (SELECT Doklad, SUM(MNOZSTVI) As POCET FROM  PRIJ_PL WHERE DOKLAD = " & IDDoklad & " GROUP BY Doklad ) DTBL ON DTBL.DOKLAD  = PRIJ_HL.DOKLAD WHERE PRIJ_HL.DOKLAD =" & IDDoklad
            SQLDataReader = SQLCommand.ExecuteReader()


            If SQLDataReader.Read = True Then
                ' The constructor takes batch, document, partner, company, note, supplier invoice
                ' and quantity in this order. Text fields are trimmed and numeric ones go through
                ' Val.
                Dim ResultBalik As New Prijemka(Trim(SQLDataReader("DAVKA") & ""), Val(SQLDataReader("DOKLAD") & ""), Val(SQLDataReader("PARTNER") & ""), Trim(SQLDataReader("FIRMA") & ""), Trim(SQLDataReader("POZNAMKA") & ""), Trim(SQLDataReader("DOD_FAK") & ""), Val(SQLDataReader("POCET") & ""))
                Return New GetPrijemkaResponse(StatusInfo.OK, "", ResultBalik)
            Else
                Return New GetPrijemkaResponse(StatusInfo.NotFound, "NotFound", Nothing)
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetPrijemka", ex.ToString)
            Return New GetPrijemkaResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Me.Close(SQLDataReader, SQLCommand)
        End Try
    End Function

    ''' <summary>
    ''' Sets kontrola_r to 1 or 0 on all lines of a shipment, matching IDDoklad against
    ''' EXPED_PL.HL_AI. It returns OK even when no line matched, because the row count is not
    ''' checked.
    ''' </summary>
    Public Function SetExpediceKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.SetExpediceKontrolaRucneVsechnyPolozky

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetExpediceKontrolaRucneVsechnyPolozky [WebServicePassword : " & WebServicePassword & "] , [IDDoklad : " & IDDoklad & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")

            If Hodnota = True Then
                SQLCommand.CommandText = "UPDATE EXPED_PL SET kontrola_r=1 WHERE HL_AI=" & IDDoklad
            Else
                SQLCommand.CommandText = "UPDATE EXPED_PL SET kontrola_r=0 WHERE HL_AI=" & IDDoklad
            End If

            SQLCommand.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("SetExpediceKontrolaRucneVsechnyPolozky", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Me.Close(SQLCommand)
        End Try
    End Function

    ''' <summary>
    ''' Sets kontrola_r to 1 or 0 on every PRIJ_PL line of the receipt. It returns OK even when no
    ''' line matched.
    ''' </summary>
    Public Function SetPrijemkaKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.SetPrijemkaKontrolaRucneVsechnyPolozky

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetPrijemkaKontrolaRucneVsechnyPolozky [WebServicePassword : " & WebServicePassword & "] , [IDDoklad : " & IDDoklad & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")

            If Hodnota = True Then
                SQLCommand.CommandText = "UPDATE PRIJ_PL SET kontrola_r=1 WHERE DOKLAD=" & IDDoklad
            Else
                SQLCommand.CommandText = "UPDATE PRIJ_PL SET kontrola_r=0 WHERE DOKLAD=" & IDDoklad
            End If

            SQLCommand.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("SetPrijemkaKontrolaRucneVsechnyPolozky", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Me.Close(SQLCommand)
        End Try
    End Function

    ''' <summary>
    ''' Sets kontrola_r to 1 or 0 on every predp_pl line of the document. It returns OK even when no
    ''' line matched.
    ''' </summary>
    Public Function SetPredPrijemkaKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.SetPredPrijemkaKontrolaRucneVsechnyPolozky

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetPredPrijemkaKontrolaRucneVsechnyPolozky [WebServicePassword : " & WebServicePassword & "] , [IDDoklad : " & IDDoklad & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim SQLCommand = New OleDbCommand
        SQLCommand.Connection = Me.Connection

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")

            If Hodnota = True Then
                SQLCommand.CommandText = "UPDATE predp_pl SET kontrola_r=1 WHERE DOKLAD=" & IDDoklad
            Else
                SQLCommand.CommandText = "UPDATE predp_pl SET kontrola_r=0 WHERE DOKLAD=" & IDDoklad
            End If

            SQLCommand.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("SetPredPrijemkaKontrolaRucneVsechnyPolozky", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Me.Close(SQLCommand)
        End Try
    End Function


#End Region

#Region "NeoShip"

    ''' <summary>
    ''' Sends the shipment's parcels to NeoShip as one package (receiver from the shipment header,
    ''' sender from VARIAB), records the shipment id on the shipment and returns its PDF label. A
    ''' failed log-in gives TokenError, a refused package Error with NeoShip's messages per field,
    ''' and a label that cannot be fetched for the sent package PDFLabelError.
    ''' </summary>
    Public Function SendBalikDataToNeoShip(WebServicePassword As String, IDExpedice As Long, ZebraLabel As Boolean, GLS As Boolean, MnozstviRucne As Boolean) As SendBalikDataToNeoShipResponse Implements IAPSIWCFService.SendBalikDataToNeoShip

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SendBalikDataToNeoShip [WebServicePassword : ***] , [IDExpedice : " & IDExpedice & "] , [ZebraLabel : " & ZebraLabel.ToString & "] , [GLS : " & GLS.ToString & "] , [MnozstviRucne : " & MnozstviRucne.ToString & "]")

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            ' A header that cannot be read stops the call with its error text, before any log-in
            ' is tried.
            Dim Hlavicka As BalikyHlavicka = GetBalikyHlavicka(IDExpedice)
            If Hlavicka.Status <> BalikyHlavickaStatus.OK Then Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.Error, Hlavicka.ErrorText, Nothing)

            Dim ErrorText As String = ""
            ' GetNeoshipToken fills ErrorText by reference, and an empty token means the log-in
            ' failed.
            Dim Token As String = GetNeoshipToken(ErrorText)
            If Token = "" Then Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.TokenError, ErrorText, Nothing)

            Dim Doprava As BalikDoprava = GetBalikDoprava(Hlavicka.KDruh, Val(Hlavicka.KDoklad))
            ' The GLS flag overrides only the carrier. The parcel shop is still the one taken from
            ' the document.
            Dim Dopravce As Core.Enums.NeoshipDopravy = IIf(GLS, Core.Enums.NeoshipDopravy.GLS, Doprava.NeoshipDoprava)
            Dim Odesilatel As Address_V2 = GetNeoshipSenderAddress_V2()

            Dim Balik As New Package_V2
            ' This reference number is also the key used later to fetch the label, so both steps
            ' must compute it the same way.
            Balik.reference_number = GetNeoshipReferenceNumber(Hlavicka)
            Balik.sender_name = Odesilatel.sender_name
            Balik.sender_company = Odesilatel.sender_company
            Balik.sender_street = Odesilatel.sender_street
            Balik.sender_house_number = Odesilatel.sender_house_number
            Balik.sender_city = Odesilatel.sender_city
            Balik.sender_zip = Odesilatel.sender_zip
            Balik.sender_state_code = Odesilatel.sender_state_code
            Balik.sender_email = Odesilatel.sender_email
            Balik.sender_phone = Odesilatel.sender_phone
            ' The company name goes into receiver_name, and receiver_company stays empty.
            Balik.receiver_name = Hlavicka.Firma
            Balik.receiver_company = ""
            Balik.receiver_street = Hlavicka.Ulice
            Balik.receiver_house_number = Hlavicka.DumCislo
            Balik.receiver_city = Hlavicka.Mesto
            Balik.receiver_zip = Hlavicka.PSC
            Balik.receiver_state_code = Hlavicka.KodZeme
            Balik.receiver_email = Hlavicka.Email
            Balik.receiver_phone = Hlavicka.Telefon
            ' Cash on delivery and insurance are sent only when set; the COD reference is the
            ' reference number when it is numeric.
            If Hlavicka.DobirkaCastka > 0 Then
                Balik.cod_price = Hlavicka.DobirkaCastka
                Balik.cod_currency_code = Hlavicka.DobirkaMena
                Dim CODReference As Integer
                ' A reference number above Integer.MaxValue also fails TryParse, and cod_reference
                ' is then left unset.
                If Integer.TryParse(Balik.reference_number, CODReference) Then Balik.cod_reference = CODReference
            End If
            If Hlavicka.PojisteniCastka > 0 Then Balik.insurance = Hlavicka.PojisteniCastka
            Balik.reverse = False
            Balik.parcelshop = Doprava.ParcelShop
            ' The parcel count is the one entered by hand at packing, or else the number of parcel rows.
            Balik.count_of_packages = IIf(MnozstviRucne, Hlavicka.PocetBaliku, GetBalikPocetCelkem(IDExpedice))

            Dim Odpoved As String = ""
            ' The carrier's enum number is appended to the path, so each carrier has its own
            ' endpoint.
            Select Case NeoshipPost("package/" & CInt(Dopravce), Balik, Token, Odpoved)
                ' Both 200 and 201 fall through to recording the package.
                Case 200, 201
                Case 401
                    ' Clearing the cached token makes the next call log in again.
                    iNeoshipToken = Nothing
                    Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.TokenError, Odpoved, Nothing)
                Case 400
                    ' The messages of each field NeoShip refused, one line a field.
                    Dim Chyby As Package_V2_Error_Response = JsonConvert.DeserializeObject(Of Package_V2_Error_Response)(Odpoved)
                    ' The error response's public fields are read by reflection. Each field that
                    ' is set is treated as a list of messages, so a field receiver_zip holding
                    ' "invalid" becomes the line "receiver_zip : invalid".
                    Dim Text As String = String.Join(vbNewLine, From Pole In GetType(Package_V2_Error_Response).GetFields Where Pole.GetValue(Chyby) IsNot Nothing Select Pole.Name & " : " & String.Join(", ", CType(Pole.GetValue(Chyby), List(Of String))))
                    ' When no field was set, the raw answer body is returned instead.
                    Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.Error, IIf(Text = "", Odpoved, Text), Nothing)
                Case Else
                    Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.Error, Odpoved, Nothing)
            End Select

            ' Stav 1 marks the shipment as sent, with the carrier and NeoShip's package id.
            Dim Odeslano As NeoshipV2_SendPackageOKData = JsonConvert.DeserializeObject(Of NeoshipV2_SendPackageOKData)(Odpoved)
            ' If recording fails, the package already exists at NeoShip, and the error text gives
            ' its id.
            If Not UpdateExpediceDopravaStav(IDExpedice, 1, Dopravce.ToString, Odeslano.id) Then Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.Error, "NeoShip package " & Odeslano.id & " not recorded on the expedition", Nothing)

            ' The label is fetched with the same token and reference number, so no second log-in
            ' is needed.
            Dim Stitek As GetNeoShipPDFLabelResponse = GetNeoshipPDFLabel(Balik.reference_number, Dopravce, ZebraLabel, Token)
            ' Any label failure is reported as PDFLabelError, even when the underlying status was
            ' a token error.
            If Stitek.Status <> NeoShipStatusInfo.OK Then Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.PDFLabelError, Stitek.ErrorText, Nothing)

            Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.OK, "", Stitek.File)

        Catch ex As Exception
            ' There is no Finally here, because the helpers called above close their own commands.
            Debug.ErrorLogger("SendBalikDataToNeoShip", ex.ToString)
            Return New SendBalikDataToNeoShipResponse(NeoShipStatusInfo.Error, ex.ToString, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' The PDF label of the packages sent for the shipment, with its document's carrier (or GLS).
    ''' </summary>
    Public Function GetNeoShipPDFLabel_IDExpedice(WebServicePassword As String, IDExpedice As Long, ZebraLabel As Boolean, GLS As Boolean, Optional _Token As String = "") As GetNeoShipPDFLabelResponse Implements IAPSIWCFService.GetNeoShipPDFLabel_IDExpedice

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetNeoShipPDFLabel_IDExpedice [WebServicePassword : ***] , [IDExpedice : " & IDExpedice & "] , [ZebraLabel : " & ZebraLabel.ToString & "] , [GLS : " & GLS.ToString & "]")

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            Dim Hlavicka As BalikyHlavicka = GetBalikyHlavicka(IDExpedice)
            If Hlavicka.Status <> BalikyHlavickaStatus.OK Then Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.Error, Hlavicka.ErrorText, Nothing)

            Dim Doprava As BalikDoprava = GetBalikDoprava(Hlavicka.KDruh, Val(Hlavicka.KDoklad))
            ' Reference and carrier follow the same rules as SendBalikDataToNeoShip, so the label
            ' matches the package that was sent. An empty _Token makes GetNeoshipPDFLabel log in.
            Return GetNeoshipPDFLabel(GetNeoshipReferenceNumber(Hlavicka), IIf(GLS, Core.Enums.NeoshipDopravy.GLS, Doprava.NeoshipDoprava), ZebraLabel, _Token)

        Catch ex As Exception
            Debug.ErrorLogger("GetNeoShipPDFLabel_IDExpedice", ex.ToString)
            Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.Error, ex.ToString, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' The PDF label of the packages sent under the variable symbol (order number or invoice VS).
    ''' </summary>
    Public Function GetNeoShipPDFLabel_VarSymbol(WebServicePassword As String, VarSymbol As String, ZebraLabel As Boolean, GLS As Boolean, Optional _Token As String = "") As GetNeoShipPDFLabelResponse Implements IAPSIWCFService.GetNeoShipPDFLabel_VarSymbol

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetNeoShipPDFLabel_VarSymbol [WebServicePassword : ***] , [VarSymbol : " & VarSymbol & "] , [ZebraLabel : " & ZebraLabel.ToString & "] , [GLS : " & GLS.ToString & "]")

        Try

            If Not (VerifyWebServicePassword(WebServicePassword)) Then Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            Dim Doprava As BalikDoprava = GetBalikDoprava_ReferenceNumber(VarSymbol)
            ' The variable symbol is trimmed before use, and Nothing becomes "". Without a match
            ' and without GLS, the carrier is Ceska_Posta.
            Return GetNeoshipPDFLabel(Trim(VarSymbol & ""), IIf(GLS, Core.Enums.NeoshipDopravy.GLS, Doprava.NeoshipDoprava), ZebraLabel, _Token)

        Catch ex As Exception
            Debug.ErrorLogger("GetNeoShipPDFLabel_VarSymbol", ex.ToString)
            Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.Error, ex.ToString, Nothing)
        End Try

    End Function

    ''' <summary>
    ''' The package's reference number: the variable symbol for an invoice, otherwise the document number.
    ''' </summary>
    Private Function GetNeoshipReferenceNumber(Hlavicka As BalikyHlavicka) As String
        ' KDruh is compared without regard to case. An invoice that is not found yields the
        ' document number, and a read error yields "".
        If Hlavicka.KDruh.ToUpper = "FAK" Then Return GetFakturaVariabSymbol(Val(Hlavicka.KDoklad))
        Return Hlavicka.KDoklad
    End Function

    ''' <summary>
    ''' Fetches the label of the packages with the reference number. The action names the carrier,
    ''' print_type is "zebra" (a 4x6" label each) or "a4" (four on a sheet, from position 1).
    ''' </summary>
    Private Function GetNeoshipPDFLabel(ReferenceNumber As String, Dopravce As Core.Enums.NeoshipDopravy, ZebraLabel As Boolean, Token As String) As GetNeoShipPDFLabelResponse
        Dim ErrorText As String = ""
        ' A token passed in by the caller is reused, and only an empty one causes a log-in.
        If Token = "" Then Token = GetNeoshipToken(ErrorText)
        If Token = "" Then Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.TokenError, ErrorText, Nothing)

        Dim Pozadavek As New NeoshipV2_GetPDFRequest
        ' The action is the enum name in lower case, for example GLS becomes "gls" and Kurier123
        ' becomes "kurier123".
        Pozadavek.action = Dopravce.ToString.ToLower
        Pozadavek.print_type = IIf(ZebraLabel, "zebra", "a4")
        Pozadavek.sticker_position = 1
        Pozadavek.reference_numbers.Add(ReferenceNumber)

        Dim Odpoved As String = ""
        Select Case NeoshipPost("package/sticker", Pozadavek, Token, Odpoved)
            ' Only 200 counts as success here. The labels field of the answer becomes the returned
            ' file.
            Case 200
                Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.OK, "", JsonConvert.DeserializeObject(Of NeoshipV2_GetPDFOKData)(Odpoved).labels)
            Case 401
                iNeoshipToken = Nothing
                Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.TokenError, Odpoved, Nothing)
            Case Else
                Return New GetNeoShipPDFLabelResponse(NeoShipStatusInfo.PDFLabelError, Odpoved, Nothing)
        End Select
    End Function

    ''' <summary>
    ''' The cached NeoShip token, renewed by a log-in when there is none or it is older than 50
    ''' minutes (NeoShip's tokens last an hour). Returns "" with ErrorText when the log-in fails.
    ''' </summary>
    Private Function GetNeoshipToken(ByRef ErrorText As String) As String
        Try
            ' The token is renewed 50 minutes after its Ziskano time. For example, a token taken
            ' at 10:00 is reused until 10:50 and replaced on the first call after that.
            If iNeoshipToken Is Nothing OrElse iNeoshipToken.Ziskano.AddMinutes(50) < Now Then
                ' The token is cleared first, so a failed log-in leaves no expired token in the
                ' cache.
                iNeoshipToken = Nothing
                Dim Odpoved As String = ""
                If NeoshipPost("login_check", New NeoshipV2_LoginData(iAppSettings.NeoShipUserName, iAppSettings.NeoShipPassword), "", Odpoved) <> 200 Then
                    ' A refused log-in is expected to answer with a JSON body carrying code and
                    ' message, which become ErrorText.
                    Dim Chyba As NeoshipV2_GetTokenErrorData = JsonConvert.DeserializeObject(Of NeoshipV2_GetTokenErrorData)(Odpoved)
                    ErrorText = Chyba.code & " " & Chyba.message
                    Return ""
                End If
                Dim Token As NeoshipV2_GetTokenOKData = JsonConvert.DeserializeObject(Of NeoshipV2_GetTokenOKData)(Odpoved)
                ' refresh_token is stored, but renewal here always performs a full log-in.
                iNeoshipToken = New NeoshipTokenData(Token.token, Token.refresh_token)
            End If
            Return iNeoshipToken.token
        Catch ex As Exception
            Debug.ErrorLogger("GetNeoshipToken", ex.ToString)
            ' Only the exception message is returned to the caller. The full text goes to the
            ' error log.
            ErrorText = ex.Message
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' POSTs Data as JSON to NeoShipURL/Cesta, with the Bearer token when one is given, and returns
    ''' the HTTP status code with the answer's body in Odpoved.
    ''' </summary>
    Private Function NeoshipPost(Cesta As String, Data As Object, Token As String, ByRef Odpoved As String) As Integer
        ' A new HttpClient is created for each request and disposed by Using.
        Using Klient As New Net.Http.HttpClient
            ' The log-in call passes "", so it is sent without an Authorization header.
            If Token <> "" Then Klient.DefaultRequestHeaders.Authorization = New Net.Http.Headers.AuthenticationHeaderValue("Bearer", Token)
            ' TrimEnd makes a configured URL with or without a trailing slash produce exactly one
            ' slash before Cesta. Result blocks until the answer arrives.
            Dim Vysledek As Net.Http.HttpResponseMessage = Klient.PostAsync(iAppSettings.NeoShipURL.TrimEnd("/"c) & "/" & Cesta, New Net.Http.StringContent(JsonConvert.SerializeObject(Data), Text.Encoding.UTF8, "application/json")).Result
            ' The body is read whatever the status, so callers can parse error bodies as well.
            ' PostAsync does not throw on 4xx or 5xx statuses, only on transport failures.
            Odpoved = Vysledek.Content.ReadAsStringAsync.Result
            If iAppSettings.Debug = True Then Debug.DebugLogger("NeoShip " & Cesta & " : " & CInt(Vysledek.StatusCode))
            Return Vysledek.StatusCode
        End Using
    End Function

#End Region

End Class
