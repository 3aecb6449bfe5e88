' Serves a data terminal with a pre-receipt document, an inventory list and the packages of an
' expedition. For a pre-receipt it can read the header and its lines, add delivered or damaged
' quantities to a line, or reset those counts. Every operation checks the service password first
' and then runs an OleDbCommand on the shared Connection. It returns a response object with a
' status, a message and any data; exceptions are logged and sent back as Error status with the
' exception text. The update adds to the same columns that the clear sets back to zero, and
' readers and commands are released in Finally through Close.
Imports VELVALOR.DataTerminal.Server.Core
Imports VELVALOR.DataTerminal.Server.Core.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports System.Data.Common
Imports System.Data.OleDb
Imports System.Web.Script.Serialization
Imports System.Security.AccessControl
Imports System.Text.RegularExpressions



Partial Public Class APSIWCFService
    Implements IAPSIWCFService


#Region "Glob Declaration"

#End Region

#Region "GetPredPrijemkaDetails"
    Public Function GetPredPrijemkaDetails(WebServicePassword As String, IDDoklad As Long) As GetPredPrijemkaDetailsResponse Implements IAPSIWCFService.GetPredPrijemkaDetails

        ' The password is masked in the log; only the document number is written.
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPredPrijemkaDetails [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection
        ' Declared before Try so Finally can reach it; it stays Nothing when the method returns
        ' before any query runs.
        Dim rd As OleDbDataReader = Nothing

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New GetPredPrijemkaDetailsResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing, Nothing)
            End If

            ' Replaced by the instance built from the header row; the default one is never
            ' returned.
            Dim PredPrijemka As New PredPrijemka

            ' The derived table sums OCEKAVANO over the lines of the same document into POCET. The
            ' LEFT JOIN keeps a header that has no lines; POCET is then null and is read as 0
            ' through Val.
            cmd.CommandText = "SELECT DAVKA,PREDP_HL.DOKLAD,PARTNER,FIRMA,POZNAMKA, DOD_FAK,PRIJEMKA, DTBL.POCET FROM PREDP_HL" &
                " LEFT JOIN (SELECT Doklad, SUM(ocekavano) As POCET FROM predp_pl WHERE DOKLAD = " & IDDoklad & " GROUP BY Doklad ) DTBL ON DTBL.DOKLAD  = PREDP_HL.DOKLAD" &
                " WHERE PREDP_HL.DOKLAD =" & IDDoklad

            rd = cmd.ExecuteReader

            ' Only the first header row is used; without one the method returns NotFound before
            ' reading any lines.
            If rd.Read = True Then
                ' Appending "" turns DBNull into an empty string so Trim and Val never see DBNull;
                ' Val of an empty string gives 0.
                PredPrijemka = New PredPrijemka(Trim(rd("DAVKA") & ""), Val(rd("DOKLAD") & ""),
                                                Val(rd("PARTNER") & ""), Trim(rd("FIRMA") & ""),
                                                Trim(rd("POZNAMKA") & ""), Trim(rd("DOD_FAK") & ""),
                                                Val(rd("PRIJEMKA") & ""), CDec(Val(rd("POCET") & "")))
            Else
                Return New GetPredPrijemkaDetailsResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing, Nothing)
            End If

            ' The header reader is closed so the same command and connection can run the item
            ' query.
            rd.Close()

            Dim lItems As New List(Of PredPrijemkaItem)

            ' Keyed by line ID, so the repeated rows that the joins produce for one line collapse
            ' into a single item.
            Dim Polozky As New Dictionary(Of String, PredPrijemkaItem)

            ' For each line ID, holds the distinct set-code triples keyed by their joined text.
            Dim Sady As New Dictionary(Of String, Dictionary(Of String, SadaCarKodu_Polozka))

            ' One line can match several BARCODE rows and several dodbalkody rows, so the result
            ' repeats it once per combination. For example, 2 EANs and 3 set rows give 6 rows with
            ' the same ID.
            cmd.CommandText = "SELECT PREDP_PL.ID ,PREDP_PL.JKPOV, PREDP_PL.DODAL, PREDP_PL.NAZEV," &
                " PREDP_PL.POZNAMPL,PREDP_PL.OCEKAVANO, VYR.NAZEV_TCD,PREDP_PL.SKLAD ,BC.EAN," &
                " SADY.dodbal_kod, SADY.barcode, SADY.barcode_pr" &
                " FROM PREDP_PL" &
                " LEFT JOIN VYROBCI VYR On VYR.CISLO_TCD = PREDP_PL.DODAL" &
                " LEFT JOIN BARCODE BC On UPPER(BC.JKPOV)=UPPER(PREDP_PL.JKPOV) And BC.DODAL=PREDP_PL.DODAL" &
                " LEFT JOIN dodbalkody SADY On UPPER(SADY.JKPOV)=UPPER(PREDP_PL.JKPOV) And SADY.DODAL=PREDP_PL.DODAL" &
                " WHERE PREDP_PL.DOKLAD=" & IDDoklad

            rd = cmd.ExecuteReader()

            While rd.Read = True

                Dim IDDB As String = Trim(rd("ID") & "")

                ' The first row of an ID creates the item; later rows for that ID only contribute
                ' codes.
                If Not Polozky.ContainsKey(IDDB) Then
                    ' A null OCEKAVANO is read through Val as 0, like the other fields read through
                    ' Val.
                    Polozky.Add(IDDB, New PredPrijemkaItem(IDDB, Trim(rd("JKPOV") & "").ToUpper, Val(rd("DODAL") & ""),
                                                           Trim(rd("NAZEV_TCD") & ""), Trim(rd("NAZEV") & ""),
                                                           Trim(rd("POZNAMPL") & ""), CDec(Val(rd("OCEKAVANO") & "")),
                                                           Val(rd("SKLAD") & ""), New List(Of String)(), New List(Of SadaCarKodu)()))
                End If

                Dim sBarCode As String = Trim(rd("EAN") & "")
                ' Rows without a barcode match give an empty EAN and are skipped; Contains drops
                ' the copies that the set join repeats.
                If sBarCode.Length > 0 Then
                    If Not Polozky(IDDB).BarCodes.Contains(sBarCode) Then Polozky(IDDB).BarCodes.Add(sBarCode)
                End If

                Dim sSadaCarkod As String = Trim(rd("dodbal_kod") & "")
                Dim sSadaEAN As String = Trim(rd("barcode") & "")
                Dim sSadaEANPrijem As String = Trim(rd("barcode_pr") & "")

                ' A set entry needs both dodbal_kod and barcode, while barcode_pr may be empty.
                ' The key joins all three with "_", so a triple repeated by several EAN rows is
                ' stored once.
                If sSadaCarkod.Length > 0 And sSadaEAN.Length > 0 Then
                    If Not Sady.ContainsKey(IDDB) Then Sady.Add(IDDB, New Dictionary(Of String, SadaCarKodu_Polozka)())
                    If Not Sady(IDDB).ContainsKey(sSadaCarkod & "_" & sSadaEAN & "_" & sSadaEANPrijem) Then
                        Sady(IDDB).Add(sSadaCarkod & "_" & sSadaEAN & "_" & sSadaEANPrijem, New SadaCarKodu_Polozka(sSadaCarkod, sSadaEAN, sSadaEANPrijem))
                    End If
                End If
            End While

            ' Items come out in the order their IDs were first read.
            For Each kvp As PredPrijemkaItem In Polozky.Values
                If Sady.ContainsKey(kvp.IDDB) Then
                    Dim SadyArr As New List(Of SadaCarKodu)
                    Dim SadyUnique As New List(Of SadaCarKodu_Polozka)

                    For Each BcUnique In Sady(kvp.IDDB).Values
                        SadyUnique.Add(BcUnique)
                    Next

                    If SadyUnique.Count > 0 Then
                        Dim c As Integer = 1
                        ' One SadaCarKodu is added for each expected piece, and each is built from
                        ' the same unique list. Convert.ToInt32 rounds half to even, so 2.5 gives
                        ' 2 and 3.5 gives 4. A value of 0 or less runs the loop zero times and
                        ' leaves Sady empty.
                        For c = 1 To Convert.ToInt32(kvp.Ocekavano)
                            SadyArr.Add(New SadaCarKodu(SadyUnique))
                        Next
                    End If

                    ' Only lines with set entries get their Sady replaced; other lines keep the
                    ' empty list passed to the constructor.
                    kvp.Sady = SadyArr

                End If
                lItems.Add(kvp)
            Next

            ' A header with no lines is reported as NotFound, so a header is never returned
            ' without items.
            If lItems.Count > 0 Then
                Return New GetPredPrijemkaDetailsResponse(Enums.StatusInfo.OK, "", PredPrijemka, lItems)
            Else
                Return New GetPredPrijemkaDetailsResponse(Enums.StatusInfo.NotFound, "NotFound", Nothing, Nothing)
            End If

        Catch ex As Exception

            Debug.ErrorLogger("GetPredPrijemkaDetails", ex.ToString)

            Return New GetPredPrijemkaDetailsResponse(Enums.StatusInfo.Error, ex.ToString, Nothing, Nothing)

        Finally

            ' Runs on every exit path, including the early returns inside Try.
            Close(rd, cmd)

        End Try

    End Function
