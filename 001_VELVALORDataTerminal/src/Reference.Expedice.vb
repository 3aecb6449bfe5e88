' Declares the data classes that carry a remote service's replies, and the records inside them, as
' XML. There are eleven response classes, each pairing an ErrorText string and a Status with an
' optional payload, plus six record classes, five of which appear as payloads of those responses.
' No class holds logic: every property reads or writes its own private field, and only the
' attributes decide how XmlSerializer names, orders and nil-marks the elements. Data moves from a
' reply document into a response object and then down into nested objects, for example from
' GetExpeditionDetailsResponse to its Expedition and its ExpeditionItem2 array, whose items hold
' BarCodes and Sady arrays. Option Strict Off lets assignments into these typed properties narrow
' implicitly, so range errors appear at run time rather than at compile time.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Xml.Serialization



''' <summary>
''' A response with no payload: the outcome is carried only by ErrorText and Status. The XmlType
''' namespace is one string split across two literals joined with &amp;, and every class here
''' repeats the same value, so a copy edited in one class would qualify that class's child elements
''' differently from the rest. DebuggerStepThrough makes the debugger step over these accessors, and
''' Serializable lets runtime serialization copy the private fields rather than the properties.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class AddExpeditionBalikResponse
    
    ''' <summary>
    ''' Holds ErrorText. Because the property is marked IsNullable, Nothing is written as an empty
    ''' element flagged xsi:nil instead of being left out. A nil element reads back as Nothing, so a
    ''' reader must tell Nothing apart from a zero-length string.
    ''' </summary>
    Private errorTextField As String
    
    ''' <summary>
    ''' Holds Status. Its XmlElement attribute sets no IsNullable, so unlike ErrorText it is never
    ''' written with a nil marker.
    ''' </summary>
    Private statusField As StatusInfo
    
    ''' <summary>
    ''' Order values give the sequence in which elements are written. Here and throughout the file
    ''' they follow ordinal sorting of the property names, which is why ErrorText (0) precedes
    ''' Status (1). Renumbering or inserting a property changes the sequence every serialized
    ''' instance produces.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Record for one package type, delivered as an element of GetTypyBalikuResponse.TypyBaliku. The
