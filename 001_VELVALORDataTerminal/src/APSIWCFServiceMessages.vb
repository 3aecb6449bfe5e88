''' <summary>
''' Message wrappers of APSIWCFServiceClient: each request holds the operation's arguments inside one
''' element named after the operation, each reply the result inside the element <Op>Response, both in
''' the contract namespace http://tempuri.org/. The reply wrapper takes the suffix 1 where the result
''' type already bears the plain name.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetTestData", [Namespace]:="http://tempuri.org/")> _
Public Class GetTestDataRequest
    ''' <summary>
    ''' Every request wrapper puts this password field first (Order 0) and names its element after
    ''' the field, so renaming the field changes the element the server reads. With IsNullable true,
    ''' a Nothing password is written as an empty element marked xsi:nil instead of being left out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' XmlSerializer needs a public parameterless constructor for this type; without it, building a
    ''' serializer for the type fails. Reading leaves every field at its default until the matching
    ''' element is found.
    ''' </summary>
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Each parameter has the same name as a field, so the Me. prefix is what sends the value to
    ''' the field. Without it, the assignment would write to the parameter and the field would keep
    ''' its default. No argument is checked here, and a Nothing string goes straight through to the
    ''' nil element.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String)
        Me.WebServicePassword = WebServicePassword
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetTestDataResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetTestDataResponse1
    ''' <summary>
    ''' On reading, the root must be GetTestDataResponse in the contract namespace, with one child
    ''' GetTestDataResult. If that child is missing or nil, this field stays Nothing, so callers
    ''' must test it before they use the result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetTestDataResult As GetTestDataResponse
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Fills the single result field; only needed when a reply is built by hand, since the
    ''' serializer uses the parameterless constructor.
    ''' </summary>
    Public Sub New(ByVal GetTestDataResult As GetTestDataResponse)
        Me.GetTestDataResult = GetTestDataResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetProductsInfo2", [Namespace]:="http://tempuri.org/")> _
Public Class GetProductsInfo2Request
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Sklad is a value type with no IsNullable, so it is always written: a request built with the
    ''' parameterless constructor and never given a value sends 0, not an absent element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public Sklad As Integer
    ''' <summary>
    ''' EAN comes last at Order 2. A Nothing EAN travels as a nil element, which differs on the wire
    ''' from an empty string, sent as an empty element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public EAN As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Parameter order follows the Order values. For example, New(pwd, 5, "123") writes
    ''' WebServicePassword, then Sklad 5, then EAN "123" inside the GetProductsInfo2 root.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal Sklad As Integer, ByVal EAN As String)
        Me.WebServicePassword = WebServicePassword
        Me.Sklad = Sklad
        Me.EAN = EAN
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetProductsInfo2Response", [Namespace]:="http://tempuri.org/")> _
Public Class GetProductsInfo2Response
    ''' <summary>
    ''' The result type here is GetProductInfoResponse, without the "s" and the "2" of the
    ''' operation. That name does not clash with the wrapper's own name, so the wrapper keeps
    ''' GetProductsInfo2Response as its class name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetProductsInfo2Result As GetProductInfoResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetProductsInfo2Result As GetProductInfoResponse)
        Me.GetProductsInfo2Result = GetProductsInfo2Result
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditonsList", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditonsListRequest
    ''' <summary>
    ''' The root name GetExpeditonsList must match the server's operation name character for
    ''' character, because XML names are compared exactly. Changing its spelling in the XmlRoot, or
    ''' in a matching reply root, changes the element on the wire.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String)
        Me.WebServicePassword = WebServicePassword
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditonsListResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditonsListResponse
    ''' <summary>
    ''' The wrapper is spelled GetExpeditonsListResponse and the result type
    ''' GetExpeditionsListResponse. These are distinct identifiers, so this wrapper has no suffix,
    ''' and the two names must not be swapped when editing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetExpeditonsListResult As GetExpeditionsListResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetExpeditonsListResult As GetExpeditionsListResponse)
        Me.GetExpeditonsListResult = GetExpeditonsListResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpedition", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDDoklad is a Long, written as a 64-bit xs:long, and always present: an unset value sends 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Both arguments have different types, so a swapped call fails to compile instead of sending
    ''' wrong data.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditionResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionResponse1
    ''' <summary>
    ''' A reply whose root is not GetExpeditionResponse in the contract namespace cannot be read
    ''' into this class; only the XmlRoot name ties the reply to the operation.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetExpeditionResult As GetExpeditionResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetExpeditionResult As GetExpeditionResponse)
        Me.GetExpeditionResult = GetExpeditionResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditionDetails", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionDetailsRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same two fields and order as GetExpeditionRequest. Only the XmlRoot name,
    ''' GetExpeditionDetails, tells the server which operation is wanted, so the two classes must
    ''' not be used interchangeably.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditionDetailsResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionDetailsResponse1
    ''' <summary>
    ''' The result field may be Nothing after reading when the reply holds a nil or no
    ''' GetExpeditionDetailsResult element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetExpeditionDetailsResult As GetExpeditionDetailsResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetExpeditionDetailsResult As GetExpeditionDetailsResponse)
        Me.GetExpeditionDetailsResult = GetExpeditionDetailsResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpeditionPripravaStatus", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpeditionPripravaStatusRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDExpedice is a Long (xs:long) and IDUser at Order 2 an Integer (xs:int). Both are always
    ''' written, with 0 when unset.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public IDUser As Integer
    ''' <summary>
    ''' An enum field is written by XmlSerializer as the text name of its member, or as the name an
    ''' XmlEnum attribute on that member gives, not as a number. Any member sent must therefore
    ''' exist under the same name on the server.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public PripravaStatus As ExpeditionPripravaStatus
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Four arguments in Order sequence. The two ID arguments differ in type (Long, Integer), but
    ''' an Integer passed where the Long is expected still widens silently.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As ExpeditionPripravaStatus)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
        Me.IDUser = IDUser
        Me.PripravaStatus = PripravaStatus
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpeditionPripravaStatusResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpeditionPripravaStatusResponse1
    ''' <summary>
    ''' Holds the UpdateExpeditionPripravaStatus result; Nothing when the reply has no usable result
    ''' element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdateExpeditionPripravaStatusResult As UpdateExpeditionPripravaStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdateExpeditionPripravaStatusResult As UpdateExpeditionPripravaStatusResponse)
        Me.UpdateExpeditionPripravaStatusResult = UpdateExpeditionPripravaStatusResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpeditionBaleniStatus", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpeditionBaleniStatusRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public IDUser As Integer
    ''' <summary>
    ''' The element is still named PripravaStatus even though its type is ExpeditionBaleniStatus,
    ''' since the wire name comes from the field, not from its type. Renaming the field to match the
    ''' type would change what the server receives.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public PripravaStatus As ExpeditionBaleniStatus
    ''' <summary>
    ''' PocetBaliku is the last element (Order 4) and always present; leaving it unset sends 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=4)> Public PocetBaliku As Integer
    Public Sub New()
    End Sub
    ''' <summary>
    ''' IDUser and PocetBaliku are both Integer and sit apart in the list, but a positional call can
    ''' still mix them up without a compile error.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As ExpeditionBaleniStatus, ByVal PocetBaliku As Integer)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
        Me.IDUser = IDUser
        Me.PripravaStatus = PripravaStatus
        Me.PocetBaliku = PocetBaliku
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpeditionBaleniStatusResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpeditionBaleniStatusResponse1
    ''' <summary>
    ''' Read from the UpdateExpeditionBaleniStatusResponse root; check for Nothing before use.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdateExpeditionBaleniStatusResult As UpdateExpeditionBaleniStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdateExpeditionBaleniStatusResult As UpdateExpeditionBaleniStatusResponse)
        Me.UpdateExpeditionBaleniStatusResult = UpdateExpeditionBaleniStatusResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetUserInfo", [Namespace]:="http://tempuri.org/")> _
Public Class GetUserInfoRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDUser is an Integer here (xs:int), the same type used for IDUser in the status updates, so
    ''' one user ID value fits every request that carries it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDUser As Integer
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDUser As Integer)
        Me.WebServicePassword = WebServicePassword
        Me.IDUser = IDUser
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetUserInfoResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetUserInfoResponse1
    ''' <summary>
    ''' Carries the GetUserInfo result object read from the reply's GetUserInfoResult child.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetUserInfoResult As GetUserInfoResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetUserInfoResult As GetUserInfoResponse)
        Me.GetUserInfoResult = GetUserInfoResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("WriteCSVData", [Namespace]:="http://tempuri.org/")> _