#End Region

#Region "ClearPredPrijemkaData"
    ''' <summary>
    ''' Sets dodano, poskozeno, kontrola_r and user to 0 on every line of the document, leaving
    ''' zapis untouched. It returns OK even when no line matched.
    ''' </summary>
    Public Function ClearPredPrijemkaData(WebServicePassword As String, IDDoklad As Long) As ClearPredprijemkaDataResponse Implements IAPSIWCFService.ClearPredPrijemkaData

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call ClearPredPrijemkaData [WebServicePassword : ***] , [IDDoklad: " & IDDoklad & "]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New ClearPredprijemkaDataResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            cmd.CommandText = "UPDATE predp_pl SET  dodano=0, poskozeno=0, kontrola_r=0, user=0 WHERE doklad=" & Val(IDDoklad)
            cmd.ExecuteNonQuery()
            Return New ClearPredprijemkaDataResponse(Enums.StatusInfo.OK, "")

        Catch ex As Exception

            Debug.ErrorLogger("ClearPredPrijemkaData", ex.ToString)

            Return New ClearPredprijemkaDataResponse(Enums.StatusInfo.Error, ex.ToString)

        Finally

            Close(cmd)

        End Try

    End Function
#End Region

#Region "UpdatePredPrijemkaPolozka"
    ''' <summary>
    ''' Adds MnozstviAdd to either the delivered or the damaged count of one line. It also records
    ''' the user and the current time in zapis.
    ''' </summary>
    Public Function UpdatePredPrijemkaPolozka(WebServicePassword As String, IDDBPolozka As String,
                                              TypPolozky As Enums.PredPrijemkaTypZapisu,
                                              MnozstviAdd As Double, IDUser As Integer) As UpdatePredPrijemkaPolozkaResponse Implements IAPSIWCFService.UpdatePredPrijemkaPolozka
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call UpdatePredPrijemkaPolozka [WebServicePassword : ***] , [IDDBPolozka : " & IDDBPolozka & "] , [IDUser : " & IDUser & "] , [TypPolozky : " & TypPolozky.ToString & "] , [MnozstviAdd : " & MnozstviAdd & "]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New UpdatePredPrijemkaPolozkaResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            ' OleDb binds ? placeholders by position, not by name, so the parameters must be added
            ' in the order amount, user, time, id.
            Select Case TypPolozky
                Case Enums.PredPrijemkaTypZapisu.Dodano
                    ' The stored count is incremented, not overwritten. For example, dodano 3 plus
                    ' MnozstviAdd 2 gives 5, and a negative amount lowers it.
                    cmd.CommandText = "UPDATE predp_pl SET  dodano=dodano +?, user=? , zapis=?  WHERE id=?"
                    cmd.Parameters.Add("@p1", OleDbType.Double).Value = MnozstviAdd
                    cmd.Parameters.Add("@p2", OleDbType.Integer).Value = IDUser
                    cmd.Parameters.Add("@p3", OleDbType.DBTimeStamp).Value = Now
                    ' A Nothing line ID is sent as an empty string rather than as DBNull.
                    cmd.Parameters.Add("@p4", OleDbType.VarChar).Value = If(IDDBPolozka, "")
                Case Enums.PredPrijemkaTypZapisu.Poskozeno
                    cmd.CommandText = "UPDATE predp_pl SET  poskozeno=poskozeno +?, user=? , zapis=?  WHERE id=?"
                    cmd.Parameters.Add("@p1", OleDbType.Double).Value = MnozstviAdd
                    cmd.Parameters.Add("@p2", OleDbType.Integer).Value = IDUser
                    cmd.Parameters.Add("@p3", OleDbType.DBTimeStamp).Value = Now
                    cmd.Parameters.Add("@p4", OleDbType.VarChar).Value = If(IDDBPolozka, "")
            End Select

            cmd.ExecuteNonQuery()
            ' OK is returned whatever number of rows the update touched.
            Return New UpdatePredPrijemkaPolozkaResponse(Enums.StatusInfo.OK, "")

        Catch ex As Exception

            Debug.ErrorLogger("UpdatePredPrijemkaPolozka", ex.ToString)

            Return New UpdatePredPrijemkaPolozkaResponse(Enums.StatusInfo.Error, ex.ToString)

        Finally

            Close(cmd)

        End Try

    End Function