''' four strings come first and may be nil. The Boolean and numeric members are value types, so they
''' are always written and keep their defaults of False or 0 when absent from the input.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class TypyBaliku_Polozka
    
    ''' <summary>
    ''' The text members are ordered BarCode, ID, Kod, Nazev (0 to 3) by ordinal comparison; BarCode
    ''' precedes ID because B sorts before I.
    ''' </summary>
    Private barCodeField As String
    
    Private idField As String
    
    Private kodField As String
    
    Private nazevField As String
    
    ''' <summary>
    ''' A missing Stohovatelne element and an explicit false both leave this field False, so the
    ''' value alone cannot show whether the sender supplied it. The same holds for VratnyObal.
    ''' </summary>
    Private stohovatelneField As Boolean
    
    Private vratnyObalField As Boolean
    
    ''' <summary>
    ''' The Vychozi_ dimension members are Double, while Vychozi_Vaha is Decimal. Double stores the
    ''' nearest binary fraction, so 0.1 is not held exactly; Decimal keeps base-10 digits, so a
    ''' value of 0.1 stays exactly 0.1.
    ''' </summary>
    Private vychozi_DelkaField As Double
    
    Private vychozi_SirkaField As Double
    
    Private vychozi_VahaField As Decimal
    
    Private vychozi_VyskaField As Double
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property BarCode() As String
        Get
            Return Me.barCodeField
        End Get
        Set
            Me.barCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property Kod() As String
        Get
            Return Me.kodField
        End Get
        Set
            Me.kodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set
            Me.nazevField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Stohovatelne() As Boolean
        Get
            Return Me.stohovatelneField
        End Get
        Set
            Me.stohovatelneField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property VratnyObal() As Boolean
        Get
            Return Me.vratnyObalField
        End Get
        Set
            Me.vratnyObalField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Orders 6 to 9 run Delka, Sirka, Vaha, Vyska, which is the ordinal order of the suffixes
    ''' after the shared Vychozi_ prefix. As a result Vychozi_Vaha sits between Vychozi_Sirka and
    ''' Vychozi_Vyska in the stream even though its type differs.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property Vychozi_Delka() As Double
        Get
            Return Me.vychozi_DelkaField
        End Get
        Set
            Me.vychozi_DelkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Vychozi_Sirka() As Double
        Get
            Return Me.vychozi_SirkaField
        End Get
        Set
            Me.vychozi_SirkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Vychozi_Vaha() As Decimal
        Get
            Return Me.vychozi_VahaField
        End Get
        Set
            Me.vychozi_VahaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property Vychozi_Vyska() As Double
        Get
            Return Me.vychozi_VyskaField
        End Get
        Set
            Me.vychozi_VyskaField = value
        End Set
    End Property
End Class

''' <summary>
''' Response for a list of package types. The payload is serialized as a TypyBaliku wrapper element
''' with one child per TypyBaliku_Polozka. Because the wrapper is IsNullable, Nothing is sent as a
''' nil wrapper and a zero-length array as an empty wrapper. These read back as Nothing and as an
''' empty array respectively, so a reader should handle both.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetTypyBalikuResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    ''' <summary>
    ''' The getter hands out this same array reference, not a copy, so element changes made through
    ''' it show up in the response object.
    ''' </summary>
    Private typyBalikuField() As TypyBaliku_Polozka
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=2)>  _
    Public Property TypyBaliku() As TypyBaliku_Polozka()
        Get
            Return Me.typyBalikuField
        End Get
        Set
            Me.typyBalikuField = value
        End Set
    End Property
End Class

