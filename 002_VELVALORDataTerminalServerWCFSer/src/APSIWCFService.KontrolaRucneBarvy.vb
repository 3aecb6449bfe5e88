' Implements the terminal-facing service operations for warehouse documents. They flag a receipt,
' pre-receipt or expedition line as manually checked, store a colour on document headers or lines,
' read a pre-receipt header with its expected quantity, and build parcel label data for an
' expedition. Every public operation has the same shape: an optional debug log with the password
' masked, an OleDbCommand on the shared Connection, then password verification inside Try. After
' that it executes and maps the result to a response with a StatusInfo code, and Finally closes
' the reader and command. Exceptions raised inside Try are logged and returned as StatusInfo.Error
' with the exception text instead of being thrown to the caller. GetBalikyStitky first needs the
' licence owner, the expedition header from GetBalikyHlavicka and the parcel total from
' GetBalikPocetCelkem before it reads the parcel rows.
Imports System.ServiceModel
Imports System.Security.Cryptography
Imports System.ServiceModel.Web
Imports System.Data.OleDb
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports VELVALOR.DataTerminal.Server.Core.Data
Imports VELVALOR.DataTerminal.Server.Core.Settings
Imports System.Net.Mail
Imports System.Net.Http
Imports System.Net.Http.Headers
Imports Newtonsoft.Json
Imports VELVALOR.DataTerminal.Server.Core
Partial Public Class APSIWCFService
    Implements IAPSIWCFService


    ''' <summary>
    ''' Sets the manual-check flag kontrola_r on one EXPED_PL line chosen by its ID: Hodnota True
    ''' writes 1 and False writes 0. The SQL text is picked by the flag, so the only value bound as
    ''' a parameter is the line ID.
    ''' </summary>
    Public Function UpdateExpedicePolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.UpdateExpedicePolozkaKontrolaRucne
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call UpdateExpedicePolozkaKontrolaRucne [WebServicePassword : *****] , [IDDBPolozka : " & IDDBPolozka & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            ' The password check sits inside Try, so an early return still passes through Finally
            ' and closes the command.
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            If Hodnota = True Then
                cmd.CommandText = "UPDATE EXPED_PL SET kontrola_r=1 WHERE ID=?"
            Else
                cmd.CommandText = "UPDATE EXPED_PL SET kontrola_r=0 WHERE ID=?"
            End If
            ' OleDb binds parameters by position to the single ?, so the name "ID" does not
            ' matter. A Nothing ID is sent as "" rather than as a missing value.
            cmd.Parameters.AddWithValue("ID", If(IDDBPolozka, ""))

            ' The affected row count is not read, so an ID that matches no line still returns
            ' StatusInfo.OK.
            cmd.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("UpdateExpedicePolozkaKontrolaRucne", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function


    ''' <summary>
    ''' Does the same as the expedition variant above, but writes kontrola_r on a PRIJ_PL line
    ''' selected by ID.
    ''' </summary>
    Public Function UpdatePrijemkaPolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.UpdatePrijemkaPolozkaKontrolaRucne
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call UpdatePrijemkaPolozkaKontrolaRucne [WebServicePassword : *****] , [IDDBPolozka : " & IDDBPolozka & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            If Hodnota = True Then
                cmd.CommandText = "UPDATE PRIJ_PL SET kontrola_r=1 WHERE ID=?"
            Else
                cmd.CommandText = "UPDATE PRIJ_PL SET kontrola_r=0 WHERE ID=?"
            End If
            ' Null IDs become "" and bind to the one positional ? placeholder.
            cmd.Parameters.AddWithValue("ID", If(IDDBPolozka, ""))

            cmd.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("UpdatePrijemkaPolozkaKontrolaRucne", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Does the same as the two methods above for a predp_pl line: Hodnota True gives 1, False
    ''' gives 0, and an unmatched ID still reports OK.
    ''' </summary>
    Public Function UpdatePredPrijemkaPolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse Implements IAPSIWCFService.UpdatePredPrijemkaPolozkaKontrolaRucne
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call UpdatePredPrijemkaPolozkaKontrolaRucne [WebServicePassword : *****] , [IDDBPolozka : " & IDDBPolozka & "] , [Hodnota : " & Hodnota.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New UpdateKontrolaRucneStatusResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            If Hodnota = True Then
                cmd.CommandText = "UPDATE predp_pl SET kontrola_r=1 WHERE ID=?"
            Else
                cmd.CommandText = "UPDATE predp_pl SET kontrola_r=0 WHERE ID=?"
            End If
            cmd.Parameters.AddWithValue("ID", If(IDDBPolozka, ""))

            cmd.ExecuteNonQuery()
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("UpdatePredPrijemkaPolozkaKontrolaRucne", ex.ToString)
            Return New UpdateKontrolaRucneStatusResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Returns one label item per exped_bl row of the expedition. Each item combines that row's
    ''' barcode with address fields from the expedition header, the licence owner's name and a
    ''' "parcel/total" counter.
    ''' </summary>
    Public Function GetBalikyStitky(WebServicePassword As String, IDExpedice As Long) As GetBalikStitkyResponse Implements IAPSIWCFService.GetBalikyStitky
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPrijemkaDetails [WebServicePassword : *****] , [IDExpedice : " & IDExpedice & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim rdr As OleDbDataReader = Nothing
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New GetBalikStitkyResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            '<Licence owner - Info text>
            Dim APSITESTRecord As APSITEST = GetVELVALORLicenceOwner()
            ' The licence owner's name appears in every label's info line, so the labels are not
            ' built if that record could not be read.
            If APSITESTRecord.Readed = False Then
                Return New GetBalikStitkyResponse(StatusInfo.Error, "Get licence owner error ", Nothing)
            End If
            '</Licence owner - Info text>

            Dim BalikHlavicka As BalikyHlavicka = GetBalikyHlavicka(IDExpedice)
            ' A header that is NotFound or Error becomes StatusInfo.Error for the caller, carrying
            ' the header's ErrorText, for example "Expedice Not found".
            If BalikHlavicka.Status <> BalikyHlavickaStatus.OK Then
                Return New GetBalikStitkyResponse(StatusInfo.Error, BalikHlavicka.ErrorText, Nothing)
            End If

            ' This total is the right-hand side of each label's "n/total" counter.
            Dim BalikyPocet = GetBalikPocetCelkem(IDExpedice)

            Dim PrijemkaItemsLst As New List(Of BalikStitekItem)

            ' IDExpedice is a Long, so concatenating it into the SQL text can only insert digits.
            cmd.CommandText = "select por_bal,barcode" & _
                              " from exped_bl" & _
                              " where hl_ai=" & IDExpedice

            rdr = cmd.ExecuteReader()

            ' Pozice is the 1-based count of rows read so far. It serves as the parcel number
            ' whenever por_bal holds no positive value.
            Dim Pozice As Integer = 0
            While rdr.Read()
                Pozice = Pozice + 1
                Dim PorBal As Integer = 0
                ' Val of an empty or non-numeric string is 0, so a NULL por_bal also falls back to
                ' Pozice. For rows with por_bal 0, 0, 3 the numbers come out as 1, 2, 3.
                If Val(rdr("por_bal") & "") > 0 Then
                    PorBal = Val(rdr("por_bal") & "")
                Else
                    PorBal = Pozice
                End If

                ' Label fields in order: the barcode trimmed and upper-cased, company, street,
                ' "PSC Mesto", and "telefon:" plus the phone only when one exists. Next comes
                ' today's date as dd.MM.yyyy, then "/" with KDruh and KDoklad joined and " Od:"
                ' with the owner's name. Last is the counter, for example parcel 2 of 5 gives
                ' "2/5". DumCislo is read into the header but is not placed on the label.
                PrijemkaItemsLst.Add(New BalikStitekItem(Trim(rdr("barcode") & "").ToUpper, Trim(BalikHlavicka.Firma), Trim(BalikHlavicka.Ulice), Trim(BalikHlavicka.PSC & " " & BalikHlavicka.Mesto), IIf(Trim(BalikHlavicka.Telefon).Length > 0, "telefon:" & Trim(BalikHlavicka.Telefon), ""), Format(Now, "dd.MM.yyyy") & "/" & BalikHlavicka.KDruh & BalikHlavicka.KDoklad & " Od:" & APSITESTRecord.LicenceOwner, CInt(PorBal) & "/" & CInt(BalikyPocet)))
            End While

            ' An expedition with no exped_bl rows gives StatusInfo.OK with an empty list.
            Return New GetBalikStitkyResponse(StatusInfo.OK, "", PrijemkaItemsLst)
        Catch ex As Exception
            Debug.ErrorLogger("GetBalikyStitky", ex.ToString)
            Return New GetBalikStitkyResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(rdr, cmd)
        End Try
    End Function
    ''' <summary>
    ''' Loads the parcel-relevant fields of one exped_hl row by its ai key. Problems are reported
    ''' through the Status field (OK, NotFound or Error) rather than thrown, so callers must check
    ''' Status before using the other fields.
    ''' </summary>
    Private Function GetBalikyHlavicka(IDExpedice As Long) As BalikyHlavicka

        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetBalikyHlavicka [IDExpedice : " & IDExpedice & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim rdr As OleDbDataReader = Nothing
        Dim BalikyHlavicka As New BalikyHlavicka
        Try

            ' Only the first matching row is used, and IDExpedice is a Long concatenated into the
            ' query.
            cmd.CommandText = "SELECT k_druh,k_doklad, firma, ulice, dumcislo,psc,mesto,kod_zeme,p_telefon,p_email, p_dobirka,p_mena,poj_cena, poj_mena, expres, doruc_6, oznamemail, oznamsms, baliku , dopravce, dopr_stav, zeme" & _
                              " from exped_hl " & _
                              " where ai =" & IDExpedice


            rdr = cmd.ExecuteReader()
            If rdr.Read() Then
                BalikyHlavicka.KDruh = Trim(rdr("k_druh") & "")
                BalikyHlavicka.KDoklad = Trim(rdr("k_doklad") & "")
                BalikyHlavicka.Firma = Trim(rdr("firma") & "")
                BalikyHlavicka.Ulice = Trim(rdr("ulice") & "")
                BalikyHlavicka.DumCislo = Trim(rdr("dumcislo") & "")
                BalikyHlavicka.PSC = Trim(rdr("psc") & "")
                BalikyHlavicka.Mesto = Trim(rdr("mesto") & "")

                ' When kod_zeme is empty, the code is derived from the country name. A lower-cased
                ' name containing "česk" gives CZ and one containing "slove" gives SK. Anything
                ' else takes the configured NeoShipDefaultStatZkratka.
                BalikyHlavicka.KodZeme = Trim(rdr("kod_zeme") & "")
                If BalikyHlavicka.KodZeme.Length = 0 Then
                    If Trim(rdr("zeme") & "").ToLower.Contains("česk") Then : BalikyHlavicka.KodZeme = "CZ"
                    ElseIf Trim(rdr("zeme") & "").ToLower.Contains("slove") Then : BalikyHlavicka.KodZeme = "SK"
                    Else : BalikyHlavicka.KodZeme = iAppSettings.NeoShipDefaultStatZkratka
                    End If
                End If

                BalikyHlavicka.Telefon = Trim(rdr("p_telefon") & "")
                ' VerifyEmail turns a malformed address into "", so Email is either a parseable
                ' address or empty.
                BalikyHlavicka.Email = VerifyEmail(Trim(rdr("p_email") & ""))
                ' Decimal.Parse uses the current culture and throws on "" (a NULL column), so a
                ' missing or unparsable amount becomes 0 instead of failing the whole header.
                Try
                    BalikyHlavicka.DobirkaCastka = Decimal.Parse(rdr("p_dobirka") & "")
                Catch
                    BalikyHlavicka.DobirkaCastka = CDec(0.0)
                End Try

                ' The insurance value is trimmed before parsing; the cash-on-delivery amount above
                ' is not.
                Try
                    BalikyHlavicka.PojisteniCastka = Decimal.Parse(Trim(rdr("poj_cena") & ""))
                Catch
                    BalikyHlavicka.PojisteniCastka = CDec(0.0)
                End Try

                BalikyHlavicka.DobirkaMena = Trim(rdr("p_mena") & "")
                BalikyHlavicka.PojisteniMena = Trim(rdr("poj_mena") & "")

                ' The option flags and counts go through Val, so NULL or text gives 0.
                BalikyHlavicka.Expres = Val(rdr("expres") & "")
                BalikyHlavicka.DoruceniSobota = Val(rdr("doruc_6") & "")
                BalikyHlavicka.OznameniEmail = Val(rdr("oznamemail") & "")
                BalikyHlavicka.OznameniSMS = Val(rdr("oznamsms") & "")
                BalikyHlavicka.PocetBaliku = Val(rdr("baliku") & "")
                BalikyHlavicka.Dopravce = Trim(rdr("dopravce") & "")
                BalikyHlavicka.DopravceStav = Val(rdr("dopr_stav") & "")

                BalikyHlavicka.ErrorText = ""
                BalikyHlavicka.Status = BalikyHlavickaStatus.OK

                Return BalikyHlavicka
            End If

            ' No row was found. All fields get neutral values, DopravceStav is set to -1 to mark
            ' that no carrier state exists, and Status is NotFound.
            BalikyHlavicka.Firma = ""
            BalikyHlavicka.Ulice = ""
            BalikyHlavicka.DumCislo = ""
            BalikyHlavicka.Mesto = ""
            BalikyHlavicka.PSC = ""
            BalikyHlavicka.KodZeme = ""

            BalikyHlavicka.Telefon = ""
            BalikyHlavicka.KDruh = ""
            BalikyHlavicka.KDoklad = ""
            BalikyHlavicka.Email = ""
            BalikyHlavicka.DobirkaCastka = CDec(0.0)
            BalikyHlavicka.DobirkaMena = ""
            BalikyHlavicka.PojisteniCastka = CDec(0.0)
            BalikyHlavicka.PojisteniMena = ""
            BalikyHlavicka.Expres = 0
            BalikyHlavicka.DoruceniSobota = 0
            BalikyHlavicka.OznameniEmail = 0
            BalikyHlavicka.OznameniSMS = 0
            BalikyHlavicka.PocetBaliku = 0
            BalikyHlavicka.Dopravce = ""
            BalikyHlavicka.DopravceStav = -1
            BalikyHlavicka.ErrorText = "Expedice Not found"
            BalikyHlavicka.Status = BalikyHlavickaStatus.NotFound
            Return BalikyHlavicka
        Catch ex As Exception
            ' On any database or conversion error outside the inner parse guards, the same neutral
            ' values are returned with Status Error and the exception text as ErrorText.
            Debug.ErrorLogger("GetBalikyHlavicka", ex.ToString)
            BalikyHlavicka.Firma = ""
            BalikyHlavicka.Ulice = ""
            BalikyHlavicka.DumCislo = ""
            BalikyHlavicka.Mesto = ""
            BalikyHlavicka.PSC = ""
            BalikyHlavicka.KodZeme = ""
            BalikyHlavicka.Telefon = ""
            BalikyHlavicka.KDruh = ""
            BalikyHlavicka.KDoklad = ""
            BalikyHlavicka.Email = ""
            BalikyHlavicka.DobirkaCastka = CDec(0.0)
            BalikyHlavicka.DobirkaMena = ""
            BalikyHlavicka.PojisteniCastka = CDec(0.0)
            BalikyHlavicka.PojisteniMena = ""
            BalikyHlavicka.Expres = 0
            BalikyHlavicka.DoruceniSobota = 0
            BalikyHlavicka.OznameniEmail = 0
            BalikyHlavicka.OznameniSMS = 0
            BalikyHlavicka.PocetBaliku = 0
            BalikyHlavicka.ErrorText = ex.ToString
            BalikyHlavicka.Dopravce = ""
            BalikyHlavicka.DopravceStav = -1
            BalikyHlavicka.Status = BalikyHlavickaStatus.Error
            Return BalikyHlavicka
        Finally
            Close(rdr, cmd)
        End Try
    End Function

    ''' <summary>
    ''' Returns one PREDP_HL header and, as POCET, the sum of ocekavano over its predp_pl lines.
    ''' </summary>
    Public Function GetPredPrijemka(WebServicePassword As String, IDDoklad As Long) As GetPredPrijemkaResponse Implements IAPSIWCFService.GetPredPrijemka
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call GetPredPrijemka [WebServicePassword :   *****] , [IDDoklad : " & IDDoklad & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Dim rdr As OleDbDataReader = Nothing
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New GetPredPrijemkaResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            ' The LEFT JOIN keeps a header that has no lines. POCET is then NULL, and Val turns it
            ' into 0. IDDoklad is a Long, so both places where it is concatenated receive digits
            ' only.
            cmd.CommandText = "SELECT DAVKA,PREDP_HL.DOKLAD,PARTNER,FIRMA,POZNAMKA, DOD_FAK, PRIJEMKA, DTBL.POCET " & _
                              "FROM PREDP_HL LEFT JOIN (SELECT Doklad, SUM(ocekavano) As POCET FROM predp_pl WHERE DOKLAD = " & IDDoklad & " GROUP BY Doklad ) DTBL ON DTBL.DOKLAD  = PREDP_HL.DOKLAD " & _
                              "WHERE PREDP_HL.DOKLAD =" & IDDoklad
            rdr = cmd.ExecuteReader()
            If rdr.Read() Then
                Dim PredPrijemka As New PredPrijemka(Trim(rdr("DAVKA") & ""), Val(rdr("DOKLAD") & ""), Val(rdr("PARTNER") & ""), Trim(rdr("FIRMA") & ""), Trim(rdr("POZNAMKA") & ""), Trim(rdr("DOD_FAK") & ""), Val(rdr("PRIJEMKA") & ""), Val(rdr("POCET") & ""))
                Return New GetPredPrijemkaResponse(StatusInfo.OK, "", PredPrijemka)
            End If
            ' No header row for IDDoklad gives StatusInfo.NotFound with a Nothing payload, which
            ' is distinct from Error.
            Return New GetPredPrijemkaResponse(StatusInfo.NotFound, "NotFound", Nothing)
        Catch ex As Exception
            Debug.ErrorLogger("GetPredPrijemka", ex.ToString)
            Return New GetPredPrijemkaResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(rdr, cmd)
        End Try
    End Function




    ''' <summary>
    ''' Returns the address when it is a valid e-mail address, otherwise "".
    ''' </summary>
    Private Function VerifyEmail(Email As String) As String
        ' MailAddress throws on text it cannot parse, and that exception is swallowed into "". The
        ' returned Address property drops any display-name part and keeps only the address itself.
        Try
            If Trim(Email).Length = 0 Then Return ""
            Return New MailAddress(Trim(Email)).Address
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Stores the colour on the document header: PRIJ_HL by DOKLAD for a receipt, EXPED_HL by AI for
    ''' an expedition. Any other document kind gives NotFound.
    ''' </summary>
    Public Function SetDokladBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDDoklad As Long, Barva As Enums.Barva) As SetDokladBarvaResponse Implements IAPSIWCFService.SetDokladBarva
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetDokladBarva [WebServicePassword : ***] , [TypDokladu : " & TypDokladu.ToString & "] , [IDDoklad : " & IDDoklad & "] , [Barva : " & Barva.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New SetDokladBarvaResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            ' The document type chooses the table and key column. Receipts are matched on DOKLAD,
            ' while expeditions are matched on the AI key.
            Select Case TypDokladu
                Case DokladyBarva.Prijemka : cmd.CommandText = "UPDATE PRIJ_HL SET barva=? WHERE DOKLAD=?"
                Case DokladyBarva.Expedice : cmd.CommandText = "UPDATE EXPED_HL SET barva=? WHERE AI=?"
                ' Any other type returns NotFound before execution, and this early return still
                ' goes through Finally to close the command.
                Case Else : Return New SetDokladBarvaResponse(StatusInfo.NotFound, "NotFound")
            End Select
            ' The enum's numeric value is stored. Parameters are positional, so the colour must be
            ' added before the document ID to match the order of the ? placeholders.
            cmd.Parameters.Add("@p1", OleDbType.Integer).Value = CInt(Barva)
            cmd.Parameters.Add("@p2", OleDbType.Integer).Value = IDDoklad
            ' The number of updated rows is not checked, so an unknown document ID still returns
            ' OK.
            cmd.ExecuteNonQuery()
            Return New SetDokladBarvaResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("SetDokladBarva", ex.ToString)
            Return New SetDokladBarvaResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Stores the colour on every line of the document: PRIJ_PL by DOKLAD, EXPED_PL by HL_AI.
    ''' </summary>
    Public Function SetDokladPolozkyBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDDoklad As Long, Barva As Enums.Barva) As SetDokladPolozkyBarvaResponse Implements IAPSIWCFService.SetDokladPolozkyBarva
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetDokladPolozkyBarva [WebServicePassword : ***] , [TypDokladu : " & TypDokladu.ToString & "] , [IDDoklad : " & IDDoklad & "] , [Barva : " & Barva.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New SetDokladPolozkyBarvaResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            ' Receipt lines are matched by DOKLAD, while expedition lines are matched by HL_AI,
            ' the link to the expedition header's AI key. Every line of the document therefore
            ' receives the same colour.
            Select Case TypDokladu
                Case DokladyBarva.Prijemka : cmd.CommandText = "UPDATE PRIJ_PL SET barva=? WHERE DOKLAD=?"
                Case DokladyBarva.Expedice : cmd.CommandText = "UPDATE EXPED_PL SET barva=? WHERE HL_AI=?"
                Case Else : Return New SetDokladPolozkyBarvaResponse(StatusInfo.NotFound, "NotFound")
            End Select
            ' This follows the same positional order as the header variant: colour first, then the
            ' document ID.
            cmd.Parameters.Add("@p1", OleDbType.Integer).Value = CInt(Barva)
            cmd.Parameters.Add("@p2", OleDbType.Integer).Value = IDDoklad
            cmd.ExecuteNonQuery()
            Return New SetDokladPolozkyBarvaResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("SetDokladPolozkyBarva", ex.ToString)
            Return New SetDokladPolozkyBarvaResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function

    ''' <summary>
    ''' Stores the colour on one line by its ID (PRIJ_PL or EXPED_PL), as IDDB gave it to the terminal.
    ''' </summary>
    Public Function SetDokladPolozkaBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDPolozka As String, Barva As Enums.Barva) As SetDokladPolozkaBarvaResponse Implements IAPSIWCFService.SetDokladPolozkaBarva
        If iAppSettings.Debug = True Then Debug.DebugLogger("Call SetDokladPolozkaBarva [WebServicePassword : ***] , [TypDokladu : " & TypDokladu.ToString & "] , [IDPolozka : " & IDPolozka & "] , [Barva : " & Barva.ToString & "]")

        Dim cmd As New OleDbCommand
        cmd.Connection = Connection
        Try
            If Not VerifyWebServicePassword(WebServicePassword) Then Return New SetDokladPolozkaBarvaResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed")
            ' Both tables are matched on the line's own ID, so only one line changes.
            Select Case TypDokladu
                Case DokladyBarva.Prijemka : cmd.CommandText = "UPDATE PRIJ_PL SET barva=? WHERE ID=?"
                Case DokladyBarva.Expedice : cmd.CommandText = "UPDATE EXPED_PL SET barva=? WHERE ID=?"
                Case Else : Return New SetDokladPolozkaBarvaResponse(StatusInfo.NotFound, "NotFound")
            End Select
            cmd.Parameters.Add("@p1", OleDbType.Integer).Value = CInt(Barva)
            ' The line ID is bound as VarChar because it comes in as a string. Nothing is sent as
            ' "", which matches no row and still returns OK.
            cmd.Parameters.Add("@p2", OleDbType.VarChar).Value = If(IDPolozka, "")
            cmd.ExecuteNonQuery()
            Return New SetDokladPolozkaBarvaResponse(StatusInfo.OK, "")
        Catch ex As Exception
            Debug.ErrorLogger("SetDokladPolozkaBarva", ex.ToString)
            Return New SetDokladPolozkaBarvaResponse(StatusInfo.Error, ex.ToString)
        Finally
            Close(cmd)
        End Try
    End Function
End Class