#End Region

#Region "GetInventura"
    ''' <summary>
    ''' Returns every row of barininv with no filter and no grouping. The left join to dodbalkody
    ''' gives one InventuraItem per matching set row, so the same ID can appear several times, each
    ''' with a different set code.
    ''' </summary>
    Public Function GetInventura(WebServicePassword As String) As GetInventuraResponse Implements IAPSIWCFService.GetInventura

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetInventura [WebServicePassword : ***]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection
        Dim rd As OleDbDataReader = Nothing

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New GetInventuraResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)
            End If

            Dim lItems As New List(Of InventuraItem)

            cmd.CommandText = "select barininv.ID,barininv.jkpov, barininv.DODAL, vyr.nazev_tcd, barininv.ean ,dodbalkody.barcode As sada_barcode,dodbalkody.barcode_pr As sada_barcode_prijem from barininv left join dodbalkody On UPPER(dodbalkody.jkpov) = UPPER(barininv.jkpov) And dodbalkody.DODAL=barininv.DODAL left join vyrobci vyr On vyr.cislo_tcd = barininv.DODAL "
            rd = cmd.ExecuteReader
            While rd.Read = True
                Dim colID As String = Trim(rd("ID") & "")
                Dim colJKPOV As String = Trim(rd("jkpov") & "").ToUpper
                ' Name, EAN and set codes are upper-cased here, unlike GetPredPrijemkaDetails,
                ' which upper-cases only JKPOV.
                Dim colNAZEV As String = Trim(rd("nazev_tcd") & "").ToUpper
                Dim colDODAL As Integer = Val(rd("dodal") & "")
                Dim colEAN As String = Trim(rd("ean") & "").ToUpper
                ' sada_barcode is passed as the set code and sada_barcode_prijem as the set EAN,
                ' matching the column aliases in the query.
                Dim colSADACARKOD As String = Trim(rd("sada_barcode") & "").ToUpper
                Dim colSADAEAN As String = Trim(rd("sada_barcode_prijem") & "").ToUpper

                lItems.Add(New InventuraItem(colID, colJKPOV, colDODAL, colNAZEV, colEAN, colSADACARKOD, colSADAEAN))
            End While

            ' An empty table still gives OK with an empty list, not NotFound.
            Return New GetInventuraResponse(Enums.StatusInfo.OK, "", lItems)

        Catch ex As Exception

            Debug.ErrorLogger("GetInventura", ex.ToString)
            Return New GetInventuraResponse(Enums.StatusInfo.Error, ex.ToString, Nothing)

        Finally

            Close(rd, cmd)

        End Try

    End Function
#End Region

#Region "DeleteExpeditionBaliky"
    ''' <summary>
    ''' Removes every package row whose hl_ai equals the expedition ID. It returns OK even when
    ''' there were none.
    ''' </summary>
    Public Function DeleteExpeditionBaliky(WebServicePassword As String, IDExpedice As Long) As DeleteExpeditionBalikyStatusResponse Implements IAPSIWCFService.DeleteExpeditionBaliky

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call DeleteExpeditionBaliky [WebServicePassword : ***] , [IDExpedice : " & IDExpedice & "]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New DeleteExpeditionBalikyStatusResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            cmd.CommandText = "DELETE FROM exped_bl WHERE hl_ai=" & IDExpedice
            cmd.ExecuteNonQuery()
            Return New DeleteExpeditionBalikyStatusResponse(Enums.StatusInfo.OK, "")

        Catch ex As Exception

            Debug.ErrorLogger("DeleteExpeditionBaliky", ex.ToString)

            Return New DeleteExpeditionBalikyStatusResponse(Enums.StatusInfo.Error, ex.ToString)

        Finally

            Close(cmd)

        End Try

    End Function
#End Region

#Region "GetExpeditionBaliky"
    ''' <summary>
    ''' Builds one ExpediceBalik per EXPED_BL row of the expedition, carrying only the trimmed
    ''' KOD_BALENI.
    ''' </summary>
    Public Function GetExpeditionBaliky(WebServicePassword As String, IDExpedice As Long) As GetExpediceBalikyResponse Implements IAPSIWCFService.GetExpeditionBaliky
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetExpeditionBaliky [WebServicePassword : ***] , [IDExpedice : " & IDExpedice & "]")

        Dim cmd As OleDbCommand = New OleDbCommand
        cmd.Connection = Connection
        Dim rd As OleDbDataReader = Nothing

        Try

            If VerifyWebServicePassword(WebServicePassword) = False Then
                Return New GetExpediceBalikyResponse(Enums.StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)
            End If

            Dim lItems As New List(Of ExpediceBalik)

            cmd.CommandText = "SELECT KOD_BALENI FROM EXPED_BL WHERE HL_AI =" & IDExpedice
            rd = cmd.ExecuteReader
            While rd.Read = True
                lItems.Add(New ExpediceBalik(Trim(rd("KOD_BALENI") & "")))
            End While

            ' No rows give OK with an empty list, unlike GetPredPrijemkaDetails, which reports
            ' NotFound.
            Return New GetExpediceBalikyResponse(Enums.StatusInfo.OK, "", lItems)

        Catch ex As Exception

            Debug.ErrorLogger("GetExpeditionBaliky", ex.ToString)
            Return New GetExpediceBalikyResponse(Enums.StatusInfo.Error, ex.ToString, Nothing)

        Finally

            Close(rd, cmd)

        End Try

    End Function
#End Region

End Class