''' <summary>
''' Same shape as AddExpeditionBalikResponse: no payload, only ErrorText and Status at Orders 0 and
''' 1.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class UpdateSkladRegalResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Packaging record returned inside GetBaleniResponse. Its fourteen members are ordered ordinally
''' by name, which is why PSC (8) precedes Partner (9): at the second character, S (code 83) sorts
''' before a (code 97).
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class Baleni
    
    ''' <summary>
    ''' BaleniStatus sets no IsNullable, so it is written without a nil marker. The same applies to
    ''' PripravaStatus at Order 11.
    ''' </summary>
    Private baleniStatusField As ExpeditionBaleniStatus
    
    Private balicField As Integer
    
    Private druhField As String
    
    Private firmaField As String
    
    ''' <summary>
    ''' IDDoklad is Long both here and in Expedition, so identifiers up to 9,223,372,036,854,775,807
    ''' fit in both records.
    ''' </summary>
    Private iDDokladField As Long
    
    Private iDDopravaField As Integer
    
    ''' <summary>
    ''' IDExpedice is Integer here but Long in Expedition. Under Option Strict Off, assigning an
    ''' Expedition.IDExpedice to this property compiles without a cast, but a value above
    ''' 2,147,483,647 throws an OverflowException at run time. An XML value outside the Int32 range
    ''' also fails when read.
    ''' </summary>
    Private iDExpediceField As Integer
    
    Private mestoField As String
    
    Private pSCField As String
    
    Private partnerField As String
    
    Private poznamkaField As String
    
    Private pripravaStatusField As ExpeditionPripravaStatus
    
    Private uliceField As String
    
    Private zemeField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property BaleniStatus() As ExpeditionBaleniStatus
        Get
            Return Me.baleniStatusField
        End Get
        Set
            Me.baleniStatusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Balic() As Integer
        Get
            Return Me.balicField
        End Get
        Set
            Me.balicField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property Druh() As String
        Get
            Return Me.druhField
        End Get
        Set
            Me.druhField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
    Public Property Firma() As String
        Get
            Return Me.firmaField
        End Get
        Set
            Me.firmaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property IDDoklad() As Long
        Get
            Return Me.iDDokladField
        End Get
        Set
            Me.iDDokladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property IDDoprava() As Integer
        Get
            Return Me.iDDopravaField
        End Get
        Set
            Me.iDDopravaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6)>  _
    Public Property IDExpedice() As Integer
        Get
            Return Me.iDExpediceField
        End Get
        Set
            Me.iDExpediceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
    Public Property Mesto() As String
        Get
            Return Me.mestoField
        End Get
        Set
            Me.mestoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
    Public Property PSC() As String
        Get
            Return Me.pSCField
        End Get
        Set
            Me.pSCField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
    Public Property Partner() As String
        Get
            Return Me.partnerField
        End Get
        Set
            Me.partnerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=10)>  _
    Public Property Poznamka() As String
        Get
            Return Me.poznamkaField
        End Get
        Set
            Me.poznamkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property PripravaStatus() As ExpeditionPripravaStatus
        Get
            Return Me.pripravaStatusField
        End Get
        Set
            Me.pripravaStatusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=12)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set
            Me.uliceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=13)>  _
    Public Property Zeme() As String
        Get
            Return Me.zemeField
        End Get
        Set
            Me.zemeField = value
        End Set
    End Property
End Class

''' <summary>
''' Response carrying one Baleni record. Baleni takes Order 0, ahead of ErrorText, by the same
''' ordinal name rule (B before E), so this class does not share the ErrorText-first layout of the
''' other responses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetBaleniResponse
    
    ''' <summary>
    ''' Because the Baleni property is marked IsNullable, a nil Baleni element reads back as
    ''' Nothing; reading its members without a check would then fail.
    ''' </summary>
    Private baleniField As Baleni
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property Baleni() As Baleni
        Get
            Return Me.baleniField
        End Get
        Set
            Me.baleniField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Outcome-only response: ErrorText, then Status, with no payload member. DesignerCategory("code")
''' makes the designer open these classes as code instead of as components.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class WriteCSVDataResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Record with a single nullable Jmeno member; a nil element yields Nothing rather than a
''' zero-length string.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class UserInfo
    
    Private jmenoField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property Jmeno() As String
        Get
            Return Me.jmenoField
        End Get
        Set
            Me.jmenoField = value
        End Set
    End Property
End Class

''' <summary>
''' UserInfo comes last (Order 2) because U sorts after the S of Status.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetUserInfoResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    ''' <summary>
    ''' Nullable in the stream, so a reply without user data leaves this field Nothing.
    ''' </summary>
    Private userInfoField As UserInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property UserInfo() As UserInfo
        Get
            Return Me.userInfoField
        End Get
        Set
            Me.userInfoField = value
        End Set
    End Property
End Class

