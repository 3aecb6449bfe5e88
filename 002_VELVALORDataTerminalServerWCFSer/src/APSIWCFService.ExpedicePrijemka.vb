' Answers three read-only lookups for terminal documents over the class's shared OleDb connection:
' an expedition header with its total quantity, a receipt header with its lines, barcodes and
' barcode sets, and the open order lines that match the receipt's goods. Each method follows the
' same order of steps. It writes an optional debug log, checks the service password, then runs SQL
' built by joining the document number into the text. It reads rows into response objects and
' turns any exception into an Error status. The Finally block passes the reader and command to
' Close on every path, early returns included.
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports System.Data.OleDb

Partial Public Class APSIWCFService
    Implements IAPSIWCFService


#Region "Expedition"

    ''' <summary>
    ''' Reads only the first row whose PRIPR_STAV is 2 and K_DOKLAD equals IDDoklad, so any further
    ''' matching headers are ignored.
    ''' </summary>
    Public Function GetExpedition(WebServicePassword As String, IDDoklad As Long) As GetExpeditionResponse Implements IAPSIWCFService.GetExpedition

        ' The password is masked in the log and only the document number is written.
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetExpedition [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "]")
        ' The reader starts as Nothing so the Finally block has a value to pass to Close even when
        ' the method returns before any query runs.
        Dim vCommand As New OleDbCommand, vDataReader As OleDbDataReader = Nothing
        vCommand.Connection = Connection
        Try


            ' The check sits inside Try, so this early return still goes through the Finally
            ' block.
            If VerifyWebServicePassword(WebServicePassword) = False Then : Return New GetExpeditionResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing) : End If

            ' The derived table sums Mnozstvi per HL_AI, and the LEFT JOIN keeps headers with no
            ' EXPED_PL rows, whose POCET is then NULL.
            vCommand.CommandText = "SELECT AI, K_DOKLAD , K_DRUH  ,PARTNER,FIRMA,ULICE,MESTO,PSC,ZEME,POZNAMKA,PRIPR_TISK,DTBL.POCET FROM EXPED_HL LEFT JOIN (SELECT HL_AI , SUM(Mnozstvi) as POCET FROM EXPED_PL GROUP BY HL_AI) DTBL ON DTBL.HL_AI = EXPED_HL.AI WHERE PRIPR_STAV = 2 " & " And K_DOKLAD =" & IDDoklad
            vDataReader = vCommand.ExecuteReader

            Dim vExpedition As Expedition
            If vDataReader.Read Then
                ' Appending "" turns DBNull into an empty string before Val or Trim, so a missing
                ' number becomes 0 and missing text becomes empty; for example a NULL POCET gives
                ' "" and then 0.
                vExpedition = New Expedition(Val(vDataReader.Item("AI") & ""),
                                             Val(vDataReader.Item("K_DOKLAD") & ""),
                                             Trim(vDataReader.Item("K_DRUH") & ""),
                                             Trim(vDataReader.Item("PARTNER") & ""),
                                             Trim(vDataReader.Item("FIRMA") & ""),
                                             Trim(vDataReader.Item("ULICE") & ""),
                                             Trim(vDataReader.Item("MESTO") & ""),
                                             Trim(vDataReader.Item("PSC") & ""),
                                             Trim(vDataReader.Item("ZEME") & ""),
                                             Trim(vDataReader.Item("POZNAMKA") & ""),
                                             Trim(vDataReader.Item("PRIPR_TISK") & ""),
                                             Val(vDataReader.Item("POCET") & ""))

                Return New GetExpeditionResponse(Enums.StatusInfo.OK, "", vExpedition)
            Else
                ' NotFound covers both a number with no header and a header whose PRIPR_STAV is
                ' not 2.
                Return New GetExpeditionResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing)
            End If


        Catch ex As Exception
            Debug.ErrorLogger("GetExpedition", ex.ToString)
            ' The caller receives the full exception text, stack trace included, as the message.
            Return New GetExpeditionResponse(Enums.StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(vDataReader, vCommand)
        End Try

    End Function


#End Region

#Region "Prijemka"

    ''' <summary>
    ''' Runs two queries on one command: the receipt header first, then its lines joined to barcodes
    ''' and barcode sets. The joins repeat each line once per combination, so the rows are merged
    ''' per line ID before one SadaCarKodu per delivered unit is built.
    ''' </summary>
    Public Function GetPrijemkaDetails(WebServicePassword As String, IDDoklad As Long) As GetPrijemkaDetailsResponse Implements IAPSIWCFService.GetPrijemkaDetails

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPrijemkaDetails [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "]")

        Dim vCommand As New OleDbCommand, vDataReader As OleDbDataReader = Nothing
        vCommand.Connection = Connection
        Try


            If VerifyWebServicePassword(WebServicePassword) = False Then : Return New GetPrijemkaDetailsResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing, Nothing) : End If

            ' This default is replaced when the header row exists; otherwise the method returns
            ' NotFound before it is used.
            Dim vPrijemka As New Prijemka
            ' The inner sum is already filtered to the same document, so POCET is that receipt's
            ' total quantity, or NULL when it has no lines.
            vCommand.CommandText = "SELECT DAVKA,PRIJ_HL.DOKLAD,PARTNER,FIRMA,POZNAMKA, DOD_FAK, DTBL.POCET FROM PRIJ_HL LEFT JOIN (SELECT Doklad, SUM(MNOZSTVI) As POCET FROM PRIJ_PL WHERE DOKLAD = " & IDDoklad & " GROUP BY Doklad ) DTBL ON DTBL.DOKLAD  = PRIJ_HL.DOKLAD WHERE PRIJ_HL.DOKLAD =" & IDDoklad
            vDataReader = vCommand.ExecuteReader

            If vDataReader.Read Then
                vPrijemka = New Prijemka(Trim(vDataReader.Item("DAVKA") & ""),
                                                Val(vDataReader.Item("DOKLAD") & ""),
                                                Val(vDataReader.Item("PARTNER") & ""),
                                                Trim(vDataReader.Item("FIRMA") & ""),
                                                Trim(vDataReader.Item("POZNAMKA") & ""),
                                                Trim(vDataReader.Item("DOD_FAK") & ""),
                                                Val(vDataReader.Item("POCET") & ""))
            Else
                Return New GetPrijemkaDetailsResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing, Nothing)
            End If

            ' The first reader is closed so the same command and connection can run the line
            ' query.
            vDataReader.Close()

            Dim vList As New List(Of PrijemkaItem) 'LIST VRACENYCH DAT
            ' Keyed by trimmed PRIJ_PL.ID; only the first row for an ID builds the item, and later
            ' rows for that ID only add barcodes and set parts.
            Dim vListItems As New Dictionary(Of String, PrijemkaItem) 'NACTENÉ DATA Z DATABAZE
            ' For each line ID, an inner dictionary keyed by code, barcode and assigned barcode
            ' keeps each set part once.
            Dim vListSady As New Dictionary(Of String, Dictionary(Of String, SadaCarKodu_Polozka)) 'UKLADANI SAD PRO JEDNOTLIVA ZBOZI


            ' BARCODE and dodbalkody both join on upper-cased JKPOV plus DODAL, so a line with 2
            ' EANs and 3 set rows comes back as 6 rows; the dictionaries below remove the repeats.
            vCommand.CommandText = "Select PRIJ_PL.ID ,PRIJ_PL.JKPOV, PRIJ_PL.DODAL, PRIJ_PL.NAZEV, PRIJ_PL.POZNAMPL,PRIJ_PL.MNOZSTVI, VYR.NAZEV_TCD,PRIJ_PL.SKLAD, BC.EAN, SADY.dodbal_kod, SADY.barcode, SADY.barcode_pr" & " FROM PRIJ_PL LEFT JOIN VYROBCI VYR On VYR.CISLO_TCD = PRIJ_PL.DODAL LEFT JOIN BARCODE BC ON UPPER(BC.JKPOV)=UPPER(PRIJ_PL.JKPOV) And BC.DODAL=PRIJ_PL.DODAL LEFT JOIN dodbalkody SADY ON UPPER(SADY.JKPOV)=UPPER(PRIJ_PL.JKPOV) And SADY.DODAL=PRIJ_PL.DODAL WHERE PRIJ_PL.DOKLAD=" & IDDoklad
            vDataReader = vCommand.ExecuteReader

            Dim iD As String

            While vDataReader.Read

                iD = Trim(vDataReader.Item("ID") & "")
                If vListItems.ContainsKey(iD) = False Then

                    vListItems.Add(iD, New PrijemkaItem(Trim(vDataReader.Item("ID") & ""),
                                                               Trim(vDataReader.Item("JKPOV") & "").ToUpper,
                                                               Val(vDataReader.Item("DODAL") & ""),
                                                               Trim(vDataReader.Item("NAZEV_TCD") & ""),
                                                               Trim(vDataReader.Item("NAZEV") & ""),
                                                               Trim(vDataReader.Item("POZNAMPL") & ""),
                                                               vDataReader.Item("MNOZSTVI") & "",
                                                               Val(vDataReader.Item("SKLAD") & ""),
                                                               New List(Of String), New List(Of SadaCarKodu)))
                End If

                Dim vEan As String
                vEan = Trim(vDataReader.Item("EAN") & "")
                ' An empty EAN means the BARCODE join found nothing; a repeated EAN from the row
                ' fan-out is skipped by the Contains check.
                If vEan.Length > 0 Then
                    If vListItems(iD).BarCodes.Contains(vEan) = False Then
                        vListItems(iD).BarCodes.Add(vEan)
                    End If
                End If

                Dim vSadaTcd As String
                Dim vSadaBarcode As String
                Dim vSadaPrirazeno As String


                vSadaTcd = Trim(vDataReader.Item("dodbal_kod") & "")
                vSadaBarcode = Trim(vDataReader.Item("barcode") & "")
                vSadaPrirazeno = Trim(vDataReader.Item("barcode_pr") & "")

                ' A set part is kept only when both the code and the barcode are present;
                ' barcode_pr may be empty.
                If vSadaTcd.Length > 0 And vSadaBarcode.Length > 0 Then
                    If vListSady.ContainsKey(iD) = False Then
                        vListSady.Add(iD, New Dictionary(Of String, SadaCarKodu_Polozka))
                    End If

                    ' Composite key, for example code K1 with barcode 123 and an empty barcode_pr
                    ' gives "K1_123_".
                    If vListSady(iD).ContainsKey(vSadaTcd & "_" & vSadaBarcode & "_" & vSadaPrirazeno) = False Then
                        vListSady(iD).Add(vSadaTcd & "_" & vSadaBarcode & "_" & vSadaPrirazeno, New SadaCarKodu_Polozka(vSadaTcd, vSadaBarcode, vSadaPrirazeno))
                    End If
                End If

            End While

            ' Lines without any set rows are added to the result as they were built.
            For Each vPrijemkaItem In vListItems.Values
                If vListSady.ContainsKey(vPrijemkaItem.IDDB) Then
                    Dim vListOFsady As New List(Of SadaCarKodu)
                    Dim vTEmpSada As New List(Of SadaCarKodu_Polozka)

                    For Each vItm In vListSady(vPrijemkaItem.IDDB).Values
                        vTEmpSada.Add(vItm)
                    Next

                    If vTEmpSada.Count > 0 Then
                        Dim vI As Integer = 1
                        ' Builds one set per delivered unit: Dodano of 3 gives three SadaCarKodu,
                        ' each made from the same part list, while 0 or a negative value gives an
                        ' empty list. A value that cannot be converted throws and ends in the
                        ' Error response.
                        Dim vte As Integer = Convert.ToInt32(vPrijemkaItem.Dodano)
                        vI = 1
                        Do While vI <= vte
                            vListOFsady.Add(New SadaCarKodu(vTEmpSada))
                            vI = vI + 1
                        Loop
                    End If
                    ' Replaces the item's Sady with the expanded list.
                    vPrijemkaItem.Sady = vListOFsady
                End If
                vList.Add(vPrijemkaItem)
            Next

            ' A header with no lines still yields NotFound, and the header read above is then not
            ' returned.
            If vList.Count > 0 Then
                Return New GetPrijemkaDetailsResponse(Enums.StatusInfo.OK, "", vPrijemka, vList)
            Else
                Return New GetPrijemkaDetailsResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing, Nothing)
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetPrijemkaDetails", ex.ToString)
            Return New GetPrijemkaDetailsResponse(Enums.StatusInfo.Error, ex.ToString, Nothing, Nothing)
        Finally
            Close(vDataReader, vCommand)
        End Try

    End Function

    ''' <summary>
    ''' For each receipt line, finds order lines with the same DODAL and JKPOV and UC_DOKLAD = 0,
    ''' together with their order header, transport and partner route, ordered by Datum ascending.
    ''' </summary>
    Public Function GetPrijemkaObjednavky(WebServicePassword As String, IDDoklad As Long) As GetObjednavkyResponse Implements IAPSIWCFService.GetPrijemkaObjednavky

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPrijemkaObjednavky [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "]")
        Dim vCommand As New OleDbCommand, vDataReader As OleDbDataReader = Nothing
        vCommand.Connection = Connection
        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then : Return New GetObjednavkyResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing) : End If

            Dim vObjednavkyList As New List(Of Objednavka)
            ' A keyed Collection removes repeats, because an order line appears once for every
            ' receipt line that shares its goods.
            Dim vobjCheck As New Collection
            Dim vIndex As Integer = 0
            ' NVL sets OBJED_AI to -1 when no order header matched, and the outer WHERE drops
            ' those rows, so receipt lines without a matching order contribute nothing.
            vCommand.CommandText = "SELECT OBJPL_ID,OBJEDNAVKA, JKPOV, DODAL,VYROBCE, OBJED_AI,DTBL.FIRMA,DTBL.ULICE,DTBL.DUMCISLO,DTBL.MESTO,OBJEDNANO,DATUM,BOX,DOPRAVY.DOPRAVA,DOPRAVY.NAZEV, ADRESAR.TRASA" &
                " FROM ( SELECT OBJ.ID AS OBJPL_ID , OBJ.OBJEDNAVKA, PRIJ_PL.JKPOV, PRIJ_PL.DODAL,OBJ.PARTNER, VYROBCI.NAZEV_TCD AS VYROBCE, NVL(OBJED_HL.AI,-1) AS OBJED_AI , " &
                " OBJED_HL.FIRMA, OBJED_HL.ULICE, OBJED_HL.DUMCISLO, OBJED_HL.MESTO, OBJ.OBJEDNANO AS OBJEDNANO, OBJ.DATUM AS DATUM, OBJ.BOX, OBJED_HL.DOPRAVA " &
                " FROM PRIJ_PL LEFT JOIN VYROBCI ON VYROBCI.CISLO_TCD = PRIJ_PL.DODAL" &
                " LEFT JOIN (Select * FROM OBJED_PL WHERE UC_DRUH = '' And UC_DOKLAD = 0) OBJ On OBJ.DODAL = PRIJ_PL.DODAL And OBJ.JKPOV = PRIJ_PL.JKPOV" &
                " LEFT JOIN OBJED_HL ON OBJED_HL.AI = OBJ.HL_AI WHERE PRIJ_PL.DOKLAD = " & IDDoklad & " )  DTBL" &
                " LEFT JOIN DOPRAVY ON DOPRAVY.DOPRAVA = DTBL.DOPRAVA" &
                " LEFT JOIN ADRESAR ON ADRESAR.PARTNER = DTBL.PARTNER" &
                " WHERE OBJED_AI <> -1 ORDER BY Datum ASC "
            vDataReader = vCommand.ExecuteReader

            Dim vID As String

            While vDataReader.Read
                vID = Trim(vDataReader.Item("OBJPL_ID") & "").ToUpper
                ' The object, including the GetObjednavkaPocetPolozek result, is built for every
                ' row before the duplicate check decides whether it is kept.
                Dim vitem = New Objednavka(0,
                                           Val(vDataReader.Item("OBJED_AI") & ""),
                                           Trim(vDataReader.Item("OBJEDNAVKA") & ""),
                                           vID,
                                           Trim(vDataReader.Item("JKPOV") & ""),
                                           Val(vDataReader.Item("DODAL") & ""),
                                           Trim(vDataReader.Item("VYROBCE") & ""),
                                           vDataReader.Item("DATUM") & "",
                                           Trim(vDataReader.Item("FIRMA") & ""),
                                           Trim(vDataReader.Item("ULICE") & ""),
                                           Trim(vDataReader.Item("DUMCISLO") & ""),
                                           Trim(vDataReader.Item("MESTO") & ""),
                                           vDataReader.Item("OBJEDNANO") & "",
                                           Trim(vDataReader.Item("BOX") & ""),
                                           Trim(vDataReader.Item("DOPRAVA") & ""),
                                           Trim(vDataReader.Item("NAZEV") & ""),
                                           Trim(vDataReader.Item("TRASA") & ""),
                                           GetObjednavkaPocetPolozek(Val(vDataReader.Item("OBJED_AI") & ""), True))

                If vobjCheck.Contains(vID) = False Then
                    ' SortIndex counts from 1 in order of first appearance, which follows the
                    ' Datum ordering; three distinct order lines get 1, 2 and 3.
                    vIndex = vIndex + 1
                    vitem.SortIndex = vIndex
                    vobjCheck.Add(vitem, vID)
                    vObjednavkyList.Add(vitem)
                End If
            End While

            vobjCheck.Clear()
            vobjCheck = Nothing

            ' NotFound also covers a receipt number with no lines, since that query then returns
            ' no rows.
            If vObjednavkyList.Count > 0 Then
                Return New GetObjednavkyResponse(Enums.StatusInfo.OK, "", vObjednavkyList)
            Else
                Return New GetObjednavkyResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing)
            End If

        Catch ex As Exception
            Debug.ErrorLogger("GetPrijemkaObjednavky", ex.ToString)
            Return New GetObjednavkyResponse(Enums.StatusInfo.Error, ex.ToString, Nothing)
        Finally
            ' Runs after both the returns and the exception path.
            Close(vDataReader, vCommand)
        End Try

    End Function


#End Region


End Class