Public Class WriteCSVDataRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Filename and Data are both nullable strings. XmlSerializer escapes markup characters such as
    ''' &lt; and &amp; in the text, but characters XML cannot hold at all, such as most control
    ''' characters below 0x20 other than tab, CR and LF, make writing the request fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public Filename As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public Data As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Filename and Data are both String, so swapping them in a positional call compiles and sends
    ''' the data as the file name. Named arguments avoid this.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal Filename As String, ByVal Data As String)
        Me.WebServicePassword = WebServicePassword
        Me.Filename = Filename
        Me.Data = Data
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("WriteCSVDataResponse", [Namespace]:="http://tempuri.org/")> _
Public Class WriteCSVDataResponse1
    ''' <summary>
    ''' Holds the WriteCSVData result; Nothing when the reply carries no result element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WriteCSVDataResult As WriteCSVDataResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal WriteCSVDataResult As WriteCSVDataResponse)
        Me.WriteCSVDataResult = WriteCSVDataResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBaleni", [Namespace]:="http://tempuri.org/")> _
Public Class GetBaleniRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same password-plus-IDDoklad shape as several other requests; the GetBaleni root alone
    ''' selects the operation.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBaleniResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetBaleniResponse1
    ''' <summary>
    ''' The result of GetBaleni, read from the GetBaleniResult child of the reply root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetBaleniResult As GetBaleniResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetBaleniResult As GetBaleniResponse)
        Me.GetBaleniResult = GetBaleniResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateSkladRegal", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateSkladRegalRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Uzivatel is an Integer, while UzivatelJmeno, NazevPC and JKPOV that follow are strings; all
    ''' keep the element names of their fields.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public Uzivatel As Integer
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public UzivatelJmeno As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=3)> Public NazevPC As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=4)> Public JKPOV As String
    ''' <summary>
    ''' Dodava and Sklad are Integers, always written, with 0 when unset, at Orders 5 and 6.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=5)> Public Dodava As Integer
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=6)> Public Sklad As Integer
    ''' <summary>
    ''' NovyRegal comes before PuvodniRegal (Orders 7 and 8); the server sees them by element name
    ''' and position, so the two must not trade places.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=7)> Public NovyRegal As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=8)> Public PuvodniRegal As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Nine arguments, five of them String. A positional call that swaps NovyRegal and
    ''' PuvodniRegal, or UzivatelJmeno and NazevPC, compiles and sends the values under the wrong
    ''' elements.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivatelJmeno As String, ByVal NazevPC As String, ByVal JKPOV As String, ByVal Dodava As Integer, ByVal Sklad As Integer, ByVal NovyRegal As String, ByVal PuvodniRegal As String)
        Me.WebServicePassword = WebServicePassword
        Me.Uzivatel = Uzivatel
        Me.UzivatelJmeno = UzivatelJmeno
        Me.NazevPC = NazevPC
        Me.JKPOV = JKPOV
        Me.Dodava = Dodava
        Me.Sklad = Sklad
        Me.NovyRegal = NovyRegal
        Me.PuvodniRegal = PuvodniRegal
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateSkladRegalResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateSkladRegalResponse1
    ''' <summary>
    ''' Holds the UpdateSkladRegal result; Nothing if the reply's result element is nil or absent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdateSkladRegalResult As UpdateSkladRegalResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdateSkladRegalResult As UpdateSkladRegalResponse)
        Me.UpdateSkladRegalResult = UpdateSkladRegalResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetTypyBaliku", [Namespace]:="http://tempuri.org/")> _
