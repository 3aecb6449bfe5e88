' Provides a single-instance WCF service that answers terminal requests by querying a data store
' over OLE DB. It offers a connection test that reports the licence owner, a barcode lookup that
' returns stock with pack barcodes and an open-order flag, and a list of expeditions ready for
' processing. Because one instance serves every call, the fields act as caches shared by all
' requests: settings are loaded in the constructor, and sender addresses are built from the VARIAB
' row on first use. Each public method checks the web service password and reports its outcome as
' a status value plus a message, turning exceptions into a logged Error response that carries the
' exception text. Each query uses its own command on Connection() and is released by Close in a
' Finally block.
Imports VELVALOR.DataTerminal.Server.Core.Settings
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports System.ServiceModel
Imports System.Data.OleDb

<ServiceBehavior(InstanceContextMode:=InstanceContextMode.Single)>
Partial Public Class APSIWCFService
    Implements IAPSIWCFService

    ''' <summary>
    ''' Application settings, read by every method for the Debug switch and by the V2 sender address
    ''' for the default state code.
    ''' </summary>
    Dim iAppSettings As VELVALOR.DataTerminal.Server.Core.Settings.AppSettings = Nothing


    Dim iNeoshipMeny As List(Of NeoShipCurrency) = Nothing
    ''' <summary>
    ''' NeoShip states searched by GetNeoshipStateID_V1; while it is Nothing every state lookup
    ''' yields "".
    ''' </summary>
    Dim iNeoshipStaty As List(Of NeoShipState) = Nothing
    Dim iNeoshipToken As NeoshipTokenData = Nothing
    ''' <summary>
    ''' Cached sender addresses. With the single-instance behaviour they persist across all calls
    ''' until an error resets them to Nothing.
    ''' </summary>
    Dim iNeoshipSenderAdress_V1 As Address = Nothing
    Dim iNeoshipSenderAdress_V2 As Address_V2 = Nothing
    Dim iNeoshipDopravy As List(Of NeoshipDoprava) = Nothing


    Public Sub New()
        ' Sets TLS 1.2 on ServicePointManager, which applies process-wide to outgoing connections,
        ' not only to this service.
        Net.ServicePointManager.SecurityProtocol = System.Net.SecurityProtocolType.Tls12
        If iAppSettings Is Nothing Then
            iAppSettings = VELVALOR.DataTerminal.Server.Core.Settings.UI.LoadAppSettings
        End If

    End Sub

    Public Function GetTestData(WebServicePassword As String) As GetTestDataResponse Implements IAPSIWCFService.GetTestData
        Dim iReturn As Boolean = True
        Try

            ' The password is masked so it never reaches the debug log.
            If iAppSettings.Debug Then
                Debug.DebugLogger("Call GetVersion [WebServicePassword : ***]")
            End If
            ' A failed password still returns the service version, with an empty data folder and
            ' owner.
            If VerifyWebServicePassword(WebServicePassword) = False Then Return New GetTestDataResponse(TestStatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", My.Application.Info.Version.ToString, "", "")

            Dim VELVALORLicOw As APSITEST = GetVELVALORLicenceOwner
            ' Case iReturn matches Readed = True, since iReturn is always True here.
            Select Case VELVALORLicOw.Readed
                Case iReturn
                    Return New GetTestDataResponse(TestStatusInfo.OK, "", My.Application.Info.Version.ToString, iAppSettings.VELVALORDataFolder, VELVALORLicOw.LicenceOwner)
                Case Else
                    ' On a read failure LicenceOwner holds the exception message, so it is sent as
                    ' the response message.
                    Return New GetTestDataResponse(TestStatusInfo.VELVALORDataReadError, VELVALORLicOw.LicenceOwner, My.Application.Info.Version.ToString, "", "")
            End Select
        Catch ex As Exception
            Debug.ErrorLogger("GetVersion", ex.ToString)
            Return New GetTestDataResponse(TestStatusInfo.Error, ex.ToString, My.Application.Info.Version.ToString, "", "")
        End Try
    End Function

    Private Function GetVELVALORLicenceOwner() As APSITEST
        Dim oleCom As New OleDbCommand
        Dim TestReturn As APSITEST
        oleCom.Connection = Connection
        Try
            oleCom.CommandText = "SELECT FIRMA1 FROM VARIAB"
            ' Appending "" turns Nothing or DBNull into "" before Trim, so an empty VARIAB table
            ' gives owner "" with Readed still True.
            TestReturn.LicenceOwner = Trim(oleCom.ExecuteScalar & "")
            TestReturn.Readed = True
            Return TestReturn

        Catch ex As Exception
            Debug.ErrorLogger("GetVELVALORLicenceOwner", ex.ToString)
            TestReturn.Readed = False
            TestReturn.LicenceOwner = ex.Message.ToString
            Return TestReturn
        Finally
            Close(oleCom)
        End Try
    End Function

    Private Function GetNeoshipSenderAddress_V1() As Address
        ' Returns the cached address, so VARIAB is read only once per service lifetime unless an
        ' earlier read failed.
        If Not iNeoshipSenderAdress_V1 Is Nothing Then
            Return iNeoshipSenderAdress_V1
        End If

        Dim iAddress As New Address

        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Dim oleDataReader As OleDbDataReader = Nothing
        Try

            oleCom.CommandText = "SELECT firma1 as nazev, firma4 as ulice, firma5 as mesto, firma6 as stat, psc, email, telefon from variab"

            oleDataReader = oleCom.ExecuteReader
            ' Only the first VARIAB row is used; with no row the empty Address is cached and
            ' returned as is.
            If oleDataReader.Read Then

                iAddress.appelation = ""
                iAddress.name = Trim(oleDataReader("nazev") & "")
                iAddress.company = ""
                Dim uData As UliceData = ParseUliceData(oleDataReader("ulice"))
                iAddress.street = uData.Ulice
                iAddress.houseNumber = uData.CisloDomu
                iAddress.houseNumberExt = ""
                iAddress.city = Trim(oleDataReader("mesto") & "")
                iAddress.zIP = Trim(oleDataReader("psc") & "")
                ' The state id comes from whatever iNeoshipStaty holds at this first call, and the
                ' result stays cached afterwards.
                iAddress.state = GetNeoshipStateID_V1(Trim(oleDataReader("stat") & ""))
                iAddress.email = Trim(oleDataReader("email") & "")
                iAddress.phone = Trim(oleDataReader("telefon") & "")

            End If
            iNeoshipSenderAdress_V1 = iAddress
            Return iNeoshipSenderAdress_V1

        Catch ex As Exception
            Debug.ErrorLogger("GetNeoshipSenderAddress_V1", ex.ToString)
            ' Clearing the cache makes the next call retry, while this caller still gets the
            ' partly filled address.
            iNeoshipSenderAdress_V1 = Nothing
            Return iAddress
        Finally
            Close(oleDataReader, oleCom)
        End Try
    End Function

    Private Function GetNeoshipSenderAddress_V2() As Address_V2
        If Not iNeoshipSenderAdress_V2 Is Nothing Then
            Return iNeoshipSenderAdress_V2
        End If

        Dim iAddress As New Address_V2

        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Dim oleDataReader As OleDbDataReader = Nothing
        Try

            oleCom.CommandText = "SELECT firma1 as nazev, firma4 as ulice, firma5 as mesto, firma6 as stat, psc, mazeme, email, telefon from variab"

            oleDataReader = oleCom.ExecuteReader
            If oleDataReader.Read Then

                iAddress.sender_name = Trim(oleDataReader("nazev") & "")
                iAddress.sender_company = ""
                Dim uData As UliceData = ParseUliceData(oleDataReader("ulice"))
                iAddress.sender_street = uData.Ulice
                iAddress.sender_house_number = uData.CisloDomu
                iAddress.sender_city = Trim(oleDataReader("mesto") & "")
                iAddress.sender_zip = Trim(oleDataReader("psc") & "")
                ' A non-empty mazeme is taken as the code directly; otherwise the stat name
                ' decides, e.g. "Česká republika" lowercases to contain "česk" and gives CZ,
                ' "Slovensko" contains "slove" and gives SK, and anything else falls back to
                ' NeoShipDefaultStatZkratka.
                If Trim(oleDataReader("mazeme") & "").Length > 0 Then
                    iAddress.sender_state_code = Trim(oleDataReader("mazeme") & "")
                Else
                    If Trim(oleDataReader("stat") & "").ToLower.Contains("česk") Then
                        iAddress.sender_state_code = "CZ"
                    ElseIf Trim(oleDataReader("stat") & "").ToLower.Contains("slove") Then
                        iAddress.sender_state_code = "SK"
                    Else
                        iAddress.sender_state_code = iAppSettings.NeoShipDefaultStatZkratka
                    End If
                End If
                iAddress.sender_email = Trim(oleDataReader("email") & "")
                iAddress.sender_phone = Trim(oleDataReader("telefon") & "")

            End If
            iNeoshipSenderAdress_V2 = iAddress
            Return iNeoshipSenderAdress_V2

        Catch ex As Exception
            Debug.ErrorLogger("GetNeoshipSenderAddress_V2", ex.ToString)
            iNeoshipSenderAdress_V2 = Nothing
            Return iAddress
        Finally
            Close(oleDataReader, oleCom)
        End Try
    End Function

    ''' <summary>
    ''' Splits a street line such as "Hlavní 123/4a" into the street and the house number, the
    ''' last word when it starts with a digit. A NULL street gives two empty strings.
    ''' </summary>
    Private Function ParseUliceData(Ulice As Object) As UliceData
        Dim uData As UliceData
        Dim sUlice As String = Trim(Ulice & "")
        ' The lazy first group plus the anchored digit token take the last word only when it
        ' starts with a digit, e.g. "5. května 10" gives "5. května" and "10", while "Dlouhá 5 B"
        ' fails to match and the whole text becomes the street with an empty number.
        Dim oMatch = Text.RegularExpressions.Regex.Match(sUlice, "^(.+?)\s+(\d\S*)$")
        If oMatch.Success Then
            uData.Ulice = oMatch.Groups(1).Value
            uData.CisloDomu = oMatch.Groups(2).Value
        Else
            uData.Ulice = sUlice
            uData.CisloDomu = ""
        End If
        Return uData
    End Function

    ''' <summary>
    ''' The NeoShip V1 id of a state given by its name or code, looked up in the states list
    ''' iNeoshipStaty. "" when the list is not loaded or holds no such state.
    ''' </summary>
    Private Function GetNeoshipStateID_V1(Stat As String) As String
        If iNeoshipStaty Is Nothing Then Return ""
        For Each oStat As NeoShipState In iNeoshipStaty
            ' Each of the three fields is compared; a missing field becomes "" through the
            ' concatenation.
            For Each sNazev As String In {oStat.name, oStat.code, oStat.isoCode}
                ' Comparison ignores case and surrounding spaces, and the first matching state in
                ' list order wins; an empty Stat matches the first state having an empty or
                ' missing field.
                If String.Compare(Trim(sNazev & ""), Trim(Stat), True) = 0 Then Return oStat.id.ToString
            Next
        Next
        Return ""
    End Function

    Public Function GetProductsInfo2(WebServicePassword As String, Sklad As Integer, EAN As String) As GetProductInfoResponse Implements IAPSIWCFService.GetProductsInfo2
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetProductInfo2 [WebServicePassword : ***] , [EAN : " & EAN & "]")
        End If
        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Dim oleDataReader As OleDbDataReader = Nothing
        Try

            ' The check sits inside Try so the Finally block still closes the command when the
            ' password fails.
            If VerifyWebServicePassword(WebServicePassword) = False Then Return New GetProductInfoResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            EAN = ProcessEAN(EAN)
            Dim iProductInfo As New List(Of ProductInfo2)

            ' The UNION collects distinct (DODAL, JKPOV) pairs whose barcode matches in BARCODE or
            ' in either DODBALKODY column, then joins stock and producer name; the outer filter on
            ' sklad drops pairs with no SKLAD row in that warehouse. Sklad is an Integer, so only
            ' a number is concatenated into the text.
            oleCom.CommandText = "SELECT * FROM (SELECT skl.jkpov, bc.DODAL, skl.nazev, skl.nazev2, skl.pcd1,vyr.nazev_tcd, skl.regal, skl.stav, skl.rezervace, skl.dispozice,skl.sklad FROM " &
                                 "( Select DODAL, JKPOV FROM BARCODE WHERE UPPER(EAN)=? UNION " &
                                 "Select DODAL,JKPOV FROM DODBALKODY WHERE UPPER(BARCODE)=? Or UPPER(BARCODE_PR)=?) " &
                                 " bc LEFT JOIN SKLAD skl On UPPER(skl.jkpov) = UPPER(bc.jkpov) And skl.DODAL = bc.DODAL" &
                                 " LEFT JOIN VYROBCI vyr On skl.DODAL = vyr.cislo_tcd) DTBL WHERE DTBL.sklad=" & Sklad

            ' OLE DB binds ? placeholders by position, so the names are ignored and all three
            ' receive the same uppercased EAN in order.
            oleCom.Parameters.Add("@p1", OleDbType.BSTR).Value = EAN.ToUpper
            oleCom.Parameters.Add("@p2", OleDbType.BSTR).Value = EAN.ToUpper
            oleCom.Parameters.Add("@p3", OleDbType.BSTR).Value = EAN.ToUpper
            oleDataReader = oleCom.ExecuteReader
            Do While oleDataReader.Read
                ' Each row triggers two further queries, one for pack barcodes and one for open
                ' orders. A NULL in pcd1, stav, rezervace or dispozice becomes "" and CDec throws,
                ' sending the whole call to the Error response.
                iProductInfo.Add(New ProductInfo2 _
                                                     (Trim(oleDataReader("jkpov") & "").ToUpper,
                                                     Val(oleDataReader("dodal") & ""),
                                                     Trim(oleDataReader("nazev_tcd") & ""),
                                                     Trim(oleDataReader("nazev") & ""),
                                                     Trim(oleDataReader("nazev2") & ""),
                                                     CDec(oleDataReader("pcd1") & ""),
                                                     Trim(oleDataReader("regal") & ""),
                                                     GetProducts_BarCodes_Sada(Trim(oleDataReader("jkpov")), Val(oleDataReader("dodal") & "")),
                                                     CDec(oleDataReader("stav") & ""),
                                                     CDec(oleDataReader("rezervace") & ""),
                                                     CDec(oleDataReader("dispozice") & ""),
                                                     GetProducts_HaveOrders(Trim(oleDataReader("jkpov")), Val(oleDataReader("dodal") & ""))))
            Loop
            ' No matching rows yields NotFound with a Nothing list rather than an empty list.
            If iProductInfo.Count > 0 Then
                Return New GetProductInfoResponse(StatusInfo.OK, "", iProductInfo)
            End If
            Return New GetProductInfoResponse(StatusInfo.NotFound, "NotFound", Nothing)
        Catch ex As Exception
            Debug.ErrorLogger("GetProductsInfo2", ex.ToString)
            Return New GetProductInfoResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(oleDataReader, oleCom)
        End Try
    End Function

    Private Function GetProducts_BarCodes_Sada(ByVal JKPOV As String, ByVal Dodal As Integer) As List(Of BarCodes_Sada)
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetProducts_BarCodes_Sada [JKPOV : " & JKPOV & "] , [DODAL : " & Dodal & "]")
        End If
        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Dim oleDataReader As OleDbDataReader = Nothing
        Try
            Dim iBC_Sada As New List(Of BarCodes_Sada)

            ' Matches the product code case-insensitively and the supplier number exactly,
            ' returning every pack barcode pair for that product.
            oleCom.CommandText = "select dodbal_kod,barcode,barcode_pr from dodbalkody where UPPER(jkpov)=? and dodal=?"
            oleCom.Parameters.Add("@p1", OleDbType.BSTR).Value = JKPOV.ToUpper
            oleCom.Parameters.Add("@p2", OleDbType.Integer).Value = Dodal
            oleDataReader = oleCom.ExecuteReader
            Do While oleDataReader.Read
                iBC_Sada.Add(New BarCodes_Sada(Trim(oleDataReader("dodbal_kod") & "").ToUpper, Trim(oleDataReader("barcode") & "").ToUpper, Trim(oleDataReader("barcode_pr") & "").ToUpper))
            Loop
            Return iBC_Sada
        Catch ex As Exception
            Debug.ErrorLogger("GetProducts_BarCodes_Sada", ex.ToString)
            ' An error yields an empty list, so the product entry is still returned without pack
            ' barcodes.
            Return New List(Of BarCodes_Sada)
        Finally
            Close(oleDataReader, oleCom)
        End Try
    End Function
    Private Function GetProducts_HaveOrders(ByVal JKPOV As String, ByVal Dodal As Integer) As Boolean
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetProducts_HaveOrders [JKPOV : " & JKPOV & "] , [DODAL : " & Dodal & "]")
        End If
        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Try
            ' Counts OBJED_PL lines for the product and supplier whose UC_DRUH is empty and
            ' UC_DOKLAD is 0.
            oleCom.CommandText = "SELECT COUNT(HL_AI) AS POCET FROM OBJED_PL WHERE UC_DRUH = '' And UC_DOKLAD = 0 AND JKPOV = ? AND DODAL = ? "
            oleCom.Parameters.Add("@p1", OleDbType.BSTR).Value = JKPOV.ToUpper
            oleCom.Parameters.Add("@p2", OleDbType.Integer).Value = Dodal

            ' A NULL count becomes "" and Val gives 0, so the result is False; any error also
            ' yields False.
            If CInt(Val((oleCom.ExecuteScalar & ""))) > 0 Then
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            Debug.ErrorLogger("GetProducts_HaveOrders", ex.ToString)
            Return False
        Finally
            Close(oleCom)
        End Try
    End Function
    Public Function GetExpeditonsList(WebServicePassword As String) As GetExpeditionsListResponse Implements IAPSIWCFService.GetExpeditonsList
        If iAppSettings.Debug Then
            Debug.DebugLogger("Call GetExpeditionsList [WebServicePassword : ***]")
        End If

        Dim oleCom As New OleDbCommand
        oleCom.Connection = Connection()
        Dim oleDataReader As OleDbDataReader = Nothing
        Try
            If VerifyWebServicePassword(WebServicePassword) = False Then Return New GetExpeditionsListResponse(StatusInfo.WebServicePasswordFailed, "WebServicePasswordFailed", Nothing)

            Dim iExped As New List(Of Expedition)

            ' Selects headers with PRIPR_STAV = 2 and attaches the summed Mnozstvi of their lines;
            ' a header without lines gets a NULL POCET.
            oleCom.CommandText = "SELECT AI, K_DOKLAD , K_DRUH  ,PARTNER,FIRMA,ULICE,MESTO,PSC,ZEME,POZNAMKA,PRIPR_TISK,DTBL.POCET FROM EXPED_HL LEFT JOIN (SELECT HL_AI , SUM(Mnozstvi) as POCET FROM EXPED_PL GROUP BY HL_AI) DTBL ON DTBL.HL_AI = EXPED_HL.AI WHERE PRIPR_STAV = 2 "
            oleDataReader = oleCom.ExecuteReader

            Do While oleDataReader.Read
                ' Val maps empty values to 0, so a NULL POCET becomes quantity 0 and a NULL AI or
                ' K_DOKLAD becomes 0.
                iExped.Add(New Expedition(Val(oleDataReader("AI") & ""),
                            Val(oleDataReader("K_DOKLAD") & ""),
                            Trim(oleDataReader("K_DRUH") & ""),
                            Trim(oleDataReader("PARTNER") & ""),
                            Trim(oleDataReader("FIRMA") & ""),
                            Trim(oleDataReader("ULICE") & ""),
                            Trim(oleDataReader("MESTO") & ""),
                            Trim(oleDataReader("PSC") & ""),
                            Trim(oleDataReader("ZEME") & ""),
                            Trim(oleDataReader("POZNAMKA") & ""),
                            Trim(oleDataReader("PRIPR_TISK") & ""),
                            CDec(Val(oleDataReader("POCET") & ""))))
            Loop
            ' No ready expedition yields NotFound with a Nothing list.
            If iExped.Count > 0 Then
                Return New GetExpeditionsListResponse(StatusInfo.OK, "", iExped)
            End If
            Return New GetExpeditionsListResponse(StatusInfo.NotFound, "NotFound", Nothing)
        Catch ex As Exception
            Debug.ErrorLogger("GetExpeditionsList", ex.ToString)
            Return New GetExpeditionsListResponse(StatusInfo.Error, ex.ToString, Nothing)
        Finally
            Close(oleDataReader, oleCom)
        End Try
    End Function

End Class
