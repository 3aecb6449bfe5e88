Namespace Classes
    ''' <summary>
    ''' GetTestDataResponse is the one class written as a DataContract: the terminal reads its members
    ''' in this order (VELVALORDirectory, VELVALORLicenceOwner, ErrorText, Status, Version), not in the
    ''' alphabetical order a Serializable class is written in.
    ''' </summary>
    <System.Runtime.Serialization.DataContract>
    Public Class GetTestDataResponse
        ''' <summary>
        ''' Order 0 makes this member first on the wire. A member added later without an Order value
        ''' would be written before every ordered one, which would shift the sequence the terminal
        ''' reads. New members therefore need Order:=5 or higher.
        ''' </summary>
        <System.Runtime.Serialization.DataMember(Order:=0)> Public VELVALORDirectory As String = ""
        <System.Runtime.Serialization.DataMember(Order:=1)> Public VELVALORLicenceOwner As String = ""
        <System.Runtime.Serialization.DataMember(Order:=2)> Public ErrorText As String = ""
        ''' <summary>
        ''' Typed with TestStatusInfo, whereas every other response in this file uses StatusInfo.
        ''' The OK initializer runs first but is always replaced, because the only constructor
        ''' assigns Status.
        ''' </summary>
        <System.Runtime.Serialization.DataMember(Order:=3)> Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.TestStatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.TestStatusInfo.OK
        <System.Runtime.Serialization.DataMember(Order:=4)> Public Version As String = ""

        ''' <summary>
        ''' Parameters come in the order status, error, version, directory, owner, not the wire
        ''' order given by the Order values. Positional arguments must follow this parameter list.
        ''' </summary>
        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.TestStatusInfo, ByVal _ErrorText As String, ByVal _Version As String, ByVal _VELVALORDirectory As String, ByVal _VELVALORLicenceOwner As String)
            Status = _Status
            ErrorText = _ErrorText
            Version = _Version
            VELVALORDirectory = _VELVALORDirectory
            VELVALORLicenceOwner = _VELVALORLicenceOwner
        End Sub
    End Class

    ''' <summary>
    ''' As a Serializable type, every field is written under its own name, public or private alike.
    ''' Renaming, adding or removing a field here changes what the receiving side gets.
    ''' </summary>
    <Serializable>
    Public Class GetProductInfoResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        ''' <summary>
        ''' Has no initializer, so it holds exactly the list reference passed in; nothing is copied.
        ''' Nothing is written as a null list, which is not the same as an empty one. Changes made
        ''' to the caller's list before serialization appear here.
        ''' </summary>
        Public ProductInfos As List(Of ProductInfo2)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _ProductInfos As List(Of ProductInfo2))
            Status = _Status
            ErrorText = _ErrorText
            ProductInfos = _ProductInfos
        End Sub
    End Class

    ''' <summary>
    ''' One product record. Unlike ExpeditionItem2, its code entries are BarCodes_Sada, which carry
    ''' no Expedovano_Prijmuto flag.
    ''' </summary>
    <Serializable>
    Public Class ProductInfo2
        Public JKPOV As String = ""
        Public Dodal As Integer = 0
        Public Vyrobce As String = ""
        Public Nazev As String = ""
        Public Nazev2 As String = ""
        Public CenaPult As Decimal = 0
        Public Regal As String = ""
        ''' <summary>
        ''' Stored by reference like the other lists in this file, not copied the way SadaCarKodu
        ''' copies its entries.
        ''' </summary>
        Public Sada As List(Of BarCodes_Sada)
        Public Stav As Decimal = 0
        Public Rezervace As Decimal = 0
        ''' <summary>
        ''' Taken as passed. Nothing here derives Dispozice from Stav and Rezervace, so whether the
        ''' three numbers agree is up to the caller.
        ''' </summary>
        Public Dispozice As Decimal = 0
        Public MaObjednavky As Boolean = False

        ''' <summary>
        ''' The twelve parameters follow the field order. Every field is assigned, so none of the
        ''' initializer values survive a call to this constructor.
        ''' </summary>
        Public Sub New(ByVal _JKPOV As String, ByVal _Dodal As Integer, ByVal _Vyrobce As String, ByVal _Nazev As String, ByVal _Nazev2 As String, ByVal _CenaPult As Decimal, ByVal _Regal As String, ByVal _Sada As List(Of BarCodes_Sada), ByVal _Stav As Decimal, ByVal _Rezervace As Decimal, ByVal _Dispozice As Decimal, ByVal _MaObjednavky As Boolean)
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            Nazev = _Nazev
            Nazev2 = _Nazev2
            CenaPult = _CenaPult
            Regal = _Regal
            Sada = _Sada
            Stav = _Stav
            Rezervace = _Rezervace
            Dispozice = _Dispozice
            MaObjednavky = _MaObjednavky
        End Sub
    End Class

    ''' <summary>
    ''' Holds the same three code fields as SadaCarKodu_Polozka but has no Expedovano_Prijmuto flag.
    ''' The two are separate types, and nothing in this file converts one into the other.
    ''' </summary>
    <Serializable>
    Public Class BarCodes_Sada
        Public Kod As String = ""
        Public CarovyKod As String = ""
        Public CarovyKod_Prijem As String = ""

        Public Sub New(ByVal _Kod As String, ByVal _CarovyKod As String, ByVal _CarovyKod_Prijem As String)
            Kod = _Kod
            CarovyKod = _CarovyKod
            CarovyKod_Prijem = _CarovyKod_Prijem
        End Sub
    End Class

    <Serializable>
    Public Class GetExpeditionsListResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        ''' <summary>
        ''' Nothing unless a list is passed. A caller that wants an empty result on the wire must
        ''' pass an empty list, not Nothing.
        ''' </summary>
        Public Expeditions As List(Of Expedition)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Expeditions As List(Of Expedition))
            Status = _Status
            ErrorText = _ErrorText
            Expeditions = _Expeditions
        End Sub
    End Class

    ''' <summary>
    ''' An instance built with the empty constructor and never filled keeps -1 in IDExpedice and
    ''' IDDoklad, which sets it apart from a populated one.
    ''' </summary>
    <Serializable>
    Public Class Expedition
        Public IDExpedice As Long = -1
        Public IDDoklad As Long = -1
        Public Druh As String = ""
        Public Partner As String = ""
        Public Firma As String = ""
        Public Ulice As String = ""
        Public Mesto As String = ""
        Public PSC As String = ""
        Public Zeme As String = ""
        Public Poznamka As String = ""
        Public PripravaTisk As String = ""
        ''' <summary>
        ''' Decimal, so fractional piece counts are kept exactly rather than rounded.
        ''' </summary>
        Public PocetKusu As Decimal = 0

        Public Sub New(ByVal _IDExpedice As Long, ByVal _IDDoklad As Long, ByVal _Druh As String, ByVal _Partner As String, ByVal _Firma As String, ByVal _Ulice As String, ByVal _Mesto As String, ByVal _PSC As String, ByVal _Zeme As String, ByVal _Poznamka As String, ByVal _PripravaTisk As String, ByVal _PocetKusu As Decimal)
            IDExpedice = _IDExpedice
            IDDoklad = _IDDoklad
            Druh = _Druh
            Partner = _Partner
            Firma = _Firma
            Ulice = _Ulice
            Mesto = _Mesto
            PSC = _PSC
            Zeme = _Zeme
            Poznamka = _Poznamka
            PripravaTisk = _PripravaTisk
            PocetKusu = _PocetKusu
        End Sub

        ''' <summary>
        ''' Leaves every field at its initializer. New Expedition() gives IDExpedice = -1, IDDoklad
        ''' = -1, PocetKusu = 0 and empty strings, and the fields can then be set one by one.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class GetExpeditionResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Expedition As Expedition

        ''' <summary>
        ''' Nothing ties the Expedition argument to the Status argument. A non-OK response can
        ''' therefore carry Nothing or any object the caller passes.
        ''' </summary>
        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Expedition As Expedition)
            Status = _Status
            ErrorText = _ErrorText
            Expedition = _Expedition
        End Sub
    End Class

    <Serializable>
    Public Class GetExpeditionDetailsResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Expedition As Expedition
        Public ExpeditionItems As List(Of ExpeditionItem2)

        ''' <summary>
        ''' The header and the item list are independent references. Nothing checks that the items
        ''' belong to the expedition passed with them.
        ''' </summary>
        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Expedition As Expedition, ByVal _ExpeditionItems As List(Of ExpeditionItem2))
            Status = _Status
            ErrorText = _ErrorText
            Expedition = _Expedition
            ExpeditionItems = _ExpeditionItems
        End Sub
    End Class

    ''' <summary>
    ''' Expedovano is not a constructor parameter and starts at 0. ID is new for every construction.
    ''' </summary>
    <Serializable>
    Public Class ExpeditionItem2
        ''' <summary>
        ''' Guid.Empty until the constructor runs. Because every construction draws a new value, two
        ''' items built from the same IDDB still get different IDs, so ID rather than IDDB
        ''' distinguishes them.
        ''' </summary>
        Public ID As Guid
        ''' <summary>
        ''' A String with no initializer, so it stays Nothing when the caller passes Nothing.
        ''' </summary>
        Public IDDB As String
        Public JKPOV As String = ""
        Public Dodal As Integer = 0
        Public Vyrobce As String = ""
        Public Nazev As String = ""
        Public Nazev2 As String = ""
        Public Nazev3 As String = ""
        Public PoznamkaPolozka As String = ""
        Public Objednano As Decimal = 0
        Public Expedovano As Decimal = 0
        Public Sklad As Integer = 0
        ''' <summary>
        ''' A flat list of strings. Sady, by contrast, groups SadaCarKodu_Polozka entries into sets.
        ''' Both lists are stored by reference as passed.
        ''' </summary>
        Public BarCodes As List(Of String)
        Public Sady As List(Of SadaCarKodu)

        Public Sub New(ByVal _IDDB As String, ByVal _JKPOV As String, ByVal _Dodal As Integer, ByVal _Vyrobce As String, ByVal _Nazev As String, ByVal _Nazev2 As String, ByVal _Nazev3 As String, ByVal _PoznamkaPolozka As String, ByVal _Objednano As Decimal, ByVal _Sklad As Integer, ByVal _BarCodes As List(Of String), ByVal _Sady As List(Of SadaCarKodu))
            IDDB = _IDDB
            JKPOV = _JKPOV
            Dodal = _Dodal
            Vyrobce = _Vyrobce
            Nazev = _Nazev
            Nazev2 = _Nazev2
            Nazev3 = _Nazev3
            PoznamkaPolozka = _PoznamkaPolozka
            Objednano = _Objednano
            Sklad = _Sklad
            BarCodes = _BarCodes
            Sady = _Sady
            ' Assigned last, after all caller values. Deserialization of a Serializable type does
            ' not run this constructor, so a copy read back keeps the ID it was sent with instead
            ' of drawing a new one.
            ID = Guid.NewGuid()
        End Sub
    End Class

    ''' <summary>
    ''' Callers pass the same list for every unit, so each set keeps its own copy of the list.
    ''' </summary>
    <Serializable>
    Public Class SadaCarKodu
        ''' <summary>
        ''' A flag for the whole set, separate from the per-entry flags in SadaCarKodu_Polozka.
        ''' Nothing in this class keeps the two in step.
        ''' </summary>
        Public Expedovano_Prijmuto As Boolean = False
        Public SadaCarKodu As List(Of SadaCarKodu_Polozka)

        Public Sub New(ByVal _Polozky As List(Of SadaCarKodu_Polozka))
            ' This is a shallow copy: the new list holds the same SadaCarKodu_Polozka objects as
            ' the one passed in. Setting Expedovano_Prijmuto on an entry through one set therefore
            ' changes it in every set built from the same list. Passing Nothing makes the List
            ' constructor throw ArgumentNullException.
            SadaCarKodu = New List(Of SadaCarKodu_Polozka)(_Polozky)
        End Sub
    End Class

    <Serializable>
    Public Class SadaCarKodu_Polozka
        Public Kod As String = ""
        Public CarovyKod As String = ""
        Public CarovyKod_Prijem As String = ""
        ''' <summary>
        ''' Not a constructor parameter, so every entry starts as False until it is set directly.
        ''' </summary>
        Public Expedovano_Prijmuto As Boolean = False

        Public Sub New(ByVal _Kod As String, ByVal _CarovyKod As String, ByVal _CarovyKod_Prijem As String)
            Kod = _Kod
            CarovyKod = _CarovyKod
            CarovyKod_Prijem = _CarovyKod_Prijem
        End Sub
    End Class

    <Serializable>
    Public Class Prijemka
        Public Davka As String = ""
        Public Doklad As Long = -1
        ''' <summary>
        ''' An Integer defaulting to -1 here, whereas Expedition and Baleni hold Partner as a
        ''' String.
        ''' </summary>
        Public Partner As Integer = -1
        Public Firma As String = ""
        Public Poznamka As String = ""
        Public Dod_Faktura As String = ""
        Public PocetKusu As Decimal = 0

        Public Sub New(ByVal _Davka As String, ByVal _Doklad As Long, ByVal _Partner As Integer, ByVal _Firma As String, ByVal _Poznamka As String, ByVal _Dod_Faktura As String, ByVal _PocetKusu As Decimal)
            Davka = _Davka
            Doklad = _Doklad
            Partner = _Partner
            Firma = _Firma
            Poznamka = _Poznamka
            Dod_Faktura = _Dod_Faktura
            PocetKusu = _PocetKusu
        End Sub

        ''' <summary>
        ''' Leaves Doklad and Partner at -1, PocetKusu at 0 and the strings empty.
        ''' </summary>
        Public Sub New()

        End Sub
    End Class

    <Serializable>
    Public Class UserInfo
        Public Jmeno As String = ""

        Public Sub New(ByVal _Jmeno As String)
            Jmeno = _Jmeno
        End Sub
    End Class

    <Serializable>
    Public Class GetUserInfoResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        ''' <summary>
        ''' Stored as passed, so a failed lookup can return Nothing alongside its Status and
        ''' ErrorText.
        ''' </summary>
        Public UserInfo As UserInfo

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _UserInfo As UserInfo)
            Status = _Status
            ErrorText = _ErrorText
            UserInfo = _UserInfo
        End Sub
    End Class

    <Serializable>
    Public Class Baleni
        ''' <summary>
        ''' An Integer here, with a maximum of 2,147,483,647, while Expedition holds IDExpedice as a
        ''' Long. Values moved between the two classes must fit this range.
        ''' </summary>
        Public IDExpedice As Integer = -1
        Public IDDoklad As Long = -1
        Public IDDoprava As Integer = 0
        Public Druh As String = ""
        Public Partner As String = ""
        Public Firma As String = ""
        Public Ulice As String = ""
        Public Mesto As String = ""
        Public PSC As String = ""
        Public Zeme As String = ""
        Public Poznamka As String = ""
        ''' <summary>
        ''' Neither status field has an initializer. Each starts at its enum's zero value until the
        ''' constructor sets it.
        ''' </summary>
        Public PripravaStatus As VELVALOR.DataTerminal.Server.WCFService.Enums.ExpeditionPripravaStatus
        Public BaleniStatus As VELVALOR.DataTerminal.Server.WCFService.Enums.ExpeditionBaleniStatus
        Public Balic As Integer = 0

        ''' <summary>
        ''' Fourteen parameters in field order. Both status values must be supplied by the caller,
        ''' since none are derived here.
        ''' </summary>
        Public Sub New(ByVal _IDExpedice As Integer, ByVal _IDDoklad As Long, ByVal _IDDoprava As Integer, ByVal _Druh As String, ByVal _Partner As String, ByVal _Firma As String, ByVal _Ulice As String, ByVal _Mesto As String, ByVal _PSC As String, ByVal _Zeme As String, ByVal _Poznamka As String, ByVal _PripravaStatus As VELVALOR.DataTerminal.Server.WCFService.Enums.ExpeditionPripravaStatus, ByVal _BaleniStatus As VELVALOR.DataTerminal.Server.WCFService.Enums.ExpeditionBaleniStatus, ByVal _Balic As Integer)
            IDExpedice = _IDExpedice
            IDDoklad = _IDDoklad
            IDDoprava = _IDDoprava
            Druh = _Druh
            Partner = _Partner
            Firma = _Firma
            Ulice = _Ulice
            Mesto = _Mesto
            PSC = _PSC
            Zeme = _Zeme
            Poznamka = _Poznamka
            PripravaStatus = _PripravaStatus
            BaleniStatus = _BaleniStatus
            Balic = _Balic
        End Sub
    End Class

    <Serializable>
    Public Class GetBaleniResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        Public Baleni As Baleni

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _Baleni As Baleni)
            Status = _Status
            ErrorText = _ErrorText
            Baleni = _Baleni
        End Sub
    End Class

    <Serializable>
    Public Class TypyBaliku_Polozka
        ''' <summary>
        ''' The ID is a String here, unlike the numeric IDs in the expedition classes.
        ''' </summary>
        Public ID As String = ""
        Public Kod As String = ""
        Public Nazev As String = ""
        Public BarCode As String = ""
        Public VratnyObal As Boolean = False
        Public Stohovatelne As Boolean = False
        ''' <summary>
        ''' Weight is a Decimal while the three dimensions are Doubles. Arithmetic mixing them needs
        ''' a conversion, and the dimensions can carry binary rounding.
        ''' </summary>
        Public Vychozi_Vaha As Decimal = 0
        Public Vychozi_Delka As Double = 0
        Public Vychozi_Sirka As Double = 0
        Public Vychozi_Vyska As Double = 0

        Public Sub New(ByVal _ID As String, ByVal _Kod As String, ByVal _Nazev As String, ByVal _BarCode As String, ByVal _VratnyObal As Boolean, ByVal _Stohovatelne As Boolean, ByVal _Vychozi_Vaha As Decimal, ByVal _Vychozi_Delka As Double, ByVal _Vychozi_Sirka As Double, ByVal _Vychozi_Vyska As Double)
            ID = _ID
            Kod = _Kod
            Nazev = _Nazev
            BarCode = _BarCode
            VratnyObal = _VratnyObal
            Stohovatelne = _Stohovatelne
            Vychozi_Vaha = _Vychozi_Vaha
            Vychozi_Delka = _Vychozi_Delka
            Vychozi_Sirka = _Vychozi_Sirka
            Vychozi_Vyska = _Vychozi_Vyska
        End Sub
    End Class

    <Serializable>
    Public Class GetTypyBalikuResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""
        ''' <summary>
        ''' Stored by reference as passed; Nothing is written as a null list.
        ''' </summary>
        Public TypyBaliku As List(Of TypyBaliku_Polozka)

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String, ByVal _TypyBaliku As List(Of TypyBaliku_Polozka))
            Status = _Status
            ErrorText = _ErrorText
            TypyBaliku = _TypyBaliku
        End Sub
    End Class

    ''' <summary>
    ''' A status-only response. This class and the following response classes share the same two
    ''' fields and constructor, but each stays its own type, so each operation's result travels
    ''' under its own type name.
    ''' </summary>
    <Serializable>
    Public Class UpdateKontrolaRucneStatusResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ' ErrorText takes the caller's text as given. Passing Nothing replaces the
            ' empty-string initializer, and the field is then written as null.
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class UpdateExpeditionPripravaStatusResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class UpdateExpeditionBaleniStatusResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    ''' <summary>
    ''' The same shape as the other status-only responses. A constructor call must still supply both
    ''' values, since there is no parameterless constructor.
    ''' </summary>
    <Serializable>
    Public Class WriteCSVDataResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class UpdateSkladRegalResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class AddExpeditionBalikResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    ''' <summary>
    ''' Reports only the outcome of the call. No data about what was affected is returned.
    ''' </summary>
    <Serializable>
    Public Class ClearPredprijemkaDataResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class UpdatePredPrijemkaPolozkaResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    <Serializable>
    Public Class SetDokladBarvaResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    ''' <summary>
    ''' SetDokladBarvaResponse, SetDokladPolozkyBarvaResponse and SetDokladPolozkaBarvaResponse are
    ''' identical in shape and differ only in type name.
    ''' </summary>
    <Serializable>
    Public Class SetDokladPolozkyBarvaResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

    ''' <summary>
    ''' The Status initializer OK is always replaced by the constructor argument, as in every
    ''' response class here.
    ''' </summary>
    <Serializable>
    Public Class SetDokladPolozkaBarvaResponse
        Public Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo = VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo.OK
        Public ErrorText As String = ""

        Public Sub New(ByVal _Status As VELVALOR.DataTerminal.Server.WCFService.Enums.StatusInfo, ByVal _ErrorText As String)
            Status = _Status
            ErrorText = _ErrorText
        End Sub
    End Class

End Namespace