Public Class GetTypyBalikuRequest
    ''' <summary>
    ''' GetTypyBaliku takes only the password, so the request wrapper holds a single element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String)
        Me.WebServicePassword = WebServicePassword
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetTypyBalikuResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetTypyBalikuResponse1
    ''' <summary>
    ''' Carries the GetTypyBaliku result read from the GetTypyBalikuResponse root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetTypyBalikuResult As GetTypyBalikuResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetTypyBalikuResult As GetTypyBalikuResponse)
        Me.GetTypyBalikuResult = GetTypyBalikuResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("AddExpeditionBalik", [Namespace]:="http://tempuri.org/")> _
Public Class AddExpeditionBalikRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Here IDExpedice is an Integer (xs:int), while the other requests carry it as Long. Values
    ''' above 2,147,483,647 cannot be sent here, and converting a larger Long with CInt throws
    ''' OverflowException before the call.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Integer
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public KodBaleni As String
    ''' <summary>
    ''' Vaha is a Decimal (xs:decimal), so 1.25 goes out as exactly "1.25". Delka, Sirka and Vyska
    ''' are Doubles (xs:double). XmlSerializer writes both in invariant form with a dot, whatever
    ''' the device culture.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public Vaha As Decimal
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=4)> Public Delka As Double
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=5)> Public Sirka As Double
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=6)> Public Vyska As Double
    ''' <summary>
    ''' VratnyObal and Stohovatelny are written as "true" or "false" and are always present; unset
    ''' means false.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=7)> Public VratnyObal As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=8)> Public Stohovatelny As Boolean
    ''' <summary>
    ''' Poznamka is the last of the ten elements (Order 9); a Nothing note goes as a nil element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=9)> Public Poznamka As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Ten arguments, three Doubles in a row (Delka, Sirka, Vyska) and two Booleans in a row.
    ''' Swapping arguments of the same type compiles and sends the values under the wrong elements.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Integer, ByVal KodBaleni As String, ByVal Vaha As Decimal, ByVal Delka As Double, ByVal Sirka As Double, ByVal Vyska As Double, ByVal VratnyObal As Boolean, ByVal Stohovatelny As Boolean, ByVal Poznamka As String)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
        Me.KodBaleni = KodBaleni
        Me.Vaha = Vaha
        Me.Delka = Delka
        Me.Sirka = Sirka
        Me.Vyska = Vyska
        Me.VratnyObal = VratnyObal
        Me.Stohovatelny = Stohovatelny
        Me.Poznamka = Poznamka
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("AddExpeditionBalikResponse", [Namespace]:="http://tempuri.org/")> _
Public Class AddExpeditionBalikResponse1
    ''' <summary>
    ''' Holds the AddExpeditionBalik result taken from the reply's AddExpeditionBalikResult child.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public AddExpeditionBalikResult As AddExpeditionBalikResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal AddExpeditionBalikResult As AddExpeditionBalikResponse)
        Me.AddExpeditionBalikResult = AddExpeditionBalikResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemka", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDDoklad is a Long here too, so one Long document ID value fits every request that carries
    ''' it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemkaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaResponse1
    ''' <summary>
    ''' Read from the GetPrijemkaResponse root; the field stays Nothing when no result element is
    ''' present.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetPrijemkaResult As GetPrijemkaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetPrijemkaResult As GetPrijemkaResponse)
        Me.GetPrijemkaResult = GetPrijemkaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemkaObjednavky", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaObjednavkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same shape as GetPrijemkaRequest; only the GetPrijemkaObjednavky root differs.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemkaObjednavkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaObjednavkyResponse
    ''' <summary>
    ''' The result type GetObjednavkyResponse is shared with the GetIdentifikaceZboziObjednavky
    ''' reply. Its name differs from this wrapper's, so the wrapper has no suffix, and one handler
    ''' for GetObjednavkyResponse can serve both operations.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetPrijemkaObjednavkyResult As GetObjednavkyResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetPrijemkaObjednavkyResult As GetObjednavkyResponse)
        Me.GetPrijemkaObjednavkyResult = GetPrijemkaObjednavkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetIdentifikaceZboziObjednavky", [Namespace]:="http://tempuri.org/")> _
Public Class GetIdentifikaceZboziObjednavkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' This request is keyed by JKPOV and Dodal instead of by IDDoklad. JKPOV is a nullable string
    ''' at Order 1, and Dodal an Integer at Order 2, always written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public JKPOV As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Dodal As Integer
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal JKPOV As String, ByVal Dodal As Integer)
        Me.WebServicePassword = WebServicePassword
        Me.JKPOV = JKPOV
        Me.Dodal = Dodal
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetIdentifikaceZboziObjednavkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetIdentifikaceZboziObjednavkyResponse
    ''' <summary>
    ''' Returns the same GetObjednavkyResponse type as GetPrijemkaObjednavky, though under its own
    ''' root and result element names.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetIdentifikaceZboziObjednavkyResult As GetObjednavkyResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetIdentifikaceZboziObjednavkyResult As GetObjednavkyResponse)
        Me.GetIdentifikaceZboziObjednavkyResult = GetIdentifikaceZboziObjednavkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladBarva", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladBarvaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' TypDokladu and Barva are enums, written by member name. IDDoklad sits between them at Order
    ''' 2, so the element sequence is password, TypDokladu, IDDoklad, Barva.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public TypDokladu As DokladyBarva
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public IDDoklad As Long
    ''' <summary>
    ''' The field Barva has the same name as its enum type Barva. In the As clause, VB resolves the
    ''' name as the type, so the declaration is valid, and the element is named Barva.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public Barva As Barva
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The two enum arguments have different types (DokladyBarva, Barva), so swapping them does not
    ''' compile.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal TypDokladu As DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As Barva)
        Me.WebServicePassword = WebServicePassword
        Me.TypDokladu = TypDokladu
        Me.IDDoklad = IDDoklad
        Me.Barva = Barva
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladBarvaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladBarvaResponse1
    ''' <summary>
    ''' Holds the SetDokladBarva result; test for Nothing before use.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetDokladBarvaResult As SetDokladBarvaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetDokladBarvaResult As SetDokladBarvaResponse)
        Me.SetDokladBarvaResult = SetDokladBarvaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladPolozkyBarva", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladPolozkyBarvaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Identical fields and order to SetDokladBarvaRequest; only the root SetDokladPolozkyBarva
    ''' tells the server which operation to run.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public TypDokladu As DokladyBarva
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public IDDoklad As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public Barva As Barva
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal TypDokladu As DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As Barva)
        Me.WebServicePassword = WebServicePassword
        Me.TypDokladu = TypDokladu
        Me.IDDoklad = IDDoklad
        Me.Barva = Barva
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladPolozkyBarvaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladPolozkyBarvaResponse1
    ''' <summary>
    ''' Read from the SetDokladPolozkyBarvaResponse root into a result of type
    ''' SetDokladPolozkyBarvaResponse.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetDokladPolozkyBarvaResult As SetDokladPolozkyBarvaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetDokladPolozkyBarvaResult As SetDokladPolozkyBarvaResponse)
        Me.SetDokladPolozkyBarvaResult = SetDokladPolozkyBarvaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladPolozkaBarva", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladPolozkaBarvaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public TypDokladu As DokladyBarva
    ''' <summary>
    ''' Unlike the two other colour requests, this one takes IDPolozka as a nullable String instead
    ''' of a Long IDDoklad, so the item identifier is sent as text exactly as given.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public IDPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public Barva As Barva
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal TypDokladu As DokladyBarva, ByVal IDPolozka As String, ByVal Barva As Barva)
        Me.WebServicePassword = WebServicePassword
        Me.TypDokladu = TypDokladu
        Me.IDPolozka = IDPolozka
        Me.Barva = Barva
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetDokladPolozkaBarvaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetDokladPolozkaBarvaResponse1
    ''' <summary>
    ''' Holds the SetDokladPolozkaBarva result read from the reply.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetDokladPolozkaBarvaResult As SetDokladPolozkaBarvaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetDokladPolozkaBarvaResult As SetDokladPolozkaBarvaResponse)
        Me.SetDokladPolozkaBarvaResult = SetDokladPolozkaBarvaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemkaDetails", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaDetailsRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Password and Long IDDoklad under the GetPrijemkaDetails root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPrijemkaDetailsResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetPrijemkaDetailsResponse1
    ''' <summary>
    ''' Result of GetPrijemkaDetails; Nothing when the reply holds a nil or missing result element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetPrijemkaDetailsResult As GetPrijemkaDetailsResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetPrijemkaDetailsResult As GetPrijemkaDetailsResponse)
        Me.GetPrijemkaDetailsResult = GetPrijemkaDetailsResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPredPrijemka", [Namespace]:="http://tempuri.org/")> _
Public Class GetPredPrijemkaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same shape as the other single-document requests, under the GetPredPrijemka root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPredPrijemkaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetPredPrijemkaResponse1
    ''' <summary>
    ''' Carries the GetPredPrijemka result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetPredPrijemkaResult As GetPredPrijemkaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetPredPrijemkaResult As GetPredPrijemkaResponse)
        Me.GetPredPrijemkaResult = GetPredPrijemkaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPredPrijemkaDetails", [Namespace]:="http://tempuri.org/")> _
Public Class GetPredPrijemkaDetailsRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Password and IDDoklad under the GetPredPrijemkaDetails root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetPredPrijemkaDetailsResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetPredPrijemkaDetailsResponse1
    ''' <summary>
    ''' Carries the GetPredPrijemkaDetails result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetPredPrijemkaDetailsResult As GetPredPrijemkaDetailsResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetPredPrijemkaDetailsResult As GetPredPrijemkaDetailsResponse)
        Me.GetPredPrijemkaDetailsResult = GetPredPrijemkaDetailsResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpedicePolozkaKontrolaRucne", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpedicePolozkaKontrolaRucneRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDDBPolozka is a nullable String and Hodnota a Boolean that is always written, so clearing
    ''' the mark means sending false explicitly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public IDDBPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDBPolozka = IDDBPolozka
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateExpedicePolozkaKontrolaRucneResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateExpedicePolozkaKontrolaRucneResponse
    ''' <summary>
    ''' UpdateKontrolaRucneStatusResponse is the result type of six replies: the single-item and
    ''' all-items forms for Expedice, Prijemka and PredPrijemka. None of these wrappers takes a
    ''' suffix, because the names differ.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdateExpedicePolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdateExpedicePolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse)
        Me.UpdateExpedicePolozkaKontrolaRucneResult = UpdateExpedicePolozkaKontrolaRucneResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePrijemkaPolozkaKontrolaRucne", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePrijemkaPolozkaKontrolaRucneRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same fields as the Expedice variant; only the UpdatePrijemkaPolozkaKontrolaRucne root
    ''' changes the target.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public IDDBPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDBPolozka = IDDBPolozka
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePrijemkaPolozkaKontrolaRucneResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePrijemkaPolozkaKontrolaRucneResponse
    ''' <summary>
    ''' Returns the shared UpdateKontrolaRucneStatusResponse, so the caller handles it like the
    ''' other item-check replies.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdatePrijemkaPolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdatePrijemkaPolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse)
        Me.UpdatePrijemkaPolozkaKontrolaRucneResult = UpdatePrijemkaPolozkaKontrolaRucneResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePredPrijemkaPolozkaKontrolaRucne", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePredPrijemkaPolozkaKontrolaRucneRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' PredPrijemka form of the single-item check; IDDBPolozka is text and Hodnota a required
    ''' Boolean.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public IDDBPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDBPolozka = IDDBPolozka
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePredPrijemkaPolozkaKontrolaRucneResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePredPrijemkaPolozkaKontrolaRucneResponse
    ''' <summary>
    ''' Result element UpdatePredPrijemkaPolozkaKontrolaRucneResult, of the shared status type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdatePredPrijemkaPolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdatePredPrijemkaPolozkaKontrolaRucneResult As UpdateKontrolaRucneStatusResponse)
        Me.UpdatePredPrijemkaPolozkaKontrolaRucneResult = UpdatePredPrijemkaPolozkaKontrolaRucneResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetExpediceKontrolaRucneVsechnyPolozky", [Namespace]:="http://tempuri.org/")> _
Public Class SetExpediceKontrolaRucneVsechnyPolozkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' The all-items form takes IDDoklad (Long) instead of an item ID; Hodnota is the one value
    ''' sent for the whole document.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    ''' <summary>
    ''' IDDoklad and Hodnota have different types, so their positions cannot be swapped without a
    ''' compile error.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetExpediceKontrolaRucneVsechnyPolozkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetExpediceKontrolaRucneVsechnyPolozkyResponse
    ''' <summary>
    ''' Shares UpdateKontrolaRucneStatusResponse with the single-item replies.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetExpediceKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetExpediceKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse)
        Me.SetExpediceKontrolaRucneVsechnyPolozkyResult = SetExpediceKontrolaRucneVsechnyPolozkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetPrijemkaKontrolaRucneVsechnyPolozky", [Namespace]:="http://tempuri.org/")> _
Public Class SetPrijemkaKontrolaRucneVsechnyPolozkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Prijemka form of the all-items check; same shape as the Expedice one.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetPrijemkaKontrolaRucneVsechnyPolozkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetPrijemkaKontrolaRucneVsechnyPolozkyResponse
    ''' <summary>
    ''' Result read from the SetPrijemkaKontrolaRucneVsechnyPolozkyResult child.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetPrijemkaKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetPrijemkaKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse)
        Me.SetPrijemkaKontrolaRucneVsechnyPolozkyResult = SetPrijemkaKontrolaRucneVsechnyPolozkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetPredPrijemkaKontrolaRucneVsechnyPolozky", [Namespace]:="http://tempuri.org/")> _
