''' <summary>
''' Declares the operations of a service contract and the enums those operations exchange. Every
''' operation takes WebServicePassword as its first argument, followed by document, item, user or
''' warehouse keys, and returns its own response type. Some response types are shared, such as
''' GetObjednavkyResponse and UpdateKontrolaRucneStatusResponse. The enums carry XmlType attributes
''' in one data-contract namespace. Three of the enums are status code lists, and the rest are
''' passed as arguments.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0")> _
Public Interface IAPSIWCFService

    ''' <summary>
    ''' GetTestData takes only the password, as do GetExpeditonsList, GetTypyBaliku, GetInventura
    ''' and GetBarCodeTypes.
    ''' </summary>
    Function GetTestData(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetTestDataResponse

    ''' <summary>
    ''' Sklad is an Integer key while EAN is passed as a String, so leading zeros in a barcode are
    ''' kept as typed.
    ''' </summary>
    Function GetProductsInfo2(ByVal WebServicePassword As String, ByVal Sklad As Integer, ByVal EAN As String) As VELVALOR.DataTerminal.GetProductInfoResponse

    Function GetExpeditonsList(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetExpeditionsListResponse

    ''' <summary>
    ''' GetExpedition and GetExpeditionDetails take the same Long IDDoklad, so one key fetches both
    ''' responses.
    ''' </summary>
    Function GetExpedition(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetExpeditionResponse

    Function GetExpeditionDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetExpeditionDetailsResponse

    ''' <summary>
    ''' IDExpedice is Long here, while AddExpeditionBalik takes it as Integer.
    ''' </summary>
    Function UpdateExpeditionPripravaStatus(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As VELVALOR.DataTerminal.ExpeditionPripravaStatus) As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse

    ''' <summary>
    ''' The argument named PripravaStatus is typed ExpeditionBaleniStatus here, not
    ''' ExpeditionPripravaStatus. PocetBaliku is an Integer sent alongside it.
    ''' </summary>
    Function UpdateExpeditionBaleniStatus(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As VELVALOR.DataTerminal.ExpeditionBaleniStatus, ByVal PocetBaliku As Integer) As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse

    Function GetUserInfo(ByVal WebServicePassword As String, ByVal IDUser As Integer) As VELVALOR.DataTerminal.GetUserInfoResponse

    ''' <summary>
    ''' Filename and Data are both plain strings, so the caller builds the whole CSV text before the
    ''' call.
    ''' </summary>
    Function WriteCSVData(ByVal WebServicePassword As String, ByVal Filename As String, ByVal Data As String) As VELVALOR.DataTerminal.WriteCSVDataResponse

    Function GetBaleni(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetBaleniResponse

    ''' <summary>
    ''' NovyRegal and PuvodniRegal are both String arguments passed by position. Swapping them would
    ''' still compile and would send the values in reversed roles.
    ''' </summary>
    Function UpdateSkladRegal(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivatelJmeno As String, ByVal NazevPC As String, ByVal JKPOV As String, ByVal Dodava As Integer, ByVal Sklad As Integer, ByVal NovyRegal As String, ByVal PuvodniRegal As String) As VELVALOR.DataTerminal.UpdateSkladRegalResponse

    Function GetTypyBaliku(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetTypyBalikuResponse

    ''' <summary>
    ''' IDExpedice is Integer here although other expedition calls use Long, so CInt on a Long key
    ''' above 2147483647 throws OverflowException before the call. Vaha is Decimal, while Delka,
    ''' Sirka and Vyska are Double.
    ''' </summary>
    Function AddExpeditionBalik(ByVal WebServicePassword As String, ByVal IDExpedice As Integer, ByVal KodBaleni As String, ByVal Vaha As Decimal, ByVal Delka As Double, ByVal Sirka As Double, ByVal Vyska As Double, ByVal VratnyObal As Boolean, ByVal Stohovatelny As Boolean, ByVal Poznamka As String) As VELVALOR.DataTerminal.AddExpeditionBalikResponse

    Function GetPrijemka(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPrijemkaResponse

    ''' <summary>
    ''' This call and GetIdentifikaceZboziObjednavky return the same GetObjednavkyResponse type.
    ''' This one is keyed by IDDoklad, and the other by JKPOV with Dodal.
    ''' </summary>
    Function GetPrijemkaObjednavky(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetObjednavkyResponse

    Function GetIdentifikaceZboziObjednavky(ByVal WebServicePassword As String, ByVal JKPOV As String, ByVal Dodal As Integer) As VELVALOR.DataTerminal.GetObjednavkyResponse

    ''' <summary>
    ''' TypDokladu picks Prijemka (0) or Expedice (1), and Barva picks one of five members.
    ''' SetDokladPolozkyBarva takes the same arguments, while SetDokladPolozkaBarva targets one item
    ''' through a String IDPolozka.
    ''' </summary>
    Function SetDokladBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladBarvaResponse

    Function SetDokladPolozkyBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse

    Function SetDokladPolozkaBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDPolozka As String, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse

    Function GetPrijemkaDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPrijemkaDetailsResponse

    Function GetPredPrijemka(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPredPrijemkaResponse

    Function GetPredPrijemkaDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse

    ''' <summary>
    ''' Three of the KontrolaRucne updates act on one item and take a String IDDBPolozka with a
    ''' Boolean Hodnota. The three VsechnyPolozky variants take a Long IDDoklad instead. All six
    ''' return UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    Function UpdateExpedicePolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function UpdatePrijemkaPolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function UpdatePredPrijemkaPolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function SetExpediceKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function SetPrijemkaKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function SetPredPrijemkaKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse

    Function ClearPredPrijemkaData(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.ClearPredprijemkaDataResponse

    ''' <summary>
    ''' TypPolozky selects Dodano (0) or Poskozeno (1), and MnozstviAdd is a Double. For example,
    ''' passing Poskozeno with 2.5 sends both values unchanged, together with the Integer IDUser.
    ''' </summary>
    Function UpdatePredPrijemkaPolozka(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal TypPolozky As VELVALOR.DataTerminal.PredPrijemkaTypZapisu, ByVal MnozstviAdd As Double, ByVal IDUser As Integer) As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse

    Function GetBalikyStitky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.GetBalikStitkyResponse

    Function GetInventura(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetInventuraResponse

    ''' <summary>
    ''' DeleteExpeditionBaliky and GetExpeditionBaliky are both keyed by the same Long IDExpedice.
    ''' </summary>
    Function DeleteExpeditionBaliky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.DeleteExpeditionBalikyStatusResponse

    Function GetExpeditionBaliky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.GetExpediceBalikyResponse

    ''' <summary>
    ''' The user-name argument is spelled UzivetelJmeno here but UzivatelJmeno in UpdateSkladRegal.
    ''' Both calls take Uzivatel, NazevPC, Sklad and JKPOV, with Dodal here and Dodava there.
    ''' </summary>
    Function AddHistoryRecord(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivetelJmeno As String, ByVal NazevPC As String, ByVal AkceText As String, ByVal DBTabulka As String, ByVal Popis As String, ByVal Sklad As Integer, ByVal JKPOV As String, ByVal Dodal As Integer) As VELVALOR.DataTerminal.AddHistoryRecordResponse

    ''' <summary>
    ''' The two NeoShip label calls share GetNeoShipPDFLabelResponse, the ZebraLabel and GLS flags,
    ''' and the _Token string. They differ only in whether the expedition is given by a String
    ''' VarSymbol or a Long IDExpedice.
    ''' </summary>
    Function GetNeoShipPDFLabel_VarSymbol(ByVal WebServicePassword As String, ByVal VarSymbol As String, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String) As VELVALOR.DataTerminal.GetNeoShipPDFLabelResponse

    Function GetNeoShipPDFLabel_IDExpedice(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String) As VELVALOR.DataTerminal.GetNeoShipPDFLabelResponse

    ''' <summary>
    ''' Takes the same ZebraLabel and GLS flags as the label calls but no _Token, and adds the
    ''' MnozstviRucne flag.
    ''' </summary>
    Function SendBalikDataToNeoShip(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal MnozstviRucne As Boolean) As VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse

    Function GetBarCodeTypes(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetBarCodeTypesResponse

    Function UpdateObjednavkaPolozkaBox(ByVal WebServicePassword As String, ByVal IDPolozka As String, ByVal BOX As String) As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse

    Function GetObjednavkaPolozkyText(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal OnlyGods As Boolean) As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse
End Interface

''' <summary>
''' XmlSerializer writes enum values by member name, so renaming a member changes the text
''' exchanged. The explicit numbers fix what CType to or from Integer yields. All eight enums here
''' use this same namespace.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum ExpeditionPripravaStatus

    ''' <summary>
    ''' Numbering runs 0 to 3 from ExpeditionNotPrinted to ExpeditionCompleted, so CType(2,
    ''' ExpeditionPripravaStatus) gives ExpeditionInProgress.
    ''' </summary>
    ExpeditionNotPrinted = 0

    ExpeditionPrinted = 1

    ExpeditionInProgress = 2

    ExpeditionCompleted = 3
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum ExpeditionBaleniStatus

    ''' <summary>
    ''' Nezabaleno is 0, which makes it the value of any ExpeditionBaleniStatus variable that is
    ''' never assigned.
    ''' </summary>
    Nezabaleno = 0

    Nevyuzito = 1

    BaleniInProgress = 2

    BaleniCompleted = 3
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum Barva

    ''' <summary>
    ''' Cerna is 0 and so the default for an unassigned Barva. The five members run from 0 to 4 with
    ''' no gaps.
    ''' </summary>
    Cerna = 0

    Zluta = 1

    Cervena = 2

    ZelenaTmava = 3

    Fialova = 4
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum DokladyBarva

    ''' <summary>
    ''' Prijemka is 0, so a TypDokladu variable left unassigned selects Prijemka.
    ''' </summary>
    Prijemka = 0

    Expedice = 1
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum PredPrijemkaTypZapisu

    ''' <summary>
    ''' Dodano is 0, so an unassigned TypPolozky sends Dodano.
    ''' </summary>
    Dodano = 0

    Poskozeno = 1
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum NeoShipStatusInfo

    ''' <summary>
    ''' The three status lists share 0 = OK, 1 = WebServicePasswordFailed and 3 = Error. Code 2
    ''' means TokenError here, NotFound in StatusInfo and VELVALORDataReadError in
    ''' TestStatusInfo, so never compare them by number.
    ''' </summary>
    OK = 0

    WebServicePasswordFailed = 1

    TokenError = 2

    ''' <summary>
    ''' Error is bracketed because it is a Visual Basic keyword. Qualified as
    ''' NeoShipStatusInfo.Error, it needs no brackets.
    ''' </summary>
    [Error] = 3

    ''' <summary>
    ''' PDFLabelError (4) has no counterpart in StatusInfo or TestStatusInfo, which both stop at 3.
    ''' </summary>
    PDFLabelError = 4
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum StatusInfo

    OK = 0

    WebServicePasswordFailed = 1

    NotFound = 2

    [Error] = 3
End Enum

<System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Enums"), _
 System.SerializableAttribute(), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0")> _
Public Enum TestStatusInfo

    OK = 0

    WebServicePasswordFailed = 1

    VELVALORDataReadError = 2

    [Error] = 3
End Enum
