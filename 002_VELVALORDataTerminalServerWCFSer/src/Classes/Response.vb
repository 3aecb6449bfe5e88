' Holds the serializable data classes the service returns, together with the shapes it exchanges
' through the NeoShip and NeoshipV2 types. Most response classes pair a Status with an ErrorText
' and a payload, such as a Prijemka, a list of items or a byte array. Status is preset to OK and
' ErrorText to an empty string, but each such class has a single constructor that overwrites both,
' so the code that builds the response decides the outcome. PrijemkaItem, PredPrijemkaItem and
' Objednavka each give a new instance a fresh Guid. Classes that have only a parameterless
' constructor are filled field by field after they are created.
Namespace Classes
    <Serializable>
    Public Class GetPrijemkaResponse
        ''' <summary>
        ''' Field initializers run before the constructor body, so this OK default is replaced by
        ''' _Status every time an instance is built.
        ''' </summary>
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Prijemka As Prijemka

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Prijemka As Prijemka)
            Status = _Status
            ErrorText = _ErrorText
            Me.Prijemka = _Prijemka
        End Sub
    End Class

    <Serializable>
    Public Class GetObjednavkyResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Objednavky As List(Of Objednavka)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Objednavky As List(Of Objednavka))
            Status = _Status
            ErrorText = _ErrorText
            Objednavky = _Objednavky
        End Sub
    End Class

    <Serializable>
    Public Class PredPrijemka
        Public Davka As String = ""
        Public Doklad As Long = -1
        Public Partner As Integer = -1
        Public Firma As String = ""
        Public Poznamka As String = ""
        Public Dod_Faktura As String = ""
        Public Prijemka As Long = -1
        Public PocetKusu As Decimal = 0

        ''' <summary>
        ''' Takes eight positional arguments in field order. _Prijemka and _PocetKusu have no ByVal,
        ''' but VB passes them by value anyway.
        ''' </summary>
        Public Sub New(ByVal _Davka As String, ByVal _Doklad As Long, ByVal _Partner As Integer, ByVal _Firma As String, ByVal _Poznamka As String, ByVal _Dod_Faktura As String, _Prijemka As Long, _PocetKusu As Decimal)
            Davka = _Davka
            Doklad = _Doklad
            Partner = _Partner
            Firma = _Firma
            Poznamka = _Poznamka
            Dod_Faktura = _Dod_Faktura
            Prijemka = _Prijemka
            PocetKusu = _PocetKusu
        End Sub

        ''' <summary>
        ''' Lets an empty instance be created with every initializer default left in place.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class GetPredPrijemkaResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public PredPrijemka As PredPrijemka

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, _
                       ByVal _PredPrijemka As PredPrijemka)
            Status = _Status
            ErrorText = _ErrorText
            Me.PredPrijemka = _PredPrijemka
        End Sub
    End Class

    <Serializable>
    Public Class PrijemkaItem
        Public ID As Guid
        Public IDDB As String
        Public JKPOV As String = ""
        Public Dodal As Integer = 0
        Public Vyrobce As String = ""
        Public Nazev As String = ""
        Public PoznamkaPolozka As String = ""
        Public Dodano As Decimal = 0
        ''' <summary>
        ''' Prijmuto, PrijmutoRucne and PrijmutoBarCode are not constructor parameters, so they stay
        ''' at 0 and False until they are set after construction.
        ''' </summary>
        Public Prijmuto As Decimal = 0
        Public Sklad As Integer = 0
        Public PrijmutoRucne As Boolean = False
        Public PrijmutoBarCode As Boolean = False
        ''' <summary>
        ''' BarCodes and Sady have no initializer. They hold whatever list the constructor receives,
        ''' Nothing included, and that list stays shared with the caller.
        ''' </summary>
        Public BarCodes As List(Of String)
        Public Sady As List(Of SadaCarKodu)

        Public Sub New(ByVal _IDDB As String, _JKPOV As String, ByVal _Dodal As Integer, ByVal _Vyrobce As String, _
                       ByVal _Nazev As String, _PoznamkaPolozka As String, _Dodano As Decimal, _
                       ByVal _Sklad As Integer, ByVal _BarCodes As List(Of String), ByVal _Sady As List(Of SadaCarKodu))
            IDDB = _IDDB
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            Nazev = _Nazev
            PoznamkaPolozka = _PoznamkaPolozka
            Dodano = _Dodano
            Sklad = _Sklad
            BarCodes = _BarCodes
            Sady = _Sady
            ' Assigned last from NewGuid, so ID depends on no argument and differs for every
            ' instance.
            ID = Guid.NewGuid()
        End Sub

    End Class

    <Serializable>
    Public Class GetPrijemkaDetailsResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Prijemka As Prijemka
        Public PrijemkaItems As List(Of PrijemkaItem)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, _
                       ByVal _Prijemka As Prijemka, ByVal _PrijemkaItems As List(Of PrijemkaItem))
            Status = _Status
            ErrorText = _ErrorText
            Me.Prijemka = _Prijemka
            PrijemkaItems = _PrijemkaItems
        End Sub
    End Class

    <Serializable>
    Public Class PredPrijemkaItem
        Public ID As Guid
        Public IDDB As String
        Public JKPOV As String = ""
        Public Dodal As Integer = 0
        Public Vyrobce As String = ""
        Public Nazev As String = ""
        Public PoznamkaPolozka As String = ""
        ''' <summary>
        ''' Has no initializer, but every construction sets it, so the Decimal default of 0 never
        ''' shows through.
        ''' </summary>
        Public Ocekavano As Decimal
        Public Dodano As Decimal = 0
        Public Sklad As Integer = 0
        Public BarCodes As List(Of String)
        Public Sady As List(Of SadaCarKodu)

        Public Sub New(ByVal _IDDB As String, _JKPOV As String, ByVal _Dodal As Integer, ByVal _Vyrobce As String, _
                       ByVal _Nazev As String, _PoznamkaPolozka As String, _Ocekavano As Decimal, _
                       ByVal _Sklad As Integer, ByVal _BarCodes As List(Of String), ByVal _Sady As List(Of SadaCarKodu))
            IDDB = _IDDB
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            Nazev = _Nazev
            PoznamkaPolozka = _PoznamkaPolozka
            Ocekavano = _Ocekavano
            Sklad = _Sklad
            BarCodes = _BarCodes
            Sady = _Sady
            ' Same per-instance Guid as in PrijemkaItem, unrelated to IDDB.
            ID = Guid.NewGuid()
        End Sub

    End Class

    <Serializable>
    Public Class GetPredPrijemkaDetailsResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public PredPrijemka As PredPrijemka
        Public PredPrijemkaItems As List(Of PredPrijemkaItem)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String, _
                       ByVal _PredPrijemka As PredPrijemka, _
                       ByVal _PredPrijemkaItems As List(Of PredPrijemkaItem))
            Status = _Status
            ErrorText = _ErrorText
            Me.PredPrijemka = _PredPrijemka
            PredPrijemkaItems = _PredPrijemkaItems
        End Sub
    End Class

    <Serializable>
    Public Class GetBalikStitkyResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public BalikStitekItems As List(Of BalikStitekItem)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String, ByVal _BalikStitekItems As List(Of BalikStitekItem))
            Status = _Status
            ErrorText = _ErrorText
            BalikStitekItems = _BalikStitekItems
        End Sub
    End Class

    <Serializable>
    Public Class BalikStitekItem
        Public BarCode As String = ""
        Public Radek1 As String = ""
        Public Radek2 As String = ""
        Public Radek3 As String = ""
        Public Radek4 As String = ""
        Public Radek5 As String = ""
        Public Radek6 As String = ""

        Public Sub New(ByVal _BarCode As String, _
                        ByVal _Radek1 As String, _
                       ByVal _Radek2 As String, _
                       ByVal _Radek3 As String, _
                       ByVal _Radek4 As String, _
                       ByVal _Radek5 As String, _
                       ByVal _Radek6 As String)

            BarCode = _BarCode
            Radek1 = _Radek1
            Radek2 = _Radek2
            Radek3 = _Radek3
            Radek4 = _Radek4
            Radek5 = _Radek5
            Radek6 = _Radek6

        End Sub
    End Class

    <Serializable>
    Public Class GetInventuraResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public InventuraItems As List(Of InventuraItem)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String, ByVal _InventuraItems As List(Of InventuraItem))
            Status = _Status
            ErrorText = _ErrorText
            InventuraItems = _InventuraItems
        End Sub
    End Class

    <Serializable>
    Public Class InventuraItem
        Public ID As String
        Public JKPOV As String
        Public Dodal As Integer
        Public Vyrobce As String
        ''' <summary>
        ''' The product, Sada and Sada_Prijem barcodes are kept in three separate fields, so a
        ''' lookup has to say which one it matches against.
        ''' </summary>
        Public CarovyKod_Produkt As String
        Public CarovyKod_Sada As String
        Public CarovyKod_Sada_Prijem As String

        Public Sub New(_ID As String, _JKPOV As String, _Dodal As Integer, _Vyrobce As String, _
                       _CarovyKod_Produkt As String, _CarovyKod_Sada As String, _CarovyKod_Sada_Prijem As String)
            ID = _ID
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            CarovyKod_Produkt = _CarovyKod_Produkt
            CarovyKod_Sada = _CarovyKod_Sada
            CarovyKod_Sada_Prijem = _CarovyKod_Sada_Prijem
        End Sub
    End Class

    <Serializable>
    Public Class DeleteExpeditionBalikyStatusResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class GetExpediceBalikyResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public ExpediceBalikyItems As List(Of ExpediceBalik)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String, ByVal _ExpediceBalikyItems As List(Of ExpediceBalik))
            Status = _Status
            ErrorText = _ErrorText
            ExpediceBalikyItems = _ExpediceBalikyItems
        End Sub
    End Class

    <Serializable>
    Public Class ExpediceBalik
        Public Kod As String

        Public Sub New(ByVal _Kod As String)
            Kod = _Kod
        End Sub

    End Class

    <Serializable>
    Public Class AddHistoryRecordResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class GetNeoShipStatesResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo.OK
        Public ErrorText As String = ""
        Public States As List(Of NeoShipState)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo, _
                       ByVal _ErrorText As String, ByVal _States As List(Of NeoShipState))
            Status = _Status
            ErrorText = _ErrorText
            States = _States
        End Sub
    End Class

    <Serializable>
    Public Class NeoShipState
        Public id As Integer
        Public name As String
        Public code As String
        Public isoCode As String
        Public cashOnDelivery As Boolean

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class GetNeoShipCurrenciesResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo.OK
        Public ErrorText As String = ""
        Public Currencies As List(Of NeoShipCurrency)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo, _
                       ByVal _ErrorText As String, ByVal _Currencies As List(Of NeoShipCurrency))
            Status = _Status
            ErrorText = _ErrorText
            Currencies = _Currencies
        End Sub
    End Class

    <Serializable>
    Public Class NeoShipCurrency
        Public id As Integer
        Public name As String
        Public code As String
        Public symbol As String
        Public rate As Decimal

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class GetNeoShipPDFLabelResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo.OK
        Public ErrorText As String = ""
        Public File As Byte() = Nothing

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo, ByVal _ErrorText As String, ByVal _File As Byte())
            Status = _Status
            ErrorText = _ErrorText
            File = _File
        End Sub
    End Class

    <Serializable>
    Public Class Packages
        Public package As Object

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Package
        Public sender As Address
        Public reciever As Address
        Public variableNumber As String
        Public cashOnDeliveryPrice As String
        Public cashOnDeliveryCurrency As String
        Public insurance As String
        Public insuranceCurrency As String
        Public express As String
        Public saturdayDelivery As String
        ''' <summary>
        ''' Nothing until assigned; the parameterless constructor creates no list.
        ''' </summary>
        Public notification As List(Of String)
        Public countOfPackages As Integer

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Address
        Public appelation As String
        Public name As String
        Public company As String
        Public street As String
        Public city As String
        Public houseNumber As String
        Public houseNumberExt As String
        Public zIP As String
        Public state As String
        Public email As String
        Public phone As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Address_V2
        Public sender_name As String
        Public sender_company As String
        Public sender_street As String
        Public sender_house_number As String
        Public sender_city As String
        Public sender_zip As String
        Public sender_state_code As String
        Public sender_email As String
        Public sender_phone As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class SendBalikDataToNeoShipResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo.OK
        Public ErrorText As String = ""
        Public Label As Byte() = Nothing

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.NeoShipStatusInfo, _
                       ByVal _ErrorText As String, ByVal _Label As Byte())
            Status = _Status
            ErrorText = _ErrorText
            Label = _Label
        End Sub
    End Class

    <Serializable>
    Public Class NeoShipOKMessage
        Public result As String
        Public id As Integer
        Public variableNumber As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoShipErrorMessage
        Public code As Integer
        Public message As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class PackageDetail
        Public id As Integer
        Public sender As AddressPackageDetail
        Public reciever As AddressPackageDetail
        Public variableNumber As String
        Public cashOnDeliveryPrice As String
        Public cashOnDeliveryCurrency As NeoShipCurrency
        Public createdAt As String
        Public barCode As String
        Public saturdayDelivery As Boolean
        Public notification As String
        Public attachment As Boolean
        Public reverse As Boolean
        Public holdDelivery As Boolean
        Public delivery_center As DeliveryCenter

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class AddressPackageDetail
        Public name As String
        Public street As String
        Public houseNumber As String
        Public city As String
        Public zip As String
        Public state As NeoShipState
        Public email As String
        Public phone As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class DeliveryCenter
        Public id As Integer
        Public address As AddressPackageDetail
        Public code As String
        Public is_datacenter As Boolean
        Public owned_zip As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class GetBarCodeTypesResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public BarCodeTypes As List(Of BarCodeType)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String, ByVal _BarCodeTypes As List(Of BarCodeType))
            Status = _Status
            ErrorText = _ErrorText
            BarCodeTypes = _BarCodeTypes
        End Sub
    End Class

    <Serializable>
    Public Class BarCodeType
        Public Name As String
        Public StartPosition As Integer
        Public Length As Integer

        Public Sub New(ByVal _Name As String, _
                       ByVal _StartPosition As Integer, _
                       ByVal _Length As Integer)
            Name = _Name
            StartPosition = _StartPosition
            Length = _Length
        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_LoginData

        Public username As String
        Public password As String

        Public Sub New(_username As String, _password As String)
            username = _username
            password = _password
        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_GetTokenOKData
        Public token As String
        Public refresh_token As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_GetTokenErrorData
        Public code As String
        Public message As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Package_V2
        Public reference_number As String
        Public sender_name As String
        Public sender_company As String
        Public sender_street As String
        Public sender_house_number As String
        Public sender_city As String
        Public sender_zip As String
        Public sender_state_code As String
        Public sender_email As String
        Public sender_phone As String
        Public receiver_name As String
        Public receiver_company As String
        Public receiver_street As String
        Public receiver_house_number As String
        Public receiver_city As String
        Public receiver_zip As String
        Public receiver_state_code As String
        Public receiver_email As String
        Public receiver_phone As String
        Public cod_price As Decimal?
        Public cod_currency_code As String
        Public cod_reference As Integer?
        Public insurance As Decimal?
        ''' <summary>
        ''' A plain Boolean, so unlike the nullable fields it is always True or False, and False by
        ''' default.
        ''' </summary>
        Public reverse As Boolean
        Public parcelshop As String
        Public count_of_packages As Integer?
        Public weight As Decimal?

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class Package_V2_Error_Response
        Public reference_number As List(Of String)
        Public sender_name As List(Of String)
        Public sender_company As List(Of String)
        Public sender_street As List(Of String)
        Public sender_house_number As List(Of String)
        Public sender_city As List(Of String)
        Public sender_zip As List(Of String)
        Public sender_state_code As List(Of String)
        Public sender_email As List(Of String)
        Public sender_phone As List(Of String)
        Public receiver_name As List(Of String)
        Public receiver_company As List(Of String)
        Public receiver_street As List(Of String)
        Public receiver_house_number As List(Of String)
        Public receiver_city As List(Of String)
        Public receiver_zip As List(Of String)
        Public receiver_state_code As List(Of String)
        Public receiver_email As List(Of String)
        Public receiver_phone As List(Of String)
        Public cod_price As List(Of String)
        Public cod_currency_code As List(Of String)
        Public cod_reference As List(Of String)
        Public insurance As List(Of String)
        Public reverse As List(Of String)
        Public parcelshop As List(Of String)
        Public count_of_packages As List(Of String)

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_SendPackageOKData
        Public id As Integer
        Public reference_number As String

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_GetPDFRequest
        Public action As String
        Public print_type As String
        Public sticker_position As Integer
        ''' <summary>
        ''' The only list field in this file created by its initializer, so Add works right after
        ''' the parameterless constructor.
        ''' </summary>
        Public reference_numbers As New List(Of String)

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoshipV2_GetPDFOKData
        Public labels As Byte()

        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class NeoshipDoprava
        Public VELVALORDopravaID As Integer
        Public NeoshipDopravaID As VELVALOR.DataTerminal.Server.Core.Enums.NeoshipDopravy

        Public Sub New()

        End Sub

        ''' <summary>
        ''' Pairs the integer VELVALORDopravaID with a NeoshipDopravy value. Nothing checks that
        ''' either one is valid.
        ''' </summary>
        Public Sub New(_VELVALORDopravaID As Integer, _NeoshipDopravaID As VELVALOR.DataTerminal.Server.Core.Enums.NeoshipDopravy)
            VELVALORDopravaID = _VELVALORDopravaID
            NeoshipDopravaID = _NeoshipDopravaID
        End Sub
    End Class

    <Serializable>
    Public Class BalikDoprava
        Public NeoshipDoprava As VELVALOR.DataTerminal.Server.Core.Enums.NeoshipDopravy
        Public ParcelShop As String

        Public Sub New()

        End Sub

        Public Sub New(_NeoshipDoprava As VELVALOR.DataTerminal.Server.Core.Enums.NeoshipDopravy, _ParcelShop As String)
            NeoshipDoprava = _NeoshipDoprava
            ParcelShop = _ParcelShop
        End Sub
    End Class

    <Serializable>
    Public Class Objednavka
        ''' <summary>
        ''' Built from a new Guid when the instance is created, before the constructor body runs, so
        ''' every Objednavka gets a distinct GUID string.
        ''' </summary>
        Public GUID As String = System.Guid.NewGuid.ToString()
        Public SortIndex As Integer
        Public OBJED_AI As Long
        Public OBJED_PL_ID As String
        Public CisloObjednavky As String
        Public JKPOV As String
        Public Dodal As Integer
        Public Vyrobce As String
        Public Datum As Date
        Public Firma As String
        Public Ulice As String
        Public Dumcislo As String
        Public Mesto As String
        Public Objednano As Decimal
        ''' <summary>
        ''' Pripraveno and PripravenoSession are not constructor parameters, so they start at 0 and
        ''' change only when set afterwards.
        ''' </summary>
        Public Pripraveno As Decimal = 0
        Public PripravenoSession As Decimal = 0
        Public Box As String
        Public DopravaCislo As String
        Public DopravaNazev As String
        Public TrasaCislo As String
        Public PocetKusuvObjednavce As Decimal

        ''' <summary>
        ''' The parameter order puts _CisloObjednavky before _OBJED_PL_ID, the reverse of the field
        ''' order. Positional callers must follow this signature, not the field list.
        ''' </summary>
        Public Sub New(_SortIndex As Integer, _OBJED_AI As Long, _CisloObjednavky As String, _
                       _OBJED_PL_ID As String, _JKPOV As String, _Dodal As Integer, _Vyrobce As String, _Datum As Date, _Firma As String, _
                        _Ulice As String, _Dumcislo As String, _Mesto As String, _Objednano As Decimal, _Box As String, _
                       _DopravaCislo As String, _DopravaNazev As String, _TrasaCislo As String, _PocetKusuvObjednavce As Decimal)
            SortIndex = _SortIndex
            OBJED_AI = _OBJED_AI
            OBJED_PL_ID = _OBJED_PL_ID
            CisloObjednavky = _CisloObjednavky
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            Datum = _Datum
            Firma = _Firma
            Ulice = _Ulice
            Dumcislo = _Dumcislo
            Mesto = _Mesto
            Objednano = _Objednano
            Box = _Box
            DopravaCislo = _DopravaCislo
            DopravaNazev = _DopravaNazev
            TrasaCislo = _TrasaCislo
            PocetKusuvObjednavce = _PocetKusuvObjednavce
        End Sub
    End Class

    <Serializable>
    Public Class UpdateObjednavkaPolozkaBoxResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class GetObjednavkaPocetPolozekResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public Pocet As Decimal = 0

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _Pocet As Decimal)
            Status = _Status
            Pocet = _Pocet
        End Sub
    End Class


    <Serializable>
    Public Class GetObjednavkaPolozkyTextResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public Text As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, _
                       ByVal _Text As String)
            Status = _Status
            Text = _Text
        End Sub
    End Class

End Namespace