Public Class SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' PredPrijemka form of the all-items check.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public Hodnota As Boolean
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
        Me.Hodnota = Hodnota
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse
    ''' <summary>
    ''' Result read from the SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult child, of the shared
    ''' status type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult As UpdateKontrolaRucneStatusResponse)
        Me.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult = SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("ClearPredPrijemkaData", [Namespace]:="http://tempuri.org/")> _
Public Class ClearPredPrijemkaDataRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Password and IDDoklad under the ClearPredPrijemkaData root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("ClearPredPrijemkaDataResponse", [Namespace]:="http://tempuri.org/")> _
Public Class ClearPredPrijemkaDataResponse1
    ''' <summary>
    ''' The result type ClearPredprijemkaDataResponse differs from ClearPredPrijemkaDataResponse
    ''' only in the case of one letter. VB identifiers ignore case, so the two would be the same
    ''' name, and the wrapper needs the suffix. XML names are case-sensitive, so the root keeps the
    ''' capital P.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public ClearPredPrijemkaDataResult As ClearPredprijemkaDataResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal ClearPredPrijemkaDataResult As ClearPredprijemkaDataResponse)
        Me.ClearPredPrijemkaDataResult = ClearPredPrijemkaDataResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePredPrijemkaPolozka", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePredPrijemkaPolozkaRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDDBPolozka is a nullable String, and TypPolozky, at Order 2, is the enum
    ''' PredPrijemkaTypZapisu, sent by member name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public IDDBPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public TypPolozky As PredPrijemkaTypZapisu
    ''' <summary>
    ''' MnozstviAdd is a Double, sent as xs:double. Nothing here checks its sign or range, so
    ''' whatever value is given goes out.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public MnozstviAdd As Double
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=4)> Public IDUser As Integer
    Public Sub New()
    End Sub
    ''' <summary>
    ''' IDUser at Order 4 is the last element; the constructor takes the five values in element
    ''' order.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal TypPolozky As PredPrijemkaTypZapisu, ByVal MnozstviAdd As Double, ByVal IDUser As Integer)
        Me.WebServicePassword = WebServicePassword
        Me.IDDBPolozka = IDDBPolozka
        Me.TypPolozky = TypPolozky
        Me.MnozstviAdd = MnozstviAdd
        Me.IDUser = IDUser
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdatePredPrijemkaPolozkaResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdatePredPrijemkaPolozkaResponse1
    ''' <summary>
    ''' Holds the UpdatePredPrijemkaPolozka result; Nothing if the reply lacks it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdatePredPrijemkaPolozkaResult As UpdatePredPrijemkaPolozkaResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdatePredPrijemkaPolozkaResult As UpdatePredPrijemkaPolozkaResponse)
        Me.UpdatePredPrijemkaPolozkaResult = UpdatePredPrijemkaPolozkaResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBalikyStitky", [Namespace]:="http://tempuri.org/")> _
Public Class GetBalikyStitkyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDExpedice is a Long here, as in most requests that carry it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBalikyStitkyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetBalikyStitkyResponse
    ''' <summary>
    ''' The result type is GetBalikStitkyResponse (Balik), the wrapper GetBalikyStitkyResponse
    ''' (Baliky). The names differ, so there is no suffix, but they are easy to confuse.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetBalikyStitkyResult As GetBalikStitkyResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetBalikyStitkyResult As GetBalikStitkyResponse)
        Me.GetBalikyStitkyResult = GetBalikyStitkyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetInventura", [Namespace]:="http://tempuri.org/")> _
Public Class GetInventuraRequest
    ''' <summary>
    ''' GetInventura sends only the password.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String)
        Me.WebServicePassword = WebServicePassword
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetInventuraResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetInventuraResponse1
    ''' <summary>
    ''' Carries the GetInventura result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetInventuraResult As GetInventuraResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetInventuraResult As GetInventuraResponse)
        Me.GetInventuraResult = GetInventuraResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("DeleteExpeditionBaliky", [Namespace]:="http://tempuri.org/")> _
Public Class DeleteExpeditionBalikyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Password and Long IDExpedice under the DeleteExpeditionBaliky root.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("DeleteExpeditionBalikyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class DeleteExpeditionBalikyResponse
    ''' <summary>
    ''' The result type DeleteExpeditionBalikyStatusResponse has a name distinct from the wrapper,
    ''' which therefore keeps the plain reply name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public DeleteExpeditionBalikyResult As DeleteExpeditionBalikyStatusResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal DeleteExpeditionBalikyResult As DeleteExpeditionBalikyStatusResponse)
        Me.DeleteExpeditionBalikyResult = DeleteExpeditionBalikyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditionBaliky", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionBalikyRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Same request shape as DeleteExpeditionBalikyRequest; the root GetExpeditionBaliky is the
    ''' only difference, so the two must not be mixed up.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetExpeditionBalikyResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetExpeditionBalikyResponse
    ''' <summary>
    ''' The result type is GetExpediceBalikyResponse, spelled with Expedice, while the wrapper uses
    ''' Expedition.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetExpeditionBalikyResult As GetExpediceBalikyResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetExpeditionBalikyResult As GetExpediceBalikyResponse)
        Me.GetExpeditionBalikyResult = GetExpeditionBalikyResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("AddHistoryRecord", [Namespace]:="http://tempuri.org/")> _
Public Class AddHistoryRecordRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Uzivatel is an Integer; the fields that follow are mostly nullable strings, each sent under
    ''' its own field name.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public Uzivatel As Integer
    ''' <summary>
    ''' The field is spelled UzivetelJmeno, unlike UzivatelJmeno in UpdateSkladRegalRequest. The
    ''' element name comes from the field, so each spelling must stay as it is for its own
    ''' operation.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public UzivetelJmeno As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=3)> Public NazevPC As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=4)> Public AkceText As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=5)> Public DBTabulka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=6)> Public Popis As String
    ''' <summary>
    ''' Sklad (Order 7) and Dodal (Order 9) are Integers, always sent; JKPOV, a nullable string,
    ''' sits between them.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=7)> Public Sklad As Integer
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=8)> Public JKPOV As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=9)> Public Dodal As Integer
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Ten arguments, six of them String in a run after Uzivatel; positional calls can silently
    ''' shift text into the wrong elements.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivetelJmeno As String, ByVal NazevPC As String, ByVal AkceText As String, ByVal DBTabulka As String, ByVal Popis As String, ByVal Sklad As Integer, ByVal JKPOV As String, ByVal Dodal As Integer)
        Me.WebServicePassword = WebServicePassword
        Me.Uzivatel = Uzivatel
        Me.UzivetelJmeno = UzivetelJmeno
        Me.NazevPC = NazevPC
        Me.AkceText = AkceText
        Me.DBTabulka = DBTabulka
        Me.Popis = Popis
        Me.Sklad = Sklad
        Me.JKPOV = JKPOV
        Me.Dodal = Dodal
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("AddHistoryRecordResponse", [Namespace]:="http://tempuri.org/")> _
Public Class AddHistoryRecordResponse1
    ''' <summary>
    ''' Holds the AddHistoryRecord result read from the reply.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public AddHistoryRecordResult As AddHistoryRecordResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal AddHistoryRecordResult As AddHistoryRecordResponse)
        Me.AddHistoryRecordResult = AddHistoryRecordResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetNeoShipPDFLabel_VarSymbol", [Namespace]:="http://tempuri.org/")> _