''' <summary>
''' Outcome-only response with ErrorText and Status, laid out like the other payload-free responses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class UpdateExpeditionBaleniStatusResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Same two-member layout as UpdateExpeditionBaleniStatusResponse; this reply type holds no record,
''' only the outcome fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class UpdateExpeditionPripravaStatusResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Expedition item record, delivered as elements of GetExpeditionDetailsResponse.ExpeditionItems.
''' It mixes nullable strings, Decimal quantities, Integer members and two arrays, which the ordinal
''' name rule places at Orders 0 and 11.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class ExpeditionItem2
    
    ''' <summary>
    ''' Each BarCodes string becomes a child element of the BarCodes wrapper. XmlArrayItem places
    ''' those children in the array namespace named on the attribute instead of the class namespace,
    ''' so items in any other namespace are not bound to this array. Each child takes the default
    ''' item name for String.
    ''' </summary>
    Private barCodesField() As String
    
    Private dodalField As Integer
    
    ''' <summary>
    ''' Expedovano and Objednano are Decimal, so fractional quantities such as 2.5 are kept exactly.
    ''' Both are always written and default to 0 when absent.
    ''' </summary>
    Private expedovanoField As Decimal
    
    ''' <summary>
    ''' Unlike the other strings here, ID has no IsNullable. A Nothing ID is therefore left out of
    ''' the output entirely rather than written as a nil element, and a missing element reads back
    ''' as Nothing.
    ''' </summary>
    Private idField As String
    
    Private iDDBField As String
    
    Private jKPOVField As String
    
    Private nazevField As String
    
    Private nazev2Field As String
    
    Private nazev3Field As String
    
    Private objednanoField As Decimal
    
    Private poznamkaPolozkaField As String
    
    ''' <summary>
    ''' Sady has no XmlArrayItem attribute, so, unlike BarCodes, its children use the serializer's
    ''' default item naming and namespace for SadaCarKodu.
    ''' </summary>
    Private sadyField() As SadaCarKodu
    
    ''' <summary>
    ''' Sklad and Dodal are Integer and always written; absent elements leave 0, which cannot be
    ''' told apart from a sent zero.
    ''' </summary>
    Private skladField As Integer
    
    Private vyrobceField As String
    
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=0),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
    Public Property BarCodes() As String()
        Get
            Return Me.barCodesField
        End Get
        Set
            Me.barCodesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Dodal() As Integer
        Get
            Return Me.dodalField
        End Get
        Set
            Me.dodalField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Expedovano() As Decimal
        Get
            Return Me.expedovanoField
        End Get
        Set
            Me.expedovanoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property ID() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property IDDB() As String
        Get
            Return Me.iDDBField
        End Get
        Set
            Me.iDDBField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
    Public Property JKPOV() As String
        Get
            Return Me.jKPOVField
        End Get
        Set
            Me.jKPOVField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set
            Me.nazevField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)>  _
    Public Property Nazev2() As String
        Get
            Return Me.nazev2Field
        End Get
        Set
            Me.nazev2Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
    Public Property Nazev3() As String
        Get
            Return Me.nazev3Field
        End Get
        Set
            Me.nazev3Field = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property Objednano() As Decimal
        Get
            Return Me.objednanoField
        End Get
        Set
            Me.objednanoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=10)>  _
    Public Property PoznamkaPolozka() As String
        Get
            Return Me.poznamkaPolozkaField
        End Get
        Set
            Me.poznamkaPolozkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=11)>  _
    Public Property Sady() As SadaCarKodu()
        Get
            Return Me.sadyField
        End Get
        Set
            Me.sadyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12)>  _
    Public Property Sklad() As Integer
        Get
            Return Me.skladField
        End Get
        Set
            Me.skladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=13)>  _
    Public Property Vyrobce() As String
        Get
            Return Me.vyrobceField
        End Get
        Set
            Me.vyrobceField = value
        End Set
    End Property
End Class

