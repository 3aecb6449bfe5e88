' Declares XML-serializable data classes for two document kinds, PredPrijemka and Prijemka, with
' their line items, nested barcode sets (SadaCarKodu holding SadaCarKodu_Polozka) and Objednavka
' rows. Response envelopes wrap these with ErrorText and Status. Each class is private fields
' behind plain get/set properties with no logic. All wire behaviour comes from XmlSerializer
' attributes: XmlType gives every class one shared namespace, Order fixes element sequence,
' IsNullable decides whether Nothing becomes an xsi:nil element, and XmlArray/XmlArrayItem shape
' collections. Data nests from a response down to header, item arrays, sets and barcode entries.
Option Strict On
Option Explicit On



<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class PredPrijemkaItem
    
    ''' <summary>
    ''' Stores the array reference passed to BarCodes as is. The getter returns that same reference,
    ''' so changing an element of a returned array also changes this item.
    ''' </summary>
    Private barCodesField() As String
    
    ''' <summary>
    ''' The XmlType namespace on each class is one string split with &amp; _ across two lines and
    ''' joined at compile time. The break inside the word is harmless, but both halves must stay
    ''' exactly as they are so the type keeps matching its XML namespace.
    ''' </summary>
    Private dodalField As Integer
    
    ''' <summary>
    ''' Serializable exposes these private fields to runtime serializers as well, so renaming a
    ''' field, not only its property, changes that serialized form.
    ''' </summary>
    Private dodanoField As Decimal
    
    ''' <summary>
    ''' ID is the only string element in this class without IsNullable. A Nothing value is therefore
    ''' left out of the XML entirely rather than written as an xsi:nil element.
    ''' </summary>
    Private idField As String
    
    Private iDDBField As String
    
    Private jKPOVField As String
    
    Private nazevField As String
    
    ''' <summary>
    ''' Only this class has Ocekavano. PrijemkaItem has Prijmuto, PrijmutoBarCode and PrijmutoRucne
    ''' in its place, which moves PoznamkaPolozka from Order 8 to 7 and shifts Sady, Sklad and
    ''' Vyrobce up by two.
    ''' </summary>
    Private ocekavanoField As Decimal
    
    Private poznamkaPolozkaField As String
    
    ''' <summary>
    ''' Each SadaCarKodu here holds its own flag and its own array of SadaCarKodu_Polozka, so a
    ''' barcode entry sits three arrays deep below a response: items, Sady, SadaCarKodu1.
    ''' </summary>
    Private sadyField() As SadaCarKodu
    
    Private skladField As Integer
    
    Private vyrobceField As String
    
    ''' <summary>
    ''' The BarCodes element wraps one string element per entry, each in the Arrays namespace named
    ''' here. With IsNullable, a Nothing array is written as a nil BarCodes element, while a
    ''' zero-length array gives an empty wrapper. Readers should test for both Nothing and Length 0.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=0, IsNullable:=true),  _
     System.Xml.Serialization.XmlArrayItemAttribute([Namespace]:="http://schemas.microsoft.com/2003/10/Serialization/Arrays")>  _
    Public Property BarCodes() As String()
        Get
            ' DebuggerStepThrough on the class makes step-into skip this getter and every other
            ' accessor in these classes.
            Return Me.barCodesField
        End Get
        Set
            ' Setters store whatever they receive, with no null or range check. Every property in
            ' this file follows the same pattern, so any validation has to be done by calling
            ' code.
            Me.barCodesField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Orders in each class run 0, 1, 2 and follow the ordinal order of the element names
    ''' (BarCodes, Dodal, Dodano, ID, IDDB…), which is the default member sequence of DataContract
    ''' serialization. Once one member has Order, XmlSerializer requires it on every serialized
    ''' member. A new property needs its alphabetical slot, and later numbers must shift.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Dodal() As Integer
        Get
            ' Dodal is a value type, so when its element is missing on deserialization the field
            ' stays at 0. A true 0 and an absent element look the same here.
            Return Me.dodalField
        End Get
        Set
            Me.dodalField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Dodano() As Decimal
        Get
            ' Decimal keeps exact base-10 amounts. XmlSerializer writes it in invariant xs:decimal
            ' form, so 12.5 becomes a Dodano element with text 12.5 whatever the device culture.
            Return Me.dodanoField
        End Get
        Set
            Me.dodanoField = value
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
    
    ''' <summary>
    ''' With IsNullable:=true, Nothing is written as an IDDB element carrying xsi:nil="true" and
    ''' read back as Nothing. The element is present in the XML in both cases.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4, IsNullable:=true)>  _
    Public Property IDDB() As String
        Get
            Return Me.iDDBField
        End Get
        Set
            Me.iDDBField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5, IsNullable:=true)>  _
    Public Property JKPOV() As String
        Get
            Return Me.jKPOVField
        End Get
        Set
            Me.jKPOVField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6, IsNullable:=true)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set
            Me.nazevField = value
        End Set
    End Property
    
    ''' <summary>
    ''' A value-type element with no IsNullable is always written, so Ocekavano appears as 0 even
    ''' when never set.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Ocekavano() As Decimal
        Get
            Return Me.ocekavanoField
        End Get
        Set
            Me.ocekavanoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8, IsNullable:=true)>  _
    Public Property PoznamkaPolozka() As String
        Get
            Return Me.poznamkaPolozkaField
        End Get
        Set
            Me.poznamkaPolozkaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' No XmlArrayItem is given, so each entry takes its type name and is written as a SadaCarKodu
    ''' element inside the Sady wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=9, IsNullable:=true)>  _
    Public Property Sady() As SadaCarKodu()
        Get
            Return Me.sadyField
        End Get
        Set
            Me.sadyField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Sklad and Dodal are Integer, so a missing element yields 0, as in every value-type member
    ''' here.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property Sklad() As Integer
        Get
            Return Me.skladField
        End Get
        Set
            Me.skladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=11, IsNullable:=true)>  _
    Public Property Vyrobce() As String
        Get
            Return Me.vyrobceField
        End Get
        Set
            Me.vyrobceField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class SadaCarKodu
    
    ''' <summary>
    ''' One flag covers the whole set, while each SadaCarKodu_Polozka carries its own
    ''' Expedovano_Prijmuto. Nothing in these classes keeps the set flag and the entry flags
    ''' consistent.
    ''' </summary>
    Private expedovano_PrijmutoField As Boolean
    
    ''' <summary>
    ''' Holds the set's entries. The array reference is stored and returned without copying, like
    ''' every array member in this file.
    ''' </summary>
    Private sadaCarKodu1Field() As SadaCarKodu_Polozka
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Expedovano_Prijmuto() As Boolean
        Get
            Return Me.expedovano_PrijmutoField
        End Get
        Set
            Me.expedovano_PrijmutoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The element name comes from this string, not from the property name, so renaming
    ''' SadaCarKodu1 leaves the XML unchanged but editing the string does not. Entries are written
    ''' as SadaCarKodu_Polozka. A set inside Sady therefore has a SadaCarKodu element holding the
    ''' flag and an inner SadaCarKodu wrapper, with the same name at two levels told apart only by
    ''' nesting.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute("SadaCarKodu", Order:=1, IsNullable:=true)>  _
    Public Property SadaCarKodu1() As SadaCarKodu_Polozka()
        Get
            Return Me.sadaCarKodu1Field
        End Get
        Set
            Me.sadaCarKodu1Field = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class SadaCarKodu_Polozka
    
    ''' <summary>
    ''' CarovyKod and CarovyKod_Prijem are separate nullable elements, so either can arrive as
    ''' Nothing on its own.
    ''' </summary>
    Private carovyKodField As String
    
    Private carovyKod_PrijemField As String
    
    ''' <summary>
    ''' If this element is missing on deserialization, the flag keeps its default of False, the same
    ''' value as an explicit false.
    ''' </summary>
    Private expedovano_PrijmutoField As Boolean
    
    ''' <summary>
    ''' Kod is the last element (Order 3), after the flag, because of the ordinal name order.
    ''' </summary>
    Private kodField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property CarovyKod() As String
        Get
            Return Me.carovyKodField
        End Get
        Set
            Me.carovyKodField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property CarovyKod_Prijem() As String
        Get
            Return Me.carovyKod_PrijemField
        End Get
        Set
            Me.carovyKod_PrijemField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Expedovano_Prijmuto() As Boolean
        Get
            Return Me.expedovano_PrijmutoField
        End Get
        Set
            Me.expedovano_PrijmutoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3, IsNullable:=true)>  _
    Public Property Kod() As String
        Get
            Return Me.kodField
        End Get
        Set
            Me.kodField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class GetPredPrijemkaDetailsResponse
    
    ''' <summary>
    ''' Every response class here puts ErrorText first (Order 0) and Status last, with any payload
    ''' between them, which matches the ordinal ordering of those names.
    ''' </summary>
    Private errorTextField As String
    
    ''' <summary>
    ''' The header and the items are separate members. Only their presence in the same response ties
    ''' the items to this header, and no field in these classes links them.
    ''' </summary>
    Private predPrijemkaField As PredPrijemka
    
    ''' <summary>
    ''' A nullable array, like BarCodes: Nothing, an empty array and a nil element all need handling
    ''' by readers before they index or loop over it.
    ''' </summary>
    Private predPrijemkaItemsField() As PredPrijemkaItem
    
    ''' <summary>
    ''' Status has no IsNullable, so unlike ErrorText it is never written as an xsi:nil element.
    ''' </summary>
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property PredPrijemka() As PredPrijemka
        Get
            Return Me.predPrijemkaField
        End Get
        Set
            Me.predPrijemkaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Entries are written as PredPrijemkaItem elements inside the PredPrijemkaItems wrapper
    ''' because no item name is given.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=2, IsNullable:=true)>  _
    Public Property PredPrijemkaItems() As PredPrijemkaItem()
        Get
            Return Me.predPrijemkaItemsField
        End Get
        Set
            Me.predPrijemkaItemsField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Order 3 here but Order 2 in GetPredPrijemkaResponse, because that class has no item array
    ''' between the header and Status.
    ''' </summary>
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class PredPrijemka
    
    ''' <summary>
    ''' Davka, Dod_Faktura, Firma and Poznamka are nullable strings in this header, while Doklad,
    ''' Partner, PocetKusu and Prijemka are value types that are always written.
    ''' </summary>
    Private davkaField As String
    
    Private dod_FakturaField As String
    
    ''' <summary>
    ''' Long rather than Integer, so values above 2,147,483,647 fit. Under Option Strict, narrowing
    ''' this to Integer needs an explicit conversion, and larger values will not fit.
    ''' </summary>
    Private dokladField As Long
    
    Private firmaField As String
    
    Private partnerField As Integer
    
    ''' <summary>
    ''' PocetKusu is a Decimal set independently of the items. Nothing here recomputes it from item
    ''' quantities.
    ''' </summary>
    Private pocetKusuField As Decimal
    
    Private poznamkaField As String
    
    ''' <summary>
    ''' Only PredPrijemka has this member. Otherwise Prijemka has the same seven members with the
    ''' same Orders 0 to 6. Inside this class, the name Prijemka means this Long property, not the
    ''' Prijemka class.
    ''' </summary>
    Private prijemkaField As Long
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property Davka() As String
        Get
            Return Me.davkaField
        End Get
        Set
            Me.davkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property Dod_Faktura() As String
        Get
            Return Me.dod_FakturaField
        End Get
        Set
            Me.dod_FakturaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Doklad() As Long
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3, IsNullable:=true)>  _
    Public Property Firma() As String
        Get
            Return Me.firmaField
        End Get
        Set
            Me.firmaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Partner() As Integer
        Get
            Return Me.partnerField
        End Get
        Set
            Me.partnerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PocetKusu() As Decimal
        Get
            Return Me.pocetKusuField
        End Get
        Set
            Me.pocetKusuField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6, IsNullable:=true)>  _
    Public Property Poznamka() As String
        Get
            Return Me.poznamkaField
        End Get
        Set
            Me.poznamkaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Order 7 is last because "Prijemka" sorts after "Poznamka" in ordinal order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7)>  _
    Public Property Prijemka() As Long
        Get
            Return Me.prijemkaField
        End Get
        Set
            Me.prijemkaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class GetPredPrijemkaResponse
    
    ''' <summary>
    ''' Same envelope as GetPredPrijemkaDetailsResponse without the item array, so Status moves from
    ''' Order 3 to 2.
    ''' </summary>
    Private errorTextField As String
    
    Private predPrijemkaField As PredPrijemka
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The property and its type share the name PredPrijemka. VB resolves the name by context, so
    ''' inside this class an unqualified PredPrijemka can mean the property rather than the class.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property PredPrijemka() As PredPrijemka
        Get
            Return Me.predPrijemkaField
        End Get
        Set
            Me.predPrijemkaField = value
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class PrijemkaItem
    
    ''' <summary>
    ''' Same storage and sharing as PredPrijemkaItem.BarCodes: the array reference is kept and
    ''' returned as is.
    ''' </summary>
    Private barCodesField() As String
    
    Private dodalField As Integer
    
    Private dodanoField As Decimal
    
    Private idField As String
    
    Private iDDBField As String
    
    Private jKPOVField As String
    
    Private nazevField As String
    
    Private poznamkaPolozkaField As String
    
    ''' <summary>
    ''' Prijmuto is a Decimal, so fractional quantities pass through unchanged.
    ''' </summary>
    Private prijmutoField As Decimal
    
    ''' <summary>
    ''' PrijmutoBarCode and PrijmutoRucne are independent Booleans, both False by default. Nothing
    ''' here stops both being True or requires either when Prijmuto is nonzero.
    ''' </summary>
    Private prijmutoBarCodeField As Boolean
    
    Private prijmutoRucneField As Boolean
    
    Private sadyField() As SadaCarKodu
    
    Private skladField As Integer
    
    Private vyrobceField As String
    
    <System.Xml.Serialization.XmlArrayAttribute(Order:=0, IsNullable:=true),  _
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
    Public Property Dodano() As Decimal
        Get
            Return Me.dodanoField
        End Get
        Set
            Me.dodanoField = value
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4, IsNullable:=true)>  _
    Public Property IDDB() As String
        Get
            Return Me.iDDBField
        End Get
        Set
            Me.iDDBField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5, IsNullable:=true)>  _
    Public Property JKPOV() As String
        Get
            Return Me.jKPOVField
        End Get
        Set
            Me.jKPOVField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6, IsNullable:=true)>  _
    Public Property Nazev() As String
        Get
            Return Me.nazevField
        End Get
        Set
            Me.nazevField = value
        End Set
    End Property
    
    ''' <summary>
    ''' PoznamkaPolozka has Order 7 here but 8 in PredPrijemkaItem. A change to one item class's
    ''' members does not carry over to the other.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=7, IsNullable:=true)>  _
    Public Property PoznamkaPolozka() As String
        Get
            Return Me.poznamkaPolozkaField
        End Get
        Set
            Me.poznamkaPolozkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)>  _
    Public Property Prijmuto() As Decimal
        Get
            Return Me.prijmutoField
        End Get
        Set
            Me.prijmutoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9)>  _
    Public Property PrijmutoBarCode() As Boolean
        Get
            Return Me.prijmutoBarCodeField
        End Get
        Set
            Me.prijmutoBarCodeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)>  _
    Public Property PrijmutoRucne() As Boolean
        Get
            Return Me.prijmutoRucneField
        End Get
        Set
            Me.prijmutoRucneField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Sady has Order 11 here against 9 in PredPrijemkaItem, because the three Prijmuto members
    ''' sort before it.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=11, IsNullable:=true)>  _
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
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13, IsNullable:=true)>  _
    Public Property Vyrobce() As String
        Get
            Return Me.vyrobceField
        End Get
        Set
            Me.vyrobceField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class GetPrijemkaDetailsResponse
    
    ''' <summary>
    ''' The same envelope shape as GetPredPrijemkaDetailsResponse, carrying Prijemka and
    ''' PrijemkaItem instead.
    ''' </summary>
    Private errorTextField As String
    
    Private prijemkaField As Prijemka
    
    ''' <summary>
    ''' The item array is nullable and stored by reference, with the same Nothing and empty cases as
    ''' PredPrijemkaItems.
    ''' </summary>
    Private prijemkaItemsField() As PrijemkaItem
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property Prijemka() As Prijemka
        Get
            Return Me.prijemkaField
        End Get
        Set
            Me.prijemkaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Entries are written as PrijemkaItem elements inside the PrijemkaItems wrapper.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=2, IsNullable:=true)>  _
    Public Property PrijemkaItems() As PrijemkaItem()
        Get
            Return Me.prijemkaItemsField
        End Get
        Set
            Me.prijemkaItemsField = value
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class Prijemka
    
    ''' <summary>
    ''' The header has the same member list and Orders as PredPrijemka minus its final Prijemka
    ''' Long.
    ''' </summary>
    Private davkaField As String
    
    Private dod_FakturaField As String
    
    ''' <summary>
    ''' Doklad is a Long, as in PredPrijemka, so a missing element reads as 0.
    ''' </summary>
    Private dokladField As Long
    
    Private firmaField As String
    
    Private partnerField As Integer
    
    Private pocetKusuField As Decimal
    
    Private poznamkaField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property Davka() As String
        Get
            Return Me.davkaField
        End Get
        Set
            Me.davkaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property Dod_Faktura() As String
        Get
            Return Me.dod_FakturaField
        End Get
        Set
            Me.dod_FakturaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Doklad() As Long
        Get
            Return Me.dokladField
        End Get
        Set
            Me.dokladField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3, IsNullable:=true)>  _
    Public Property Firma() As String
        Get
            Return Me.firmaField
        End Get
        Set
            Me.firmaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)>  _
    Public Property Partner() As Integer
        Get
            Return Me.partnerField
        End Get
        Set
            Me.partnerField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5)>  _
    Public Property PocetKusu() As Decimal
        Get
            Return Me.pocetKusuField
        End Get
        Set
            Me.pocetKusuField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6, IsNullable:=true)>  _
    Public Property Poznamka() As String
        Get
            Return Me.poznamkaField
        End Get
        Set
            Me.poznamkaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class SetDokladPolozkyBarvaResponse
    
    ''' <summary>
    ''' Carries only ErrorText and Status. SetDokladPolozkyBarvaResponse,
    ''' SetDokladPolozkaBarvaResponse and SetDokladBarvaResponse have identical members and Orders,
    ''' so their content alone does not show which one was received.
    ''' </summary>
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Order 1 directly after ErrorText, because this envelope has no payload.
    ''' </summary>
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class SetDokladPolozkaBarvaResponse
    
    ''' <summary>
    ''' Same two members and Orders as SetDokladPolozkyBarvaResponse.
    ''' </summary>
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class SetDokladBarvaResponse
    
    ''' <summary>
    ''' Same two members and Orders as the other two Set…Barva responses.
    ''' </summary>
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class Objednavka
    
    ''' <summary>
    ''' The strings in Objednavka are all nullable elements, while Datum, Dodal, OBJED_AI, SortIndex
    ''' and the four Decimals are value types that are always written.
    ''' </summary>
    Private boxField As String
    
    Private cisloObjednavkyField As String
    
    ''' <summary>
    ''' If Datum is missing on deserialization, it stays at Date.MinValue. When present, it is
    ''' written and read as an xs:dateTime value.
    ''' </summary>
    Private datumField As Date
    
    Private dodalField As Integer
    
    Private dopravaCisloField As String
    
    Private dopravaNazevField As String
    
    Private dumcisloField As String
    
    Private firmaField As String
    
    ''' <summary>
    ''' GUID is kept as plain String with no format check, so any text or Nothing is accepted.
    ''' </summary>
    Private gUIDField As String
    
    Private jKPOVField As String
    
    Private mestoField As String
    
    ''' <summary>
    ''' OBJED_AI is a Long, like Doklad, so it needs an explicit narrowing conversion under Option
    ''' Strict.
    ''' </summary>
    Private oBJED_AIField As Long
    
    Private oBJED_PL_IDField As String
    
    ''' <summary>
    ''' Objednano, PocetKusuvObjednavce, Pripraveno and PripravenoSession are four independent
    ''' Decimals. No relation between them is computed or enforced in this class.
    ''' </summary>
    Private objednanoField As Decimal
    
    Private pocetKusuvObjednavceField As Decimal
    
    Private pripravenoField As Decimal
    
    Private pripravenoSessionField As Decimal
    
    ''' <summary>
    ''' Nothing in these classes sorts by SortIndex. The Objednavky array keeps the order in which
    ''' its elements are read, so ordering by this value is up to callers.
    ''' </summary>
    Private sortIndexField As Integer
    
    Private trasaCisloField As String
    
    Private uliceField As String
    
    Private vyrobceField As String
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property Box() As String
        Get
            Return Me.boxField
        End Get
        Set
            Me.boxField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property CisloObjednavky() As String
        Get
            Return Me.cisloObjednavkyField
        End Get
        Set
            Me.cisloObjednavkyField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Datum() As Date
        Get
            Return Me.datumField
        End Get
        Set
            Me.datumField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Dodal() As Integer
        Get
            Return Me.dodalField
        End Get
        Set
            Me.dodalField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=4, IsNullable:=true)>  _
    Public Property DopravaCislo() As String
        Get
            Return Me.dopravaCisloField
        End Get
        Set
            Me.dopravaCisloField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=5, IsNullable:=true)>  _
    Public Property DopravaNazev() As String
        Get
            Return Me.dopravaNazevField
        End Get
        Set
            Me.dopravaNazevField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=6, IsNullable:=true)>  _
    Public Property Dumcislo() As String
        Get
            Return Me.dumcisloField
        End Get
        Set
            Me.dumcisloField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=7, IsNullable:=true)>  _
    Public Property Firma() As String
        Get
            Return Me.firmaField
        End Get
        Set
            Me.firmaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=8, IsNullable:=true)>  _
    Public Property GUID() As String
        Get
            Return Me.gUIDField
        End Get
        Set
            Me.gUIDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=9, IsNullable:=true)>  _
    Public Property JKPOV() As String
        Get
            Return Me.jKPOVField
        End Get
        Set
            Me.jKPOVField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=10, IsNullable:=true)>  _
    Public Property Mesto() As String
        Get
            Return Me.mestoField
        End Get
        Set
            Me.mestoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' OBJED_AI (11) and OBJED_PL_ID (12) come before Objednano (13) because uppercase B sorts
    ''' before lowercase b in ordinal comparison. A case-insensitive sort would misplace them when
    ''' renumbering.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=11)>  _
    Public Property OBJED_AI() As Long
        Get
            Return Me.oBJED_AIField
        End Get
        Set
            Me.oBJED_AIField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=12, IsNullable:=true)>  _
    Public Property OBJED_PL_ID() As String
        Get
            Return Me.oBJED_PL_IDField
        End Get
        Set
            Me.oBJED_PL_IDField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=13)>  _
    Public Property Objednano() As Decimal
        Get
            Return Me.objednanoField
        End Get
        Set
            Me.objednanoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=14)>  _
    Public Property PocetKusuvObjednavce() As Decimal
        Get
            Return Me.pocetKusuvObjednavceField
        End Get
        Set
            Me.pocetKusuvObjednavceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=15)>  _
    Public Property Pripraveno() As Decimal
        Get
            Return Me.pripravenoField
        End Get
        Set
            Me.pripravenoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' PripravenoSession follows Pripraveno (15) as 16 because a name sorts directly after its own
    ''' prefix.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=16)>  _
    Public Property PripravenoSession() As Decimal
        Get
            Return Me.pripravenoSessionField
        End Get
        Set
            Me.pripravenoSessionField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=17)>  _
    Public Property SortIndex() As Integer
        Get
            Return Me.sortIndexField
        End Get
        Set
            Me.sortIndexField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=18, IsNullable:=true)>  _
    Public Property TrasaCislo() As String
        Get
            Return Me.trasaCisloField
        End Get
        Set
            Me.trasaCisloField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=19, IsNullable:=true)>  _
    Public Property Ulice() As String
        Get
            Return Me.uliceField
        End Get
        Set
            Me.uliceField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=20, IsNullable:=true)>  _
    Public Property Vyrobce() As String
        Get
            Return Me.vyrobceField
        End Get
        Set
            Me.vyrobceField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class GetObjednavkyResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Stored and returned by reference without copying. It can be Nothing, empty, or filled.
    ''' </summary>
    Private objednavkyField() As Objednavka
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Entries are written as Objednavka elements inside the Objednavky wrapper, since no item name
    ''' is given.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(Order:=1, IsNullable:=true)>  _
    Public Property Objednavky() As Objednavka()
        Get
            Return Me.objednavkyField
        End Get
        Set
            Me.objednavkyField = value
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Cl"& _ 
    "asses"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Partial Public Class GetPrijemkaResponse
    
    ''' <summary>
    ''' The same envelope as GetPredPrijemkaResponse, carrying a Prijemka header with no items.
    ''' </summary>
    Private errorTextField As String
    
    Private prijemkaField As Prijemka
    
    Private statusField As StatusInfo
    
    <System.Xml.Serialization.XmlElementAttribute(Order:=0, IsNullable:=true)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    ''' <summary>
    ''' ErrorText and Prijemka are nullable elements, so a response without a header still contains
    ''' a nil Prijemka element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1, IsNullable:=true)>  _
    Public Property Prijemka() As Prijemka
        Get
            Return Me.prijemkaField
        End Get
        Set
            Me.prijemkaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Status is last at Order 2, after the single payload member.
    ''' </summary>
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