Public Class GetNeoShipPDFLabel_VarSymbolRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' VarSymbol is a nullable String at Order 1; the two Booleans at Orders 2 and 3 are always
    ''' written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public VarSymbol As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public ZebraLabel As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public GLS As Boolean
    ''' <summary>
    ''' The element is named _Token, with the underscore, because it takes the field name as
    ''' written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=4)> Public _Token As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' The two Boolean arguments are adjacent, so swapping them compiles and sends each value under
    ''' the other element.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal VarSymbol As String, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String)
        Me.WebServicePassword = WebServicePassword
        Me.VarSymbol = VarSymbol
        Me.ZebraLabel = ZebraLabel
        Me.GLS = GLS
        Me._Token = _Token
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetNeoShipPDFLabel_VarSymbolResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetNeoShipPDFLabel_VarSymbolResponse
    ''' <summary>
    ''' GetNeoShipPDFLabelResponse is the result type of both label operations, by VarSymbol and by
    ''' IDExpedice, so one handler can read either reply.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetNeoShipPDFLabel_VarSymbolResult As GetNeoShipPDFLabelResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetNeoShipPDFLabel_VarSymbolResult As GetNeoShipPDFLabelResponse)
        Me.GetNeoShipPDFLabel_VarSymbolResult = GetNeoShipPDFLabel_VarSymbolResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetNeoShipPDFLabel_IDExpedice", [Namespace]:="http://tempuri.org/")> _
Public Class GetNeoShipPDFLabel_IDExpediceRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' The same label request as the VarSymbol one, but keyed by a Long IDExpedice; the Boolean
    ''' pair and _Token keep the same Orders.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public ZebraLabel As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public GLS As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=4)> Public _Token As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Five arguments; only the two adjacent Booleans can be swapped without a compile error.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
        Me.ZebraLabel = ZebraLabel
        Me.GLS = GLS
        Me._Token = _Token
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetNeoShipPDFLabel_IDExpediceResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetNeoShipPDFLabel_IDExpediceResponse
    ''' <summary>
    ''' Result of the IDExpedice label operation, of the shared label response type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetNeoShipPDFLabel_IDExpediceResult As GetNeoShipPDFLabelResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetNeoShipPDFLabel_IDExpediceResult As GetNeoShipPDFLabelResponse)
        Me.GetNeoShipPDFLabel_IDExpediceResult = GetNeoShipPDFLabel_IDExpediceResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SendBalikDataToNeoShip", [Namespace]:="http://tempuri.org/")> _
Public Class SendBalikDataToNeoShipRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' Carries IDExpedice (Long) and three Booleans at Orders 2 to 4, each always written as true
    ''' or false.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDExpedice As Long
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public ZebraLabel As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=3)> Public GLS As Boolean
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=4)> Public MnozstviRucne As Boolean
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Three Boolean arguments in a row; positional mistakes among them compile and change what the
    ''' server is asked to do.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal MnozstviRucne As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDExpedice = IDExpedice
        Me.ZebraLabel = ZebraLabel
        Me.GLS = GLS
        Me.MnozstviRucne = MnozstviRucne
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("SendBalikDataToNeoShipResponse", [Namespace]:="http://tempuri.org/")> _
Public Class SendBalikDataToNeoShipResponse1
    ''' <summary>
    ''' Holds the SendBalikDataToNeoShip result; Nothing when the reply has no result element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public SendBalikDataToNeoShipResult As SendBalikDataToNeoShipResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal SendBalikDataToNeoShipResult As SendBalikDataToNeoShipResponse)
        Me.SendBalikDataToNeoShipResult = SendBalikDataToNeoShipResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBarCodeTypes", [Namespace]:="http://tempuri.org/")> _
Public Class GetBarCodeTypesRequest
    ''' <summary>
    ''' GetBarCodeTypes sends only the password.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    Public Sub New()
    End Sub
    Public Sub New(ByVal WebServicePassword As String)
        Me.WebServicePassword = WebServicePassword
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetBarCodeTypesResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetBarCodeTypesResponse1
    ''' <summary>
    ''' Carries the GetBarCodeTypes result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetBarCodeTypesResult As GetBarCodeTypesResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetBarCodeTypesResult As GetBarCodeTypesResponse)
        Me.GetBarCodeTypesResult = GetBarCodeTypesResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateObjednavkaPolozkaBox", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateObjednavkaPolozkaBoxRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    ''' <summary>
    ''' IDPolozka and BOX are both nullable strings. The element name is BOX in capitals, and since
    ''' XML names are case-sensitive, a lower-case rename would send a different element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=1)> Public IDPolozka As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=2)> Public BOX As String
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Both value arguments are String, so swapping IDPolozka and BOX compiles silently.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDPolozka As String, ByVal BOX As String)
        Me.WebServicePassword = WebServicePassword
        Me.IDPolozka = IDPolozka
        Me.BOX = BOX
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("UpdateObjednavkaPolozkaBoxResponse", [Namespace]:="http://tempuri.org/")> _
Public Class UpdateObjednavkaPolozkaBoxResponse1
    ''' <summary>
    ''' Holds the UpdateObjednavkaPolozkaBox result.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public UpdateObjednavkaPolozkaBoxResult As UpdateObjednavkaPolozkaBoxResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal UpdateObjednavkaPolozkaBoxResult As UpdateObjednavkaPolozkaBoxResponse)
        Me.UpdateObjednavkaPolozkaBoxResult = UpdateObjednavkaPolozkaBoxResult
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetObjednavkaPolozkyText", [Namespace]:="http://tempuri.org/")> _
Public Class GetObjednavkaPolozkyTextRequest
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public WebServicePassword As String
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=1)> Public IDDoklad As Long
    ''' <summary>
    ''' OnlyGods is a Boolean at Order 2, always written, so a request made with the parameterless
    ''' constructor sends false.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", Order:=2)> Public OnlyGods As Boolean
    Public Sub New()
    End Sub
    ''' <summary>
    ''' IDDoklad and OnlyGods differ in type, so positional swaps do not compile.
    ''' </summary>
    Public Sub New(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal OnlyGods As Boolean)
        Me.WebServicePassword = WebServicePassword
        Me.IDDoklad = IDDoklad
        Me.OnlyGods = OnlyGods
    End Sub
