
''' <summary>
''' Plain data classes that XmlSerializer maps to and from XML elements in the data contract
''' namespace given in each XmlType attribute. Each class holds private backing fields behind
''' pass-through properties with no validation or copying, so callers read exactly what was
''' deserialized. Order values fix the sequence of child elements, and IsNullable decides whether a
''' Nothing reference is written as an explicit nil element. Most Response classes pair an ErrorText
''' string with a Status object. Some add a payload, such as an array of the item classes defined
''' here or a base64 byte array.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetTestDataResponse
    
    ''' <summary>
    ''' Backing field for VELVALORDirectory; XmlSerializer ignores private members, so the XML
    ''' reaches this field only through the public property.
    ''' </summary>
    Private velvaLorDirectoryField As String
    
    Private velvaLorLicenceOwnerField As String
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Typed as TestStatusInfo rather than the StatusInfo used by most replies in this file, so the
    ''' two status values are not interchangeable.
    ''' </summary>
    Private statusField As TestStatusInfo
    
    Private versionField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property VELVALORDirectory() As String
        Get
            ' With IsNullable, a Nothing value is written as an element marked xsi:nil instead of
            ' being left out, and such an element reads back as Nothing.
            Return Me.velvaLorDirectoryField
        End Get
        Set
            Me.velvaLorDirectoryField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property VELVALORLicenceOwner() As String
        Get
            Return Me.velvaLorLicenceOwnerField
        End Get
        Set
            ' The setter stores the text as given, with no trimming or length check, so
            ' surrounding spaces in the received owner string are kept.
            Me.velvaLorLicenceOwnerField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Status() As TestStatusInfo
        Get
            ' Status carries no IsNullable, so if it holds Nothing its element is left out of the
            ' written XML rather than marked nil.
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property Version() As String
        Get
            ' Version has Order 4 and is the last child element. Every member of a class that uses
            ' Order must have one, so any property added here needs its own Order value or
            ' XmlSerializer rejects the type.
            Return Me.versionField
        End Get
        Set
            Me.versionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetObjednavkaPolozkyTextResponse
    
    ''' <summary>
    ''' Status is first here (Order 0), and this reply has no ErrorText member, unlike every other
    ''' Response class in this file.
    ''' </summary>
    Private statusField As StatusInfo
    
    Private textField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Status() As StatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Text() As String
        Get
            ' A nil Text element and a missing one both leave Text as Nothing, so this property
            ' alone cannot tell the two apart.
            Return Me.textField
        End Get
        Set
            Me.textField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class UpdateObjednavkaPolozkaBoxResponse
    
    ''' <summary>
    ''' The same ErrorText-then-Status shape repeats in several replies below. Each is its own class
    ''' with no shared base type, so one cannot be passed where another is expected.
    ''' </summary>
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            ' Status is Order 1, after ErrorText here, so the expected element sequence is the
            ' reverse of GetObjednavkaPolozkyTextResponse.
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class BarCodeType
    
    ''' <summary>
    ''' Length is a value type. The serializer always writes it, even when 0, and leaves it 0 when
    ''' the incoming XML has no Length element.
    ''' </summary>
    Private lengthField As Integer
    
    Private nameField As String
    
    Private startPositionField As Integer
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)>  _
    Public Property Length() As Integer
        Get
            Return Me.lengthField
        End Get
        Set
            Me.lengthField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Name() As String
        Get
            ' Name is the only nullable member of this type; the two Integer members take no
            ' IsNullable because an Integer cannot be Nothing.
            Return Me.nameField
        End Get
        Set
            Me.nameField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property StartPosition() As Integer
        Get
            ' Nothing here ties StartPosition to Length; negative or large values pass through
            ' exactly as received.
            Return Me.startPositionField
        End Get
        Set
            Me.startPositionField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetBarCodeTypesResponse
    
    ''' <summary>
    ''' Filled from an XmlArray wrapper element with one child per entry. Without an XmlArrayItem
    ''' attribute, each child element is named after the item type, here BarCodeType.
    ''' </summary>
    Private barCodeTypesField() As BarCodeType
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=0)>  _
    Public Property BarCodeTypes() As BarCodeType()
        Get
            ' Returns the stored array itself, not a copy, so changing an entry through this
            ' property changes the reply for every holder of the same object.
            Return Me.barCodeTypesField
        End Get
        Set
            ' A nil or missing wrapper leaves Nothing, while an empty wrapper gives a zero-length
            ' array, so code that indexes the array must handle both.
            Me.barCodeTypesField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class SendBalikDataToNeoShipResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' The label travels as one base64Binary text element. The serializer encodes it on write and
    ''' decodes it on read, so the array holds raw bytes, not base64 characters.
    ''' </summary>
    Private labelField() As Byte
    
    ''' <summary>
    ''' NeoShipStatusInfo appears only here and in GetNeoShipPDFLabelResponse among the classes in
    ''' this file.
    ''' </summary>
    Private statusField As NeoShipStatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=1)>  _
    Public Property Label() As Byte()
        Get
            ' Hands back the stored byte array by reference; writing into it alters the label held
            ' by this reply.
            Return Me.labelField
        End Get
        Set
            Me.labelField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Status() As NeoShipStatusInfo
        Get
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetNeoShipPDFLabelResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Uses the same base64Binary mapping as Label above. A nil element leaves File as Nothing, so
    ''' check it before reading its Length.
    ''' </summary>
    Private fileField() As Byte
    
    Private statusField As NeoShipStatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="base64Binary", IsNullable:=true, Order:=1)>  _
    Public Property File() As Byte()
        Get
            Return Me.fileField
        End Get
        Set
            Me.fileField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)>  _
    Public Property Status() As NeoShipStatusInfo
        Get
            ' Order 2 puts Status after the file element, so the whole base64 payload comes before
            ' it in the XML.
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class AddHistoryRecordResponse
    
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor. Visual Basic supplies one here
    ''' because none is declared; adding a constructor with parameters but no parameterless one
    ''' would stop deserialization.
    ''' </summary>
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            ' DebuggerStepThrough on the class makes the debugger step over these accessors, so
            ' breakpoints are better placed in the calling code.
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class ExpediceBalik
    
    ''' <summary>
    ''' Each instance maps to one child element of the ExpediceBalikyItems wrapper in
    ''' GetExpediceBalikyResponse, with Kod nested inside it.
    ''' </summary>
    Private kodField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property Kod() As String
        Get
            ' Kod is a String, so leading zeros in a received code are kept as sent.
            Return Me.kodField
        End Get
        Set
            Me.kodField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetExpediceBalikyResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Like GetInventuraResponse, ErrorText comes before the items here (Order 0 then 1);
    ''' GetBarCodeTypesResponse and GetBalikStitkyResponse put the items first.
    ''' </summary>
    Private expediceBalikyItemsField() As ExpediceBalik
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=1)>  _
    Public Property ExpediceBalikyItems() As ExpediceBalik()
        Get
            ' Child elements inside this wrapper are named ExpediceBalik after the item type.
            ' Adding an XmlArrayItem attribute would change which element names the reader
            ' accepts.
            Return Me.expediceBalikyItemsField
        End Get
        Set
            Me.expediceBalikyItemsField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class DeleteExpeditionBalikyStatusResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            ' No ElementName is given, so element names come from the property names; renaming
            ' ErrorText or Status would stop incoming elements from matching.
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class InventuraItem
    
    ''' <summary>
    ''' The three CarovyKod strings sit side by side with no rule linking them, and each may be
    ''' Nothing independently of the others.
    ''' </summary>
    Private carovyKod_ProduktField As String
    
    Private carovyKod_SadaField As String
    
    Private carovyKod_Sada_PrijemField As String
    
    ''' <summary>
    ''' Dodal is the only numeric member. With no IsNullable and no matching Specified property, an
    ''' absent element leaves 0, which looks the same as a real 0.
    ''' </summary>
    Private dodalField As Integer
    
    Private idField As String
    
    Private jKPOVField As String
    
    Private vyrobceField As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property CarovyKod_Produkt() As String
        Get
            Return Me.carovyKod_ProduktField
        End Get
        Set
            Me.carovyKod_ProduktField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property CarovyKod_Sada() As String
        Get
            Return Me.carovyKod_SadaField
        End Get
        Set
            Me.carovyKod_SadaField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property CarovyKod_Sada_Prijem() As String
        Get
            Return Me.carovyKod_Sada_PrijemField
        End Get
        Set
            Me.carovyKod_Sada_PrijemField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=3)>  _
    Public Property Dodal() As Integer
        Get
            Return Me.dodalField
        End Get
        Set
            Me.dodalField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property ID() As String
        Get
            ' ID is carried as a String, so comparisons on it are textual; for example, "10" sorts
            ' before "9".
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
    Public Property JKPOV() As String
        Get
            Return Me.jKPOVField
        End Get
        Set
            Me.jKPOVField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
    Public Property Vyrobce() As String
        Get
            Return Me.vyrobceField
        End Get
        Set
            Me.vyrobceField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetInventuraResponse
    
    Private errorTextField As String
    
    ''' <summary>
    ''' Each entry maps to one InventuraItem child inside the InventuraItems wrapper, and the array
    ''' length equals the number of children read; for example, three child elements give a length 3
    ''' array.
    ''' </summary>
    Private inventuraItemsField() As InventuraItem
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=1)>  _
    Public Property InventuraItems() As InventuraItem()
        Get
            Return Me.inventuraItemsField
        End Get
        Set
            Me.inventuraItemsField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class BalikStitekItem
    
    ''' <summary>
    ''' BarCode is Order 0 and Radek1 to Radek6 follow as Order 1 to 6, so the number in each line
    ''' name equals its Order value.
    ''' </summary>
    Private barCodeField As String
    
    Private radek1Field As String
    
    Private radek2Field As String
    
    Private radek3Field As String
    
    Private radek4Field As String
    
    Private radek5Field As String
    
    Private radek6Field As String
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property BarCode() As String
        Get
            Return Me.barCodeField
        End Get
        Set
            Me.barCodeField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property Radek1() As String
        Get
            ' No rule requires lower numbered lines to be filled before higher ones; Radek3 may
            ' hold text while Radek2 is Nothing.
            Return Me.radek1Field
        End Get
        Set
            Me.radek1Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=2)>  _
    Public Property Radek2() As String
        Get
            Return Me.radek2Field
        End Get
        Set
            Me.radek2Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)>  _
    Public Property Radek3() As String
        Get
            Return Me.radek3Field
        End Get
        Set
            Me.radek3Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=4)>  _
    Public Property Radek4() As String
        Get
            Return Me.radek4Field
        End Get
        Set
            Me.radek4Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)>  _
    Public Property Radek5() As String
        Get
            Return Me.radek5Field
        End Get
        Set
            Me.radek5Field = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)>  _
    Public Property Radek6() As String
        Get
            Return Me.radek6Field
        End Get
        Set
            Me.radek6Field = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class GetBalikStitkyResponse
    
    ''' <summary>
    ''' Items come first (Order 0), then ErrorText and Status, the same layout as
    ''' GetBarCodeTypesResponse rather than GetInventuraResponse.
    ''' </summary>
    Private balikStitekItemsField() As BalikStitekItem
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=0)>  _
    Public Property BalikStitekItems() As BalikStitekItem()
        Get
            ' A nil or absent wrapper reads as Nothing, while an empty wrapper reads as a
            ' zero-length array; each case needs its own check before the items are looped over.
            Return Me.balikStitekItemsField
        End Get
        Set
            Me.balikStitekItemsField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=1)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class UpdatePredPrijemkaPolozkaResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            ' Carries no payload beyond ErrorText and Status, so the XML body of this reply is
            ' just these two elements in that order.
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class ClearPredprijemkaDataResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            ' XmlSerializer fills only read/write properties, so removing this setter would drop
            ' ErrorText from what gets deserialized.
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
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

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")>  _
Public Class UpdateKontrolaRucneStatusResponse
    
    Private errorTextField As String
    
    Private statusField As StatusInfo
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)>  _
    Public Property ErrorText() As String
        Get
            Return Me.errorTextField
        End Get
        Set
            Me.errorTextField = value
        End Set
    End Property
    
    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)>  _
    Public Property Status() As StatusInfo
        Get
            ' The class keeps no link between ErrorText and Status; either may be set without the
            ' other, and callers must weigh the two values themselves.
            Return Me.statusField
        End Get
        Set
            Me.statusField = value
        End Set
    End Property
End Class