''' <summary>
''' Response for one expedition together with its items. Orders follow the name rule: ErrorText,
''' Expedition, ExpeditionItems, Status. Expedition precedes ExpeditionItems because a name that is
''' a prefix of another sorts first. The header and the item array are each nullable, so either can
''' be Nothing independently of the other.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetExpeditionDetailsResponse
    
    Private errorTextField As String
    
    Private expeditionField As Expedition
    
    ''' <summary>
    ''' The getter returns this array itself, so callers that modify items through it change this
    ''' response.
    ''' </summary>
    Private expeditionItemsField() As ExpeditionItem2
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Expedition() As Expedition
        Get
            Return Me.expeditionField
        End Get
        Set
            Me.expeditionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=2)>  _
    Public Property ExpeditionItems() As ExpeditionItem2()
        Get
            Return Me.expeditionItemsField
        End Get
        Set
            Me.expeditionItemsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Expedition header record, used alone in GetExpeditionResponse, in the Expeditions array of
''' GetExpeditionsListResponse and beside the items in GetExpeditionDetailsResponse. Its twelve
''' members run in ordinal name order, again putting PSC (5) before Partner (6). Partner, PocetKusu,
''' Poznamka and PripravaTisk then follow because a sorts before o, c before z, and o before r.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class Expedition
    
    Private druhField As String
    
    Private firmaField As String
    
    Private iDDokladField As Long
    
    ''' <summary>
    ''' IDExpedice is Long here; in Baleni the member with the same name is Integer, so values taken
    ''' from this record may not fit there.
    ''' </summary>
    Private iDExpediceField As Long
    
    Private mestoField As String
    
    Private pSCField As String
    
    Private partnerField As String
    
    ''' <summary>
    ''' PocetKusu is Decimal and always written, defaulting to 0 when the element is absent.
    ''' </summary>
    Private pocetKusuField As Decimal
    
    Private poznamkaField As String
    
    Private pripravaTiskField As String
    
    Private uliceField As String
    
    Private zemeField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property Druh() As String
        Get
            Return Me.druhField
        End Get
        Set
            Me.druhField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Firma() As String
        Get
            Return Me.firmaField
        End Get
        Set
            Me.firmaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property IDDoklad() As Long
        Get
            Return Me.iDDokladField
        End Get
        Set
            Me.iDDokladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property IDExpedice() As Long
        Get
            Return Me.iDExpediceField
        End Get
        Set
            Me.iDExpediceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property Mesto() As String
        Get
            Return Me.mestoField
        End Get
        Set
            Me.mestoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
    Public Property PSC() As String
        Get
            Return Me.pSCField
        End Get
        Set
            Me.pSCField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
    Public Property Partner() As String
        Get
            Return Me.partnerField
        End Get
        Set
            Me.partnerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property PocetKusu() As Decimal
        Get
            Return Me.pocetKusuField
        End Get
        Set
            Me.pocetKusuField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=8)>  _
    Public Property Poznamka() As String
        Get
            Return Me.poznamkaField
        End Get
        Set
            Me.poznamkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=9)>  _
    Public Property PripravaTisk() As String
        Get
            Return Me.pripravaTiskField
        End Get
        Set
            Me.pripravaTiskField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=10)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set
            Me.uliceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=11)>  _
    Public Property Zeme() As String
        Get
            Return Me.zemeField
        End Get
        Set
            Me.zemeField = value
        End Set
    End Property
End Class

''' <summary>
''' Response for a single expedition: a nullable Expedition between ErrorText and Status.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetExpeditionResponse
    
    Private errorTextField As String
    
    Private expeditionField As Expedition
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Expedition() As Expedition
        Get
            Return Me.expeditionField
        End Get
        Set
            Me.expeditionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Response for many expeditions. Expeditions is written as a wrapper with one Expedition child per
''' entry: a nil wrapper when the array is Nothing, and an empty wrapper when it has zero length.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class GetExpeditionsListResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Entries keep the order of the array as written or read; nothing here sorts or removes
    ''' duplicates.
    ''' </summary>
    Private expeditionsField() As Expedition
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Expeditions() As Expedition()
        Get
            Return Me.expeditionsField
        End Get
        Set
            Me.expeditionsField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

''' <summary>
''' Barcode record holding three nullable strings. CarovyKod (0) precedes CarovyKod_Prijem (1)
''' because the shorter name is a prefix of the longer, and Kod (2) follows both since K sorts after
''' C.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFServic"& _ 
    "e.Classes"),  _
 System.SerializableAttribute()>  _
Public Class BarCodes_Sada
    
    ''' <summary>
    ''' Like every string member in this class, a Nothing value here is written as a nil element
    ''' rather than omitted.
    ''' </summary>
    Private carovyKodField As String
    
    Private carovyKod_PrijemField As String
    
    Private kodField As String
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property CarovyKod() As String
        Get
            Return Me.carovyKodField
        End Get
        Set
            Me.carovyKodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property CarovyKod_Prijem() As String
        Get
            Return Me.carovyKod_PrijemField
        End Get
        Set
            Me.carovyKod_PrijemField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property Kod() As String
        Get
            Return Me.kodField
        End Get
        Set
            Me.kodField = value
        End Set
    End Property
End Class
