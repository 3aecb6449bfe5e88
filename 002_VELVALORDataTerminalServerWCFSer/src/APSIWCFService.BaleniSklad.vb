' Serves the terminal's packing, storage and lookup calls over the WCF contract: it changes an
' expedition's packing state, writes CSV exports, reads expeditions, package types and barcode
' formats, and moves stock to another shelf. Each public call first checks the web service
' password against the configured one and returns a WebServicePasswordFailed response on a
' mismatch. Each command gets a freshly opened connection from the Connection property, and the
' Close overloads close it in a Finally block, so early returns also release it. Errors are logged
' through Debug.ErrorLogger and returned as a StatusInfo.Error response whose message is the
' exception text.
Imports System.IO
Imports System.Data.OleDb
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports System.ServiceModel
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports VELVALOR.DataTerminal.Server.Core.Settings
Imports VELVALOR.DataTerminal.Server.Core.Enums

Partial Public Class APSIWCFService
    Implements IAPSIWCFService



    Public Function UpdateExpeditionBaleniStatus(WebServicePassword As String, IDExpedice As Long, IDUser As Integer, BaleniStatus As ExpeditionBaleniStatus, PocetBaliku As Integer) As UpdateExpeditionBaleniStatusResponse Implements IAPSIWCFService.UpdateExpeditionBaleniStatus
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call UpdateExpeditionBaleniStatus [WebServicePassword  ***] , [IDExpedice : " & IDExpedice & "] , [IDUser : " & IDUser & "] , [BaleniStatus : " & BaleniStatus.ToString & "] , [PocetBaliku : " & PocetBaliku & "]")
        End If
        ' Reading Connection opens a new connection here, before the password check, so the
        ' Finally block must close it on every path.
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Try

            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New UpdateExpeditionBaleniStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            ' Passing False only checks that the row exists. A query error there also yields
            ' False, so it shows up as NotFound rather than Error.
            If Not VerifyExpeditionExistByIDExpedice(IDExpedice, False) Then
                Return New UpdateExpeditionBaleniStatusResponse(StatusInfo.NotFound, "NotFound")
            End If

            ' OLE DB binds the ? placeholders by position, not by the @p names, so each case adds
            ' its parameters in the order of the SET list. A status outside these three cases
            ' leaves CommandText empty, and ExecuteNonQuery throws, which ends in the Error
            ' response.
            Select Case BaleniStatus
                Case ExpeditionBaleniStatus.Nezabaleno
                    ' Going back to not packed also resets the packer column to 0.
                    cm.CommandText = "UPDATE EXPED_HL SET balic_stav=? , balic=? WHERE AI=" & Val(IDExpedice)
                    cm.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionBaleniStatus.Nezabaleno
                    cm.Parameters.Add("@p2", OleDbType.Integer).Value = 0
                Case ExpeditionBaleniStatus.BaleniInProgress
                    ' Starting packing records the packing user and the server's start time.
                    cm.CommandText = "UPDATE EXPED_HL SET balic_stav=? , balic=?, balicstart=? WHERE AI=" & Val(IDExpedice)
                    cm.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionBaleniStatus.BaleniInProgress
                    cm.Parameters.Add("@p2", OleDbType.Integer).Value = Val(IDUser)
                    cm.Parameters.Add("@p3", OleDbType.DBTimeStamp).Value = Now
                Case ExpeditionBaleniStatus.BaleniCompleted
                    ' Completion stamps the finish time and the package count and leaves the
                    ' packer column as it is. For example, PocetBaliku 3 stores baliku=3.
                    cm.CommandText = "UPDATE EXPED_HL SET balic_stav=?, zabaleno=?, baliku=? WHERE AI=" & Val(IDExpedice)
                    cm.Parameters.Add("@p1", OleDbType.Integer).Value = ExpeditionBaleniStatus.BaleniCompleted
                    cm.Parameters.Add("@p2", OleDbType.DBTimeStamp).Value = Now
                    cm.Parameters.Add("@p3", OleDbType.Integer).Value = Val(PocetBaliku)
            End Select

            cm.ExecuteNonQuery()

            Return New UpdateExpeditionBaleniStatusResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("UpdateExpeditionBaleniStatus", ex.ToString)
            Return New UpdateExpeditionBaleniStatusResponse(StatusInfo.Error, ex.ToString)

        Finally
            Close(cm)
        End Try
    End Function

    Public Function WriteCSVData(WebServicePassword As String, Filename As String, CSVData As String) As WriteCSVDataResponse Implements IAPSIWCFService.WriteCSVData
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call WriteCSVData [WebServicePassword  ***] , [Filename : " & Filename & "] [CSVData : " & CSVData & "]")
        End If
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New WriteCSVDataResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            ' Stripping invalid file name characters also removes path separators, so the file
            ' always lands directly in the export folder. For example, "a/b.csv" becomes "ab.csv".
            For Each c As Char In IO.Path.GetInvalidFileNameChars()
                Filename = Filename.Replace(c, "")
            Next

            Dim sFileFullName As String = ""


            ' An existing file is never overwritten under its own name. The new file gets a suffix
            ' built from the server time, so "data.csv" becomes "data_ddMMyyyy_HHmmss.csv" with
            ' the digits filled in. A second clash within the same second overwrites that file,
            ' because the writer is opened with append False.
            If Not IO.File.Exists(IO.Path.Combine(iAppSettings.APSICSVExportFolder, Filename)) Then
                sFileFullName = IO.Path.Combine(iAppSettings.APSICSVExportFolder, Filename)
            Else
                sFileFullName = IO.Path.Combine(iAppSettings.APSICSVExportFolder, IO.Path.ChangeExtension(IO.Path.GetFileNameWithoutExtension(Filename) & "_" & Format(Now, "ddMMyyyy_HHmmss"), IO.Path.GetExtension(Filename)))
            End If

            Dim sw As New IO.StreamWriter(sFileFullName, False)
            sw.Write(CSVData)
            sw.Close()
            sw.Dispose()

            Return New WriteCSVDataResponse(StatusInfo.OK, "")

        Catch ex As Exception
            Debug.ErrorLogger("WriteCSVData", ex.ToString)
            Return New WriteCSVDataResponse(StatusInfo.Error, ex.ToString)
        End Try
    End Function

    ''' <summary>
    ''' The parameter is untyped, so Trim receives an Object. Trim turns Nothing into an empty
    ''' string, which fails the length check instead of throwing.
    ''' </summary>
    Private Function VerifyWebServicePassword(WebServicePassword) As Boolean
        Try
            If (Trim(WebServicePassword)).Length = 0 Then
                Return False
            End If

            ' Both sides are trimmed, so " abc " matches a configured "abc".
            If Trim(WebServicePassword) = Trim(iAppSettings.WebServicePassword) Then
                Return True
            Else
                Return False
            End If

        Catch ex As Exception
            Debug.ErrorLogger("VerifyWebServicePassword", ex.ToString)
            Return False
        End Try
    End Function

    Private Function VerifyExpeditionExistByIDExpedice(IDExpedice As Long, VerifyPrepareStatus As Boolean) As Boolean
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Dim rd As OleDbDataReader = Nothing

        Try
            ' When VerifyPrepareStatus is True, the row must also have PRIPR_STAV = 2 to count as
            ' found.
            cm.CommandText = "SELECT AI FROM EXPED_HL WHERE AI=" & Val(IDExpedice) & IIf(VerifyPrepareStatus, " And PRIPR_STAV = 2", "")
            rd = cm.ExecuteReader
            If rd.Read Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Debug.ErrorLogger("VerifyExpeditionExistByIDExpedice", ex.ToString)
            Return False
        Finally
            Close(rd, cm)
        End Try
    End Function

    Public Function GetBaleni(WebServicePassword As String, IDDoklad As Long) As GetBaleniResponse Implements IAPSIWCFService.GetBaleni
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetBaleni [WebServicePassword : ***] , [IDDoklad : " & IDDoklad & "]")
        End If
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Dim rd As OleDbDataReader = Nothing

        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New GetBaleniResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)
            End If

            ' The lookup goes by document number (K_DOKLAD), not by the expedition key AI. Only
            ' the first returned row is used.
            cm.CommandText = "SELECT AI, K_DOKLAD , DOPRAVA, K_DRUH  ,PARTNER,FIRMA,ULICE,MESTO,PSC,ZEME,POZNAMKA,PRIPR_STAV,BALIC_STAV,BALIC FROM EXPED_HL WHERE K_DOKLAD =" & IDDoklad
            rd = cm.ExecuteReader
            If rd.Read Then

                ' Appending "" turns a DBNull column into an empty string. Val then gives 0 and
                ' Trim gives "", so a NULL PSC arrives as "" and a NULL BALIC arrives as 0.
                Dim oBaleni As Baleni = New Baleni(Val(rd!AI & ""), Val(rd!K_DOKLAD & ""), Val(rd!DOPRAVA & ""), Trim(rd!K_DRUH & ""), Trim(rd!PARTNER & ""), Trim(rd!FIRMA & ""),
                                   Trim(rd!ULICE & ""), Trim(rd!MESTO & ""), Trim(rd!PSC & ""), Trim(rd!ZEME & ""), Trim(rd!POZNAMKA & ""), Val(rd!PRIPR_STAV & ""), Val(rd!BALIC_STAV & ""), Val(rd!Balic & ""))

                Return New GetBaleniResponse(StatusInfo.OK, "", oBaleni)
            End If

            Return New GetBaleniResponse(StatusInfo.NotFound, "NotFound", Nothing)
        Catch ex As Exception
            Debug.ErrorLogger("GetBaleni", ex.ToString)
            Return New GetBaleniResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(rd, cm)
        End Try
    End Function

    ''' <summary>
    ''' Normalizes a scanned code by trimming and uppercasing it, so " ab12 " becomes "AB12".
    ''' </summary>
    Private Function ProcessEAN(EAN As String) As String
        Return Trim(EAN).ToUpper
    End Function

    ''' <summary>
    ''' Every read creates and opens a separate connection that its caller owns. If opening fails,
    ''' it returns Nothing, and the caller's first execute then throws inside its own Try.
    ''' </summary>
    Private ReadOnly Property Connection() As OleDbConnection
        Get
            Dim cn As OleDbConnection = New OleDbConnection(iAppSettings.VELVALORConnectionString)
            Try
                cn.Open()
                Return cn
            Catch ex As Exception
                Return Nothing
            End Try
        End Get
    End Property

    ''' <summary>
    ''' Closes the reader before the connection it reads from, then disposes any transaction. The
    ''' command is disposed only when it has a connection to close.
    ''' </summary>
    Private Sub Close(rd As OleDbDataReader, cm As OleDbCommand)
        If Not rd Is Nothing Then
            rd.Close()
        End If

        If Not cm.Transaction Is Nothing Then
            cm.Transaction.Dispose()
        End If

        If Not cm.Connection Is Nothing Then
            cm.Connection.Close()
            cm.Dispose()
        End If

    End Sub
    Private Sub Close(cm As OleDbCommand)
        If Not cm.Transaction Is Nothing Then
            cm.Transaction.Dispose()
        End If

        If Not cm.Connection Is Nothing Then
            cm.Connection.Close()
            cm.Dispose()
        End If
    End Sub


    ''' <summary>
    ''' UPDATE also returns a row count, but it is not checked, so the history record is written
    ''' even if no row matched.
    ''' </summary>
    Public Function UpdateSkladRegal(WebServicePassword As String, Uzivatel As Integer, UzivatelJmeno As String, NazevPC As String, JKPOV As String, Dodava As Integer, Sklad As Integer, NovyRegal As String, PuvodniRegal As String) As UpdateSkladRegalResponse Implements IAPSIWCFService.UpdateSkladRegal
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call UpdateSkladRegal [WebServicePassword : ***] , [JKPOV : " & JKPOV & "] , [Dodava : " & Dodava & "] , [NovyRegal : " & NovyRegal & "] , [PuvodniRegal : " & PuvodniRegal & "]")
        End If
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New UpdateSkladRegalResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            ' JKPOV is compared in uppercase on both sides, so the match ignores case. Every row
            ' with that code, supplier (dodal) and warehouse gets the new shelf.
            cm.CommandText = "UPDATE SKLAD SET Regal=? WHERE UPPER(JKPOV)=? AND dodal=" & Val(Dodava) & " AND sklad=" & Val(Sklad)
            cm.Parameters.Add("@p1", OleDbType.Char).Value = Trim(NovyRegal)
            cm.Parameters.Add("@p2", OleDbType.Char).Value = Trim(JKPOV).ToUpper

            cm.ExecuteNonQuery()

            ' AddHistoryRecord opens its own second connection while this one is still open. It is
            ' passed the same password. Its response is ignored, so a failed history write still
            ' leaves this call reporting OK.
            AddHistoryRecord(WebServicePassword, Uzivatel, UzivatelJmeno, NazevPC, "ZMENAPOZICE", "SKLAD", "Nová pozice : " & Trim(NovyRegal) & " Původní : " & Trim(PuvodniRegal), Sklad, Trim(JKPOV), Val(Dodava))

            Return New UpdateSkladRegalResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("UpdateSkladRegal", ex.ToString)
            Return New UpdateSkladRegalResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cm)
        End Try
    End Function

    ''' <summary>
    ''' Writes one row into HISTORIE with the server's time. UpdateSkladRegal calls it after a
    ''' shelf change.
    ''' </summary>
    Public Function AddHistoryRecord(WebServicePassword As String, Uzivatel As Integer, UzivetelJmeno As String, NazevPC As String, AkceText As String, DBTabulka As String, Popis As String, Sklad As Integer, JKPOV As String, Dodal As Integer) As AddHistoryRecordResponse Implements IAPSIWCFService.AddHistoryRecord
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call AddHistoryRecord [WebServicePassword : ***] , [Uzivatel : " & Uzivatel & "] , [AkceText : " & AkceText & "] , [DBTabulka : " & DBTabulka & "] , [Popis : " & Popis & "] , [JKPOV : " & JKPOV & "] , [Dodal : " & Dodal & "]")
        End If
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New AddHistoryRecordResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            End If

            ' The ten placeholders follow the column list in order. The last one, zapis, receives
            ' the server's current time.
            cm.CommandText = "INSERT INTO HISTORIE (uzivatel, uziv_jmeno, nazev_pc, akce, db_tabulka, popis, sklad, jkpov, dodal, zapis) VALUES (?,?,?,?,?,?,?,?,?,?)"
            cm.Parameters.Add("@p1", OleDbType.Integer).Value = Uzivatel
            ' Appending "" before Trim turns a Nothing argument into an empty string rather than
            ' NULL.
            cm.Parameters.Add("@p2", OleDbType.Char).Value = Trim(UzivetelJmeno & "")
            cm.Parameters.Add("@p3", OleDbType.Char).Value = Trim(NazevPC & "")
            cm.Parameters.Add("@p4", OleDbType.Char).Value = Trim(AkceText & "")
            cm.Parameters.Add("@p5", OleDbType.Char).Value = Trim(DBTabulka & "")
            cm.Parameters.Add("@p6", OleDbType.Char).Value = Trim(Popis & "")
            cm.Parameters.Add("@p7", OleDbType.Integer).Value = Sklad
            cm.Parameters.Add("@p8", OleDbType.Char).Value = Trim(JKPOV & "")
            cm.Parameters.Add("@p9", OleDbType.Integer).Value = Dodal
            cm.Parameters.Add("@p10", OleDbType.DBTimeStamp).Value = Now

            cm.ExecuteNonQuery()

            Return New AddHistoryRecordResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("AddHistoryRecord", ex.ToString)
            Return New AddHistoryRecordResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cm)
        End Try
    End Function

    ''' <summary>
    ''' Sets the transport state, the carrier text and the shipment id of one expedition. Returns
    ''' False after logging if the update fails.
    ''' </summary>
    Private Function UpdateExpediceDopravaStav(IDExpedice As Long, Stav As Integer, DopravaText As String, IDNeoshipBalik As Integer) As Boolean
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call UpdateExpediceDopravaStav [IDExpedice : " & IDExpedice & "] , [Stav : " & Stav & "] , [DopravaText : " & DopravaText & "] , [IDNeoshipBalik : " & IDNeoshipBalik)
        End If
        Dim cm As New OleDbCommand
        cm.Connection = Connection
        Try
            cm.CommandText = "UPDATE exped_hl  SET dopr_stav=? , dopravce=?, shipmentid=? where ai =" & IDExpedice
            cm.Parameters.Add("@p1", OleDbType.Integer).Value = Val(Stav)
            cm.Parameters.Add("@p2", OleDbType.Char).Value = Trim(DopravaText)
            ' The integer package id is stored as text, so 4711 is written as "4711".
            cm.Parameters.Add("@p3", OleDbType.Char).Value = Trim(IDNeoshipBalik)

            cm.ExecuteNonQuery()

            Return True
        Catch ex As Exception
            Debug.ErrorLogger("UpdateExpediceDopravaStav", ex.ToString)
            Return False
        Finally
            Close(cm)
        End Try
    End Function

    Public Function GetTypyBaliku(WebServicePassword As String) As GetTypyBalikuResponse Implements IAPSIWCFService.GetTypyBaliku
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetTypyBaliku [WebServicePassword : ***]")
        End If
        ' Unlike the other calls, the password is checked before a connection is opened, so a
        ' rejected call opens none.
        If Not VerifyWebServicePassword(WebServicePassword) Then
            Return New GetTypyBalikuResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", New List(Of TypyBaliku_Polozka))
        End If

        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Dim rd As OleDbDataReader = Nothing

        Try
            cm.CommandText = "select ID, KOD_BALENI, NAZEV,KODBAR, VRAT_OBAL, STOH, KG_BRUTTO, DELKA_CM, SIRKA_CM, VYSKA_CM from EXPED_KB "
            rd = cm.ExecuteReader

            Dim oTypyBaliku As List(Of TypyBaliku_Polozka) = New List(Of TypyBaliku_Polozka)

            While rd.Read
                ' VRAT_OBAL and STOH become True when their numeric value is above 0; NULL gives
                ' Val("") = 0, so False. A NULL weight or dimension becomes "", which CDec and
                ' CDbl cannot convert, so the whole call returns Error with an empty list.
                oTypyBaliku.Add(New TypyBaliku_Polozka(Trim(rd!ID & ""), Trim(rd!KOD_BALENI & ""), Trim(rd!NAZEV & ""), Trim(rd!KODBAR & "").ToUpper, CBool(IIf(Val(rd!VRAT_OBAL & "") > 0.0, True, False)), CBool(IIf(Val(rd!STOH & "") > 0.0, True, False)), CDec(rd!KG_BRUTTO & ""), CDbl(rd!DELKA_CM & ""), CDbl(rd!SIRKA_CM & ""), CDbl(rd!VYSKA_CM & "")))
            End While

            Return New GetTypyBalikuResponse(StatusInfo.OK, "", oTypyBaliku)
        Catch ex As Exception
            Debug.ErrorLogger("GetTypyBaliku", ex.ToString)
            Return New GetTypyBalikuResponse(StatusInfo.Error, ex.ToString, New List(Of TypyBaliku_Polozka))
        Finally
            Close(rd, cm)
        End Try
    End Function


    ''' <summary>
    ''' The user-defined barcode formats from BARCODETYPES in table order. An error or a rejected
    ''' password gives an empty list, never Nothing, because the terminal reads its length.
    ''' </summary>
    Public Function GetBarCodeTypes(WebServicePassword As String) As GetBarCodeTypesResponse Implements IAPSIWCFService.GetBarCodeTypes
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetBarCodeTypes [WebServicePassword : ***]")
        End If
        Dim cm As New OleDbCommand
        cm.Connection = Connection

        Dim rd As OleDbDataReader = Nothing

        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then
                Return New GetBarCodeTypesResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", New List(Of BarCodeType))
            End If

            Dim oTypy As New List(Of BarCodeType)
            cm.CommandText = "SELECT nazev, start_poz, delka FROM BARCODETYPES"
            rd = cm.ExecuteReader
            While rd.Read
                ' NULL start_poz or delka values become 0 through Val, and a NULL name becomes "".
                oTypy.Add(New BarCodeType(Trim(rd!NAZEV & ""), Val(rd!START_POZ & ""), Val(rd!DELKA & "")))
            End While

            Return New GetBarCodeTypesResponse(StatusInfo.OK, "", oTypy)
        Catch ex As Exception
            Debug.ErrorLogger("GetBarCodeTypes", ex.ToString)
            Return New GetBarCodeTypesResponse(StatusInfo.Error, ex.ToString, New List(Of BarCodeType))
        Finally
            Close(rd, cm)
        End Try
    End Function
End Class