End Class
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.Xml.Serialization.XmlRootAttribute("GetObjednavkaPolozkyTextResponse", [Namespace]:="http://tempuri.org/")> _
Public Class GetObjednavkaPolozkyTextResponse1
    ''' <summary>
    ''' Carries the GetObjednavkaPolozkyText result read from the reply.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://tempuri.org/", IsNullable:=true, Order:=0)> Public GetObjednavkaPolozkyTextResult As GetObjednavkaPolozkyTextResponse
    Public Sub New()
    End Sub
    Public Sub New(ByVal GetObjednavkaPolozkyTextResult As GetObjednavkaPolozkyTextResponse)
        Me.GetObjednavkaPolozkyTextResult = GetObjednavkaPolozkyTextResult
    End Sub
End Class
''' <summary>
''' Reply of GetProductsInfo2: the products found for one EAN in one warehouse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")> _
Public Class GetProductInfoResponse
    ''' <summary>
    ''' These XmlElement attributes name no namespace, so the elements take the data-contract
    ''' namespace set by XmlTypeAttribute, not the contract namespace of the message wrappers.
    ''' ErrorText is nil-able and comes first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=0)> Public Property ErrorText As String
    ''' <summary>
    ''' ProductInfos is read from a wrapper element holding one child per item. A nil wrapper leaves
    ''' Nothing, and an empty wrapper gives a zero-length array, so callers must handle both before
    ''' indexing.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=1)> Public Property ProductInfos As ProductInfo2()
    ''' <summary>
    ''' Status comes last (Order 2) and has no IsNullable setting.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> Public Property Status As StatusInfo
End Class
''' <summary>
''' One product with its stock, price, shelf and set barcodes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("NetCFSvcUtil", "3.5.0.0"), System.SerializableAttribute(), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.datacontract.org/2004/07/VELVALOR.DataTerminal.Server.WCFService.Classes")> _
Public Class ProductInfo2
    ''' <summary>
    ''' CenaPult, Dispozice and the other Decimal properties are value types. A missing element
    ''' leaves 0, so an absent value cannot be told apart from a real 0.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=0)> Public Property CenaPult As Decimal
    <System.Xml.Serialization.XmlElementAttribute(Order:=1)> Public Property Dispozice As Decimal
    ''' <summary>
    ''' Dodal is an Integer that is always read and written, with 0 when the element is missing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=2)> Public Property Dodal As Integer
    ''' <summary>
    ''' JKPOV, Nazev, Nazev2 and Regal are nil-able strings: a nil element gives Nothing, and an
    ''' empty element gives an empty string.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=3)> Public Property JKPOV As String
    ''' <summary>
    ''' MaObjednavky reads as false when the element is missing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=4)> Public Property MaObjednavky As Boolean
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=5)> Public Property Nazev As String
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=6)> Public Property Nazev2 As String
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=7)> Public Property Regal As String
    <System.Xml.Serialization.XmlElementAttribute(Order:=8)> Public Property Rezervace As Decimal
    ''' <summary>
    ''' Sada is an array read from a wrapper element; as with ProductInfos, it can be Nothing or
    ''' zero-length after reading.
    ''' </summary>
    <System.Xml.Serialization.XmlArrayAttribute(IsNullable:=true, Order:=9)> Public Property Sada As BarCodes_Sada()
    ''' <summary>
    ''' Stav is a Decimal (xs:decimal) at Order 10, so fractional quantities keep their exact
    ''' digits.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(Order:=10)> Public Property Stav As Decimal
    ''' <summary>
    ''' Vyrobce is the last element (Order 11) and nil-able.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true, Order:=11)> Public Property Vyrobce As String
End Class
