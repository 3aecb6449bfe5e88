' Declares the WCF service contract that clients of this data terminal server call. Each member is
' a separate remote operation and takes WebServicePassword as its first parameter. Each member
' returns its own response type, and some response types are shared by several operations. The
' operations cover Expedice/Expedition documents and their Balik packages, Prijemka and
' PredPrijemka documents, Objednavky lookups, colour and KontrolaRucne flags on documents and
' items, history records, and NeoShip labels. Parameter types come from the Enums namespace, so
' those enums are part of what clients see.
Imports Newtonsoft.Json
Imports VELVALOR.DataTerminal.Server.Core.Models
Imports VELVALOR.DataTerminal.Server.WCFService.Classes
Imports VELVALOR.DataTerminal.Server.WCFService.Enums
Imports System.ServiceModel

''' <summary>
''' WCF exposes only those members of this interface that also carry OperationContract. Each method
''' name becomes the operation name unless a Name is set.
''' </summary>
<ServiceContract()>
Public Interface IAPSIWCFService

    <OperationContract()>
    Function GetTestData(WebServicePassword As String) As GetTestDataResponse

    <OperationContract()>
    Function GetProductsInfo2(WebServicePassword As String, Sklad As Integer, EAN As String) As GetProductInfoResponse

    ''' <summary>
    ''' The method name, spelled as it stands, is the operation name on the wire, so renaming it
    ''' changes the contract that existing clients call.
    ''' </summary>
    <OperationContract()>
    Function GetExpeditonsList(WebServicePassword As String) As GetExpeditionsListResponse
    <OperationContract()>
    Function GetExpedition(WebServicePassword As String, IDDoklad As Long) As GetExpeditionResponse

    <OperationContract()>
    Function GetExpeditionDetails(WebServicePassword As String, IDDoklad As Long) As GetExpeditionDetailsResponse

    ''' <summary>
    ''' WCF serializes enum parameters by member name, so renaming a member of
    ''' ExpeditionPripravaStatus or ExpeditionBaleniStatus breaks callers built against the old
    ''' names.
    ''' </summary>
    <OperationContract()>
    Function UpdateExpeditionPripravaStatus(WebServicePassword As String, IDExpedice As Long, IDUser As Integer, PripravaStatus As ExpeditionPripravaStatus) As UpdateExpeditionPripravaStatusResponse
    ''' <summary>
    ''' This parameter is named PripravaStatus but has the type ExpeditionBaleniStatus. PocetBaliku
    ''' is sent in the same call.
    ''' </summary>
    <OperationContract()>
    Function UpdateExpeditionBaleniStatus(WebServicePassword As String, IDExpedice As Long, IDUser As Integer, PripravaStatus As ExpeditionBaleniStatus, PocetBaliku As Integer) As UpdateExpeditionBaleniStatusResponse
    <OperationContract()>
    Function GetUserInfo(WebServicePassword As String, IDUser As Integer) As GetUserInfoResponse

    <OperationContract()>
    Function WriteCSVData(WebServicePassword As String, Filename As String, Data As String) As WriteCSVDataResponse

    <OperationContract()>
    Function GetBaleni(WebServicePassword As String, IDDoklad As Long) As GetBaleniResponse

    ''' <summary>
    ''' Both NovyRegal and PuvodniRegal are passed, together with the caller's Uzivatel,
    ''' UzivatelJmeno and NazevPC, for the item identified by JKPOV, Dodava and Sklad.
    ''' </summary>
    <OperationContract()>
    Function UpdateSkladRegal(WebServicePassword As String, Uzivatel As Integer, UzivatelJmeno As String, NazevPC As String,
                              JKPOV As String, Dodava As Integer, Sklad As Integer, NovyRegal As String, PuvodniRegal As String) As UpdateSkladRegalResponse

    <OperationContract()>
    Function GetTypyBaliku(WebServicePassword As String) As GetTypyBalikuResponse

    ''' <summary>
    ''' Vaha is Decimal, while Delka, Sirka and Vyska are Double. Here IDExpedice is Integer, where
    ''' the other expedition operations declare it as Long.
    ''' </summary>
    <OperationContract()>
    Function AddExpeditionBalik(WebServicePassword As String, IDExpedice As Integer, KodBaleni As String, Vaha As Decimal,
                                Delka As Double, Sirka As Double, Vyska As Double, VratnyObal As Boolean, Stohovatelny As Boolean, Poznamka As String) As AddExpeditionBalikResponse

    <OperationContract()>
    Function GetPrijemka(WebServicePassword As String, IDDoklad As Long) As GetPrijemkaResponse

    <OperationContract()>
    Function GetPrijemkaObjednavky(WebServicePassword As String, IDDoklad As Long) As GetObjednavkyResponse

    ''' <summary>
    ''' This operation shares GetObjednavkyResponse with GetPrijemkaObjednavky. It looks goods up by
    ''' JKPOV and Dodal instead of by a document ID.
    ''' </summary>
    <OperationContract()>
    Function GetIdentifikaceZboziObjednavky(WebServicePassword As String, JKPOV As String, Dodal As Integer) As GetObjednavkyResponse

    ''' <summary>
    ''' The three colour setters differ in scope. This one and SetDokladPolozkyBarva take a Long
    ''' IDDoklad, while SetDokladPolozkaBarva takes a String IDPolozka. The type is written as
    ''' Enums.Barva while the parameter itself is also named Barva.
    ''' </summary>
    <OperationContract()>
    Function SetDokladBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDDoklad As Long, Barva As Enums.Barva) As SetDokladBarvaResponse
    <OperationContract()>
    Function SetDokladPolozkyBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDDoklad As Long, Barva As Enums.Barva) As SetDokladPolozkyBarvaResponse
    <OperationContract()>
    Function SetDokladPolozkaBarva(WebServicePassword As String, TypDokladu As DokladyBarva, IDPolozka As String, Barva As Enums.Barva) As SetDokladPolozkaBarvaResponse

    <OperationContract()>
    Function GetPrijemkaDetails(WebServicePassword As String, IDDoklad As Long) As GetPrijemkaDetailsResponse

    <OperationContract()>
    Function GetPredPrijemka(WebServicePassword As String, IDDoklad As Long) As GetPredPrijemkaResponse
    <OperationContract()>
    Function GetPredPrijemkaDetails(WebServicePassword As String, IDDoklad As Long) As GetPredPrijemkaDetailsResponse

    ''' <summary>
    ''' The per-item KontrolaRucne setters take the item key as a String IDDBPolozka. The
    ''' VsechnyPolozky variants below take a Long IDDoklad instead. All six return
    ''' UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    <OperationContract()>
    Function UpdateExpedicePolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse
    <OperationContract()>
    Function UpdatePrijemkaPolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse
    <OperationContract()>
    Function UpdatePredPrijemkaPolozkaKontrolaRucne(WebServicePassword As String, IDDBPolozka As String, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse
    <OperationContract()>
    Function SetExpediceKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse
    <OperationContract()>
    Function SetPrijemkaKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse
    <OperationContract()>
    Function SetPredPrijemkaKontrolaRucneVsechnyPolozky(WebServicePassword As String, IDDoklad As Long, Hodnota As Boolean) As UpdateKontrolaRucneStatusResponse

    <OperationContract()>
    Function ClearPredPrijemkaData(WebServicePassword As String, IDDoklad As Long) As ClearPredprijemkaDataResponse

    ''' <summary>
    ''' TypPolozky chooses between Dodano and Poskozeno for the MnozstviAdd amount, and IDUser is
    ''' sent with it.
    ''' </summary>
    <OperationContract()>
    Function UpdatePredPrijemkaPolozka(WebServicePassword As String, IDDBPolozka As String, TypPolozky As PredPrijemkaTypZapisu, MnozstviAdd As Double, IDUser As Integer) As UpdatePredPrijemkaPolozkaResponse

    <OperationContract()>
    Function GetBalikyStitky(WebServicePassword As String, IDExpedice As Long) As GetBalikStitkyResponse

    <OperationContract()>
    Function GetInventura(WebServicePassword As String) As GetInventuraResponse

    <OperationContract()>
    Function DeleteExpeditionBaliky(WebServicePassword As String, IDExpedice As Long) As DeleteExpeditionBalikyStatusResponse

    <OperationContract()>
    Function GetExpeditionBaliky(WebServicePassword As String, IDExpedice As Long) As GetExpediceBalikyResponse

    ''' <summary>
    ''' Parameter names become element names in the SOAP message, so UzivetelJmeno must keep its
    ''' spelling here even though UpdateSkladRegal uses UzivatelJmeno.
    ''' </summary>
    <OperationContract()>
    Function AddHistoryRecord(WebServicePassword As String, Uzivatel As Integer, UzivetelJmeno As String, NazevPC As String, AkceText As String, DBTabulka As String, Popis As String, Sklad As Integer, JKPOV As String, Dodal As Integer) As AddHistoryRecordResponse

    ''' <summary>
    ''' WCF needs unique operation names within a contract. This is why the two label lookups, keyed
    ''' by VarSymbol or by IDExpedice, carry different suffixes instead of overloading one name.
    ''' </summary>
    <OperationContract()>
    Function GetNeoShipPDFLabel_VarSymbol(WebServicePassword As String, VarSymbol As String, ZebraLabel As Boolean, GLS As Boolean, Optional _Token As String = "") As GetNeoShipPDFLabelResponse
    <OperationContract()>
    Function GetNeoShipPDFLabel_IDExpedice(WebServicePassword As String, IDExpedice As Long, ZebraLabel As Boolean, GLS As Boolean, Optional _Token As String = "") As GetNeoShipPDFLabelResponse

    ''' <summary>
    ''' This operation takes the same ZebraLabel and GLS flags as the label operations above, plus
    ''' MnozstviRucne.
    ''' </summary>
    <OperationContract()>
    Function SendBalikDataToNeoShip(WebServicePassword As String, IDExpedice As Long, ZebraLabel As Boolean, GLS As Boolean, MnozstviRucne As Boolean) As SendBalikDataToNeoShipResponse

    <OperationContract()>
    Function GetBarCodeTypes(WebServicePassword As String) As GetBarCodeTypesResponse

    <OperationContract()>
    Function UpdateObjednavkaPolozkaBox(WebServicePassword As String, IDPolozka As String, BOX As String) As UpdateObjednavkaPolozkaBoxResponse

    ''' <summary>
    ''' OnlyGods is a Boolean that is passed with the document's IDDoklad.
    ''' </summary>
    <OperationContract()>
    Function GetObjednavkaPolozkyText(WebServicePassword As String, IDDoklad As Long, OnlyGods As Boolean) As GetObjednavkaPolozkyTextResponse

End Interface
