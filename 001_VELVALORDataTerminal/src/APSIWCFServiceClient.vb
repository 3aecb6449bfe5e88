Imports System.ServiceModel



''' <summary>
''' This client implements IAPSIWCFService. Each operation is a pair of methods. A private
''' overload takes the request message object, sets the action names and wrapping flags, and
''' calls Invoke. A public overload implements the interface, packs its plain arguments into
''' that request object, and returns only the result property of the reply. No member of this
''' class catches an exception, so anything thrown by Invoke reaches the caller. There is one
''' naming rule for the reply wrapper. Where the result type already has the plain name, the
''' wrapper takes the suffix 1, as in GetTestDataResponse1 holding a GetTestDataResponse. Where
''' the result type is named differently, the wrapper keeps the plain name, as in
''' GetProductsInfo2Response holding a GetProductInfoResponse.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.ServiceModel", "3.0.0.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class APSIWCFServiceClient
    Inherits VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService)
    Implements VELVALOR.DataTerminal.IAPSIWCFService
    
    ''' <summary>
    ''' This field is Shared and writable. Assigning a new address changes the target of every
    ''' client built afterwards with the parameterless constructor. Clients already built keep
    ''' the address they were given. To point one client elsewhere, pass the address to the
    ''' two-argument constructor instead of changing this field.
    ''' </summary>
    Public Shared EndpointAddress As System.ServiceModel.EndpointAddress = New System.ServiceModel.EndpointAddress("http://192.168.1.109:8181/APSIWCFService/")
    
    ''' <summary>
    ''' CreateDefaultBinding is called once per instance, so every client built here gets its
    ''' own binding object and no binding is shared between clients.
    ''' </summary>
    Public Sub New()
        ' Me.New has to be the first statement of a Visual Basic constructor, so nothing can run
        ' before it. Delegating here, instead of calling MyBase.New directly, keeps a single
        ' construction path: the default client goes through the same addProtectionRequirements
        ' step as a client built with a caller's binding. Visual Basic evaluates the two arguments
        ' left to right, so CreateDefaultBinding runs before the Shared address is read.
        Me.New(APSIWCFServiceClient.CreateDefaultBinding, APSIWCFServiceClient.EndpointAddress)
    End Sub
    
    ''' <summary>
    ''' A binding passed in here also goes through addProtectionRequirements. A caller-supplied
    ''' secure binding therefore gets the same per-operation signature and encryption lists as
    ''' any other binding.
    ''' </summary>
    Public Sub New(ByVal binding As System.ServiceModel.Channels.Binding, ByVal remoteAddress As System.ServiceModel.EndpointAddress)
        ' The binding and address reach the base constructor unchanged, and this constructor
        ' checks neither of them for Nothing. The same binding object is then handed to
        ' addProtectionRequirements, which reads its MessageVersion once past its first check.
        ' Both steps therefore see one binding and cannot disagree about its addressing version.
        MyBase.New(binding, remoteAddress)
        ' This runs only after the base constructor has finished, so the requirements are
        ' added to the Parameters of a client that is already set up. It returns without
        ' changes when IsSecureMessageBinding reports the binding as not secure.
        Me.addProtectionRequirements(binding)
    End Sub
    
    ''' <summary>
    ''' Action and ReplyAction must match the service contract exactly, because the server picks
    ''' the operation by the Action value. Setting both wrapping flags to true sends the
    ''' arguments inside one element named after the operation and reads the result out of one
    ''' wrapper element. This pattern repeats in every private overload below.
    ''' </summary>
    Private Function GetTestData(ByVal request As VELVALOR.DataTerminal.GetTestDataRequest) As VELVALOR.DataTerminal.GetTestDataResponse1
        ' A new CFInvokeInfo is built on each call and lives only in this local variable. Two
        ' calls through the same client therefore never share or overwrite each other's action and
        ' wrapping settings. The four assignments below all happen before Invoke receives this
        ' object as its first argument.
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The Action is the contract path followed by the operation name, here GetTestData. The
        ' same string is the first argument of the GetTestData pair in the incoming block of
        ' addProtectionRequirements. A change here has to be made there too, or that protection
        ' entry no longer names this call.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetTestData"
        ctx.RequestIsWrapped = true
        ' ReplyAction is the Action with Response appended, so GetTestData becomes
        ' GetTestDataResponse. That string is what the addressing branch of
        ' addProtectionRequirements lists for this operation. It names a message action, not a
        ' type, and it differs from the wrapper type GetTestDataResponse1 that this method
        ' returns.
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetTestDataResponse"
        ctx.ResponseIsWrapped = true
        ' Any exception raised by Invoke leaves this method unchanged. Nothing here retries
        ' the call or falls back to another endpoint.
        Dim retVal As VELVALOR.DataTerminal.GetTestDataResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetTestDataRequest, VELVALOR.DataTerminal.GetTestDataResponse1)(ctx, request)
        ' The whole wrapper goes back to the public overload, which alone reads GetTestDataResult
        ' from it. Keeping this overload Private keeps the wrapper type out of the interface that
        ' callers see.
        Return retVal
    End Function
    
    ''' <summary>
    ''' WebServicePassword travels inside every request. This class keeps no login state between
    ''' calls, so each public method takes the password again.
    ''' </summary>
    Public Function GetTestData(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetTestDataResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetTestData
        ' The request object is built from the password alone, its constructor's single argument.
        ' Nothing here checks the password for Nothing or for an empty string before the
        ' constructor runs.
        Dim request As VELVALOR.DataTerminal.GetTestDataRequest = New VELVALOR.DataTerminal.GetTestDataRequest(WebServicePassword)
        ' Overload resolution picks the Private GetTestData because the argument is a
        ' GetTestDataRequest and not a String. The call therefore goes through the action setup
        ' above and does not recurse into this method.
        Dim retVal As VELVALOR.DataTerminal.GetTestDataResponse1 = Me.GetTestData(request)
        ' If Invoke returned Nothing, reading GetTestDataResult would throw a
        ' NullReferenceException. A result of Nothing inside a valid reply is passed on to the
        ' caller as is. The same holds for every public overload below.
        Return retVal.GetTestDataResult
    End Function
    
    ''' <summary>
    ''' The reply wrapper here keeps the plain name, because the result type it holds is called
    ''' GetProductInfoResponse.
    ''' </summary>
    Private Function GetProductsInfo2(ByVal request As VELVALOR.DataTerminal.GetProductsInfo2Request) As VELVALOR.DataTerminal.GetProductsInfo2Response
        ' Only the two action strings and the type arguments tell this overload apart from the
        ' others. The wrapping flags, the fresh context object and the single Invoke call are the
        ' same in every private overload of the class.
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' GetProductsInfo2 keeps the s and the digit 2 in its action. The result type
        ' GetProductInfoResponse has neither, and that type name appears in no action string in
        ' this class.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetProductsInfo2"
        ctx.RequestIsWrapped = true
        ' Appending Response to the action gives GetProductsInfo2Response, which is also the name
        ' of the wrapper class. The two coincide by name only: one is text compared by the
        ' service, the other a Visual Basic type that Invoke is asked to produce.
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetProductsInfo2Response"
        ctx.ResponseIsWrapped = true
        ' The second type argument names the wrapper that Invoke is asked to produce. It is the
        ' same type as retVal and as this overload's declared return type.
        Dim retVal As VELVALOR.DataTerminal.GetProductsInfo2Response = Me.Invoke(Of VELVALOR.DataTerminal.GetProductsInfo2Request, VELVALOR.DataTerminal.GetProductsInfo2Response)(ctx, request)
        ' The wrapper is returned unchanged; reading GetProductsInfo2Result from it is left to the
        ' public overload.
        Return retVal
    End Function
    
    ''' <summary>
    ''' EAN is sent as a String, so leading zeros and non-digit characters reach the service as
    ''' typed. Converting it to a number before the call would drop the leading zeros. Sklad
    ''' goes before EAN, in the order the request constructor expects.
    ''' </summary>
    Public Function GetProductsInfo2(ByVal WebServicePassword As String, ByVal Sklad As Integer, ByVal EAN As String) As VELVALOR.DataTerminal.GetProductInfoResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetProductsInfo2
        ' The three values go to the request constructor in the order of this method's parameters.
        ' Nothing is validated, trimmed or padded first, so an EAN typed with surrounding spaces
        ' is handed over with its spaces.
        Dim request As VELVALOR.DataTerminal.GetProductsInfo2Request = New VELVALOR.DataTerminal.GetProductsInfo2Request(WebServicePassword, Sklad, EAN)
        ' The Private overload is chosen because its parameter type is GetProductsInfo2Request. It
        ' supplies the action strings and performs the call.
        Dim retVal As VELVALOR.DataTerminal.GetProductsInfo2Response = Me.GetProductsInfo2(request)
        ' GetProductsInfo2Result is the single value exposed to the caller. The wrapper object
        ' that held it is not kept anywhere after this line.
        Return retVal.GetProductsInfo2Result
    End Function
    
    ''' <summary>
    ''' The action string must keep the operation name exactly as the service declares it.
    ''' Renaming it only on this side stops the server from matching the call.
    ''' </summary>
    Private Function GetExpeditonsList(ByVal request As VELVALOR.DataTerminal.GetExpeditonsListRequest) As VELVALOR.DataTerminal.GetExpeditonsListResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' Expediton is spelled here without the second i. The entries for this call in both blocks
        ' of addProtectionRequirements use the same spelling, and correcting it in one place only
        ' would break the match with the others.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetExpeditonsList"
        ctx.RequestIsWrapped = true
        ' The reply action keeps the same spelling and adds Response, giving
        ' GetExpeditonsListResponse. The wrapper type has that spelling too, while the result type
        ' read in the public overload is spelled GetExpeditionsListResponse.
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetExpeditonsListResponse"
        ctx.ResponseIsWrapped = true
        ' Invoke's outcome goes straight back without any check. A fault or a transport failure
        ' raised inside Invoke surfaces to the public caller from this line.
        Dim retVal As VELVALOR.DataTerminal.GetExpeditonsListResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetExpeditonsListRequest, VELVALOR.DataTerminal.GetExpeditonsListResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The operation is spelled GetExpeditonsList, but its result type is spelled
    ''' GetExpeditionsListResponse. The two names differ and each must stay as it is.
    ''' </summary>
    Public Function GetExpeditonsList(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetExpeditionsListResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetExpeditonsList
        ' Only the password is sent. No argument on this side narrows the list that the service
        ' returns.
        Dim request As VELVALOR.DataTerminal.GetExpeditonsListRequest = New VELVALOR.DataTerminal.GetExpeditonsListRequest(WebServicePassword)
        ' Overload resolution matches the GetExpeditonsListRequest argument to the Private
        ' overload, so the action setup runs once per call.
        Dim retVal As VELVALOR.DataTerminal.GetExpeditonsListResponse = Me.GetExpeditonsList(request)
        ' The property name GetExpeditonsListResult follows the operation's spelling, while its
        ' type follows the result type's spelling. The two names differ by one letter, and each is
        ' used where it belongs.
        Return retVal.GetExpeditonsListResult
    End Function
    
    ''' <summary>
    ''' Sends the GetExpedition request and returns the full reply wrapper GetExpeditionResponse1.
    ''' The suffix 1 is there because GetExpeditionResponse is already the name of the result type
    ''' returned by the public overload.
    ''' </summary>
    Private Function GetExpedition(ByVal request As VELVALOR.DataTerminal.GetExpeditionRequest) As VELVALOR.DataTerminal.GetExpeditionResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The same text heads the GetExpedition pair in the incoming block of
        ' addProtectionRequirements, and both have to stay identical.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetExpedition"
        ctx.RequestIsWrapped = true
        ' GetExpedition plus Response gives GetExpeditionResponse. This string is spelled like the
        ' result type, but it is compared only as text and is not tied to that class.
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetExpeditionResponse"
        ctx.ResponseIsWrapped = true
        ' The type arguments pair GetExpeditionRequest with the suffixed wrapper
        ' GetExpeditionResponse1, the same type as retVal and as this overload's return type.
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetExpeditionRequest, VELVALOR.DataTerminal.GetExpeditionResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The document id is a Long here. AddExpeditionBalik is the only operation shown that
    ''' takes its expedition id as an Integer.
    ''' </summary>
    Public Function GetExpedition(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetExpeditionResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetExpedition
        ' IDDoklad is handed over as a Long, so any Long value reaches the constructor without a
        ' narrowing conversion on this side. An id of 3000000000 therefore goes through here,
        ' although the same number does not fit the Integer id of AddExpeditionBalik.
        Dim request As VELVALOR.DataTerminal.GetExpeditionRequest = New VELVALOR.DataTerminal.GetExpeditionRequest(WebServicePassword, IDDoklad)
        ' The Private GetExpedition is selected by its GetExpeditionRequest parameter. It returns
        ' the wrapper, not the result.
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionResponse1 = Me.GetExpedition(request)
        ' Only GetExpeditionResult leaves this method; the suffixed wrapper stays inside the
        ' class.
        Return retVal.GetExpeditionResult
    End Function
    
    ''' <summary>
    ''' Returns the whole GetExpeditionDetailsResponse1 wrapper for the public overload to unwrap.
    ''' The suffix follows the class naming rule, because the result type already owns the plain
    ''' name GetExpeditionDetailsResponse.
    ''' </summary>
    Private Function GetExpeditionDetails(ByVal request As VELVALOR.DataTerminal.GetExpeditionDetailsRequest) As VELVALOR.DataTerminal.GetExpeditionDetailsResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This action differs from GetExpedition's only by the Details ending. The service tells
        ' the two apart by the full string, so a typo that dropped Details would name the other
        ' operation.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetExpeditionDetails"
        ctx.RequestIsWrapped = true
        ' The reply action GetExpeditionDetailsResponse is listed in the addressing branch of
        ' addProtectionRequirements with this same spelling.
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetExpeditionDetailsResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionDetailsResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetExpeditionDetailsRequest, VELVALOR.DataTerminal.GetExpeditionDetailsResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes the same Long IDDoklad as GetExpedition, but it calls a different action and
    ''' returns a different result type.
    ''' </summary>
    Public Function GetExpeditionDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetExpeditionDetailsResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetExpeditionDetails
        ' The same Long value can be passed to GetExpedition and to this method. The request built
        ' here is a GetExpeditionDetailsRequest, so the two calls produce different request
        ' objects even for one id.
        Dim request As VELVALOR.DataTerminal.GetExpeditionDetailsRequest = New VELVALOR.DataTerminal.GetExpeditionDetailsRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionDetailsResponse1 = Me.GetExpeditionDetails(request)
        ' A caller that needs what GetExpedition returns and what this method returns makes two
        ' separate calls, each a separate round trip through Invoke.
        Return retVal.GetExpeditionDetailsResult
    End Function
    
    ''' <summary>
    ''' Sends the Priprava status change and returns the UpdateExpeditionPripravaStatusResponse1
    ''' wrapper. The suffix keeps it apart from the result type that has the plain name.
    ''' </summary>
    Private Function UpdateExpeditionPripravaStatus(ByVal request As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusRequest) As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action names the Priprava variant. The Baleni variant has its own action and its own
        ' request type, so each status kind travels only through its matching method.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatus"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatusResponse"
        ctx.ResponseIsWrapped = true
        ' If Invoke throws, retVal is never assigned, and nothing on this side can tell whether
        ' the service had already applied the update before the failure.
        Dim retVal As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusRequest, VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Arguments go to the request constructor by position: the Long IDExpedice, then the
    ''' Integer IDUser, then the status value. Both ids are numeric, so passing them in the
    ''' wrong order compiles only where the value fits.
    ''' </summary>
    Public Function UpdateExpeditionPripravaStatus(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As VELVALOR.DataTerminal.ExpeditionPripravaStatus) As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdateExpeditionPripravaStatus
        ' PripravaStatus is an ExpeditionPripravaStatus value and reaches the request constructor
        ' without any range check. A Visual Basic enum variable can hold a number that is not a
        ' declared member, and such a value is handed over as it is.
        Dim request As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusRequest = New VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusRequest(WebServicePassword, IDExpedice, IDUser, PripravaStatus)
        Dim retVal As VELVALOR.DataTerminal.UpdateExpeditionPripravaStatusResponse1 = Me.UpdateExpeditionPripravaStatus(request)
        ' Whatever UpdateExpeditionPripravaStatusResult holds is returned without inspection; this
        ' method draws no conclusion from it.
        Return retVal.UpdateExpeditionPripravaStatusResult
    End Function
    
    ''' <summary>
    ''' Returns the UpdateExpeditionBaleniStatusResponse1 wrapper. It is built and sent in the same
    ''' steps as the Priprava variant above, with its own action strings.
    ''' </summary>
    Private Function UpdateExpeditionBaleniStatus(ByVal request As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusRequest) As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The Baleni action is separate from the Priprava one and has its own entries in both
        ' blocks of addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatus"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatusResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusRequest, VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The parameter named PripravaStatus is typed ExpeditionBaleniStatus, and it is sent as
    ''' the fourth constructor argument. The name is local to this method; only the type and the
    ''' position reach the service. PocetBaliku is an Integer sent last.
    ''' </summary>
    Public Function UpdateExpeditionBaleniStatus(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal IDUser As Integer, ByVal PripravaStatus As VELVALOR.DataTerminal.ExpeditionBaleniStatus, ByVal PocetBaliku As Integer) As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdateExpeditionBaleniStatus
        ' Five values go to the constructor: the password, the Long IDExpedice, the Integer
        ' IDUser, the ExpeditionBaleniStatus value and PocetBaliku. PocetBaliku is not checked for
        ' zero or for negative values before it is handed over.
        Dim request As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusRequest = New VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusRequest(WebServicePassword, IDExpedice, IDUser, PripravaStatus, PocetBaliku)
        Dim retVal As VELVALOR.DataTerminal.UpdateExpeditionBaleniStatusResponse1 = Me.UpdateExpeditionBaleniStatus(request)
        ' UpdateExpeditionBaleniStatusResult is returned as is; the wrapper type
        ' UpdateExpeditionBaleniStatusResponse1 never leaves the class.
        Return retVal.UpdateExpeditionBaleniStatusResult
    End Function
    
    ''' <summary>
    ''' Returns the GetUserInfoResponse1 wrapper; the suffix applies because GetUserInfoResponse is
    ''' the result type that the public overload returns.
    ''' </summary>
    Private Function GetUserInfo(ByVal request As VELVALOR.DataTerminal.GetUserInfoRequest) As VELVALOR.DataTerminal.GetUserInfoResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The GetUserInfo action is listed in the incoming block of addProtectionRequirements with
        ' this exact text.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetUserInfo"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetUserInfoResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetUserInfoResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetUserInfoRequest, VELVALOR.DataTerminal.GetUserInfoResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' IDUser is an Integer. This matches the user id taken by UpdateExpeditionPripravaStatus
    ''' and UpdateExpeditionBaleniStatus.
    ''' </summary>
    Public Function GetUserInfo(ByVal WebServicePassword As String, ByVal IDUser As Integer) As VELVALOR.DataTerminal.GetUserInfoResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetUserInfo
        ' The Integer IDUser passes through unchanged. A value of 0 or a negative id is handed
        ' over like any other, since no range check exists here.
        Dim request As VELVALOR.DataTerminal.GetUserInfoRequest = New VELVALOR.DataTerminal.GetUserInfoRequest(WebServicePassword, IDUser)
        ' This line does no more than select the Private overload by the GetUserInfoRequest type;
        ' that overload sets the actions and makes the call.
        Dim retVal As VELVALOR.DataTerminal.GetUserInfoResponse1 = Me.GetUserInfo(request)
        Return retVal.GetUserInfoResult
    End Function
    
    ''' <summary>
    ''' Returns the WriteCSVDataResponse1 wrapper; the suffix applies because WriteCSVDataResponse
    ''' is the result type.
    ''' </summary>
    Private Function WriteCSVData(ByVal request As VELVALOR.DataTerminal.WriteCSVDataRequest) As VELVALOR.DataTerminal.WriteCSVDataResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action keeps the capital letters of CSV. The case of every letter is part of the
        ' action text, so a change of case gives a different action.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/WriteCSVData"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/WriteCSVDataResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.WriteCSVDataResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.WriteCSVDataRequest, VELVALOR.DataTerminal.WriteCSVDataResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Filename and Data are both Strings and are passed by position. Swapping them still
    ''' compiles and sends each in the other's place.
    ''' </summary>
    Public Function WriteCSVData(ByVal WebServicePassword As String, ByVal Filename As String, ByVal Data As String) As VELVALOR.DataTerminal.WriteCSVDataResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.WriteCSVData
        ' Data is handed over whole in one request, with no splitting or escaping done here, so a
        ' long CSV text makes one large message. Filename is passed as given, with no path or
        ' extension check on this side.
        Dim request As VELVALOR.DataTerminal.WriteCSVDataRequest = New VELVALOR.DataTerminal.WriteCSVDataRequest(WebServicePassword, Filename, Data)
        Dim retVal As VELVALOR.DataTerminal.WriteCSVDataResponse1 = Me.WriteCSVData(request)
        ' This method inspects nothing in WriteCSVDataResult; any success or failure it reports is
        ' for the caller to read.
        Return retVal.WriteCSVDataResult
    End Function
    
    ''' <summary>
    ''' Returns the GetBaleniResponse1 wrapper; the public overload takes GetBaleniResult from it.
    ''' </summary>
    Private Function GetBaleni(ByVal request As VELVALOR.DataTerminal.GetBaleniRequest) As VELVALOR.DataTerminal.GetBaleniResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The GetBaleni action must keep the same text as its pair in the incoming block of
        ' addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetBaleni"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetBaleniResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetBaleniResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetBaleniRequest, VELVALOR.DataTerminal.GetBaleniResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes a Long IDDoklad, like the other per-document reads.
    ''' </summary>
    Public Function GetBaleni(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetBaleniResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetBaleni
        ' IDDoklad is passed as a Long without conversion, next to the password.
        Dim request As VELVALOR.DataTerminal.GetBaleniRequest = New VELVALOR.DataTerminal.GetBaleniRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetBaleniResponse1 = Me.GetBaleni(request)
        ' GetBaleniResult is typed GetBaleniResponse; the suffixed wrapper is dropped here.
        Return retVal.GetBaleniResult
    End Function
    
    ''' <summary>
    ''' Returns the UpdateSkladRegalResponse1 wrapper for the nine-argument public overload.
    ''' </summary>
    Private Function UpdateSkladRegal(ByVal request As VELVALOR.DataTerminal.UpdateSkladRegalRequest) As VELVALOR.DataTerminal.UpdateSkladRegalResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The UpdateSkladRegal text is repeated in its pairs in both blocks of
        ' addProtectionRequirements and has to match them.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdateSkladRegal"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdateSkladRegalResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdateSkladRegalResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.UpdateSkladRegalRequest, VELVALOR.DataTerminal.UpdateSkladRegalResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Nine arguments go to the request constructor by position. The Strings UzivatelJmeno,
    ''' NazevPC, JKPOV, NovyRegal and PuvodniRegal can be swapped without a compile error, and
    ''' so can the Integers Uzivatel, Dodava and Sklad. NovyRegal comes before PuvodniRegal.
    ''' </summary>
    Public Function UpdateSkladRegal(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivatelJmeno As String, ByVal NazevPC As String, ByVal JKPOV As String, ByVal Dodava As Integer, ByVal Sklad As Integer, ByVal NovyRegal As String, ByVal PuvodniRegal As String) As VELVALOR.DataTerminal.UpdateSkladRegalResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdateSkladRegal
        ' None of the nine values is checked. Empty Strings and Nothing for any of the String
        ' parameters reach the request constructor unchanged, and so do zero or negative Integers.
        Dim request As VELVALOR.DataTerminal.UpdateSkladRegalRequest = New VELVALOR.DataTerminal.UpdateSkladRegalRequest(WebServicePassword, Uzivatel, UzivatelJmeno, NazevPC, JKPOV, Dodava, Sklad, NovyRegal, PuvodniRegal)
        Dim retVal As VELVALOR.DataTerminal.UpdateSkladRegalResponse1 = Me.UpdateSkladRegal(request)
        ' UpdateSkladRegalResult is returned without inspection.
        Return retVal.UpdateSkladRegalResult
    End Function
    
    ''' <summary>
    ''' Returns the GetTypyBalikuResponse1 wrapper after a call that carries only the password.
    ''' </summary>
    Private Function GetTypyBaliku(ByVal request As VELVALOR.DataTerminal.GetTypyBalikuRequest) As VELVALOR.DataTerminal.GetTypyBalikuResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The GetTypyBaliku text matches its pair in the incoming block of
        ' addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetTypyBaliku"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetTypyBalikuResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetTypyBalikuResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetTypyBalikuRequest, VELVALOR.DataTerminal.GetTypyBalikuResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes no argument besides the password, so every call asks for the same list.
    ''' </summary>
    Public Function GetTypyBaliku(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetTypyBalikuResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetTypyBaliku
        ' This class stores no copy of the reply, so every call to this method is a separate round
        ' trip, even when the answer is the same each time.
        Dim request As VELVALOR.DataTerminal.GetTypyBalikuRequest = New VELVALOR.DataTerminal.GetTypyBalikuRequest(WebServicePassword)
        Dim retVal As VELVALOR.DataTerminal.GetTypyBalikuResponse1 = Me.GetTypyBaliku(request)
        ' GetTypyBalikuResult is returned as received.
        Return retVal.GetTypyBalikuResult
    End Function
    
    ''' <summary>
    ''' Returns the AddExpeditionBalikResponse1 wrapper, which the ten-argument public overload
    ''' unwraps.
    ''' </summary>
    Private Function AddExpeditionBalik(ByVal request As VELVALOR.DataTerminal.AddExpeditionBalikRequest) As VELVALOR.DataTerminal.AddExpeditionBalikResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action text carries no trace of the Integer id type used by the public overload;
        ' only the operation name appears in it.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/AddExpeditionBalik"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/AddExpeditionBalikResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.AddExpeditionBalikResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.AddExpeditionBalikRequest, VELVALOR.DataTerminal.AddExpeditionBalikResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' IDExpedice is an Integer here, while the other expedition calls take a Long. A Long
    ''' above 2,147,483,647 cannot be converted to it, and Visual Basic conversion throws an
    ''' OverflowException for such a value. Vaha is a Decimal. Delka, Sirka and Vyska are
    ''' Doubles passed in that order, and VratnyObal and Stohovatelny are two Booleans passed in
    ''' that order. Swapping two of the same type compiles silently.
    ''' </summary>
    Public Function AddExpeditionBalik(ByVal WebServicePassword As String, ByVal IDExpedice As Integer, ByVal KodBaleni As String, ByVal Vaha As Decimal, ByVal Delka As Double, ByVal Sirka As Double, ByVal Vyska As Double, ByVal VratnyObal As Boolean, ByVal Stohovatelny As Boolean, ByVal Poznamka As String) As VELVALOR.DataTerminal.AddExpeditionBalikResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.AddExpeditionBalik
        ' The ten values are passed in parameter order. Vaha as a Decimal keeps a value such as
        ' 12.345 exactly, while Delka, Sirka and Vyska as Doubles hold the nearest binary value,
        ' so 0.1 is stored as about 0.1000000000000000055. Poznamka, the last String, is not
        ' trimmed.
        Dim request As VELVALOR.DataTerminal.AddExpeditionBalikRequest = New VELVALOR.DataTerminal.AddExpeditionBalikRequest(WebServicePassword, IDExpedice, KodBaleni, Vaha, Delka, Sirka, Vyska, VratnyObal, Stohovatelny, Poznamka)
        Dim retVal As VELVALOR.DataTerminal.AddExpeditionBalikResponse1 = Me.AddExpeditionBalik(request)
        ' AddExpeditionBalikResult is handed back without being checked.
        Return retVal.AddExpeditionBalikResult
    End Function
    
    ''' <summary>
    ''' Returns the GetPrijemkaResponse1 wrapper for the Long-keyed public overload.
    ''' </summary>
    Private Function GetPrijemka(ByVal request As VELVALOR.DataTerminal.GetPrijemkaRequest) As VELVALOR.DataTerminal.GetPrijemkaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' Two other actions, GetPrijemkaObjednavky and GetPrijemkaDetails, begin with this same
        ' text, so only the full string identifies this operation to the service.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetPrijemka"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetPrijemkaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetPrijemkaRequest, VELVALOR.DataTerminal.GetPrijemkaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes the same Long IDDoklad as GetPrijemkaDetails, but it calls a different action
    ''' and returns a different result type.
    ''' </summary>
    Public Function GetPrijemka(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPrijemkaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetPrijemka
        ' GetPrijemkaObjednavky also takes a Long IDDoklad, so a value held for one of these calls
        ' fits the other without conversion.
        Dim request As VELVALOR.DataTerminal.GetPrijemkaRequest = New VELVALOR.DataTerminal.GetPrijemkaRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaResponse1 = Me.GetPrijemka(request)
        ' GetPrijemkaResult, typed GetPrijemkaResponse, is returned and the wrapper is dropped.
        Return retVal.GetPrijemkaResult
    End Function
    
    ''' <summary>
    ''' Here the wrapper keeps the plain name GetPrijemkaObjednavkyResponse, because the result type
    ''' it carries is the differently named GetObjednavkyResponse.
    ''' </summary>
    Private Function GetPrijemkaObjednavky(ByVal request As VELVALOR.DataTerminal.GetPrijemkaObjednavkyRequest) As VELVALOR.DataTerminal.GetPrijemkaObjednavkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The reply wrapper for this action and the one for GetIdentifikaceZboziObjednavky are
        ' different classes, even though both carry a GetObjednavkyResponse.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaObjednavkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetPrijemkaObjednavkyRequest, VELVALOR.DataTerminal.GetPrijemkaObjednavkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The result type GetObjednavkyResponse is shared with GetIdentifikaceZboziObjednavky, so
    ''' one routine can handle the results of both calls.
    ''' </summary>
    Public Function GetPrijemkaObjednavky(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetObjednavkyResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetPrijemkaObjednavky
        ' IDDoklad is the only key sent with the password; unlike GetIdentifikaceZboziObjednavky,
        ' no second value goes with it.
        Dim request As VELVALOR.DataTerminal.GetPrijemkaObjednavkyRequest = New VELVALOR.DataTerminal.GetPrijemkaObjednavkyRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaObjednavkyResponse = Me.GetPrijemkaObjednavky(request)
        ' GetPrijemkaObjednavkyResult has the shared GetObjednavkyResponse type, so after this
        ' line the caller cannot tell from the type alone which operation produced it.
        Return retVal.GetPrijemkaObjednavkyResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps its plain name GetIdentifikaceZboziObjednavkyResponse, since the result
    ''' type it holds, GetObjednavkyResponse, is named differently.
    ''' </summary>
    Private Function GetIdentifikaceZboziObjednavky(ByVal request As VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyRequest) As VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action is written out in full, and its incoming pair in addProtectionRequirements
        ' uses the same text.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyRequest, VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Unlike GetPrijemkaObjednavky, this looks up by the String JKPOV and the Integer Dodal,
    ''' not by a document id.
    ''' </summary>
    Public Function GetIdentifikaceZboziObjednavky(ByVal WebServicePassword As String, ByVal JKPOV As String, ByVal Dodal As Integer) As VELVALOR.DataTerminal.GetObjednavkyResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetIdentifikaceZboziObjednavky
        ' JKPOV is handed over as the String it is given. No padding or case change happens here,
        ' so a code typed in lower case stays in lower case; Dodal likewise goes through without a
        ' range check.
        Dim request As VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyRequest = New VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyRequest(WebServicePassword, JKPOV, Dodal)
        Dim retVal As VELVALOR.DataTerminal.GetIdentifikaceZboziObjednavkyResponse = Me.GetIdentifikaceZboziObjednavky(request)
        ' GetIdentifikaceZboziObjednavkyResult is returned as the shared GetObjednavkyResponse
        ' type.
        Return retVal.GetIdentifikaceZboziObjednavkyResult
    End Function
    
    ''' <summary>
    ''' Returns the SetDokladBarvaResponse1 wrapper; the suffix applies because
    ''' SetDokladBarvaResponse is the result type.
    ''' </summary>
    Private Function SetDokladBarva(ByVal request As VELVALOR.DataTerminal.SetDokladBarvaRequest) As VELVALOR.DataTerminal.SetDokladBarvaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The item-level actions SetDokladPolozkyBarva and SetDokladPolozkaBarva differ from this
        ' one and from each other by a single letter, y versus a, so these three strings need care
        ' when edited.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetDokladBarva"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetDokladBarvaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetDokladBarvaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.SetDokladBarvaRequest, VELVALOR.DataTerminal.SetDokladBarvaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' TypDokladu of type DokladyBarva and the Long IDDoklad together select the document whose
    ''' Barva is set.
    ''' </summary>
    Public Function SetDokladBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladBarvaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetDokladBarva
        ' Four values go in order: the password, TypDokladu, the Long IDDoklad and the Barva
        ' value. Neither enum is tested for holding a declared member before it is handed over.
        Dim request As VELVALOR.DataTerminal.SetDokladBarvaRequest = New VELVALOR.DataTerminal.SetDokladBarvaRequest(WebServicePassword, TypDokladu, IDDoklad, Barva)
        Dim retVal As VELVALOR.DataTerminal.SetDokladBarvaResponse1 = Me.SetDokladBarva(request)
        ' SetDokladBarvaResult is returned without inspection.
        Return retVal.SetDokladBarvaResult
    End Function
    
    ''' <summary>
    ''' Returns the SetDokladPolozkyBarvaResponse1 wrapper to the public overload.
    ''' </summary>
    Private Function SetDokladPolozkyBarva(ByVal request As VELVALOR.DataTerminal.SetDokladPolozkyBarvaRequest) As VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This is the y spelling. Writing SetDokladPolozkaBarva here would still compile and would
        ' name the single-item operation instead.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarva"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarvaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.SetDokladPolozkyBarvaRequest, VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same signature as SetDokladBarva; only the action and the result type
    ''' differ. Calling the wrong one of the two therefore compiles.
    ''' </summary>
    Public Function SetDokladPolozkyBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDDoklad As Long, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetDokladPolozkyBarva
        ' The request type SetDokladPolozkyBarvaRequest is what sends the call through the private
        ' overload with the y action. Copying the SetDokladBarva line and not renaming the request
        ' type would send the document-level action instead.
        Dim request As VELVALOR.DataTerminal.SetDokladPolozkyBarvaRequest = New VELVALOR.DataTerminal.SetDokladPolozkyBarvaRequest(WebServicePassword, TypDokladu, IDDoklad, Barva)
        Dim retVal As VELVALOR.DataTerminal.SetDokladPolozkyBarvaResponse1 = Me.SetDokladPolozkyBarva(request)
        ' SetDokladPolozkyBarvaResult is returned without inspection.
        Return retVal.SetDokladPolozkyBarvaResult
    End Function
    
    ''' <summary>
    ''' Returns the SetDokladPolozkaBarvaResponse1 wrapper; the suffix follows the plain-named
    ''' result type.
    ''' </summary>
    Private Function SetDokladPolozkaBarva(ByVal request As VELVALOR.DataTerminal.SetDokladPolozkaBarvaRequest) As VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This is the a spelling; it differs from the previous action only in that one letter.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarva"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarvaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.SetDokladPolozkaBarvaRequest, VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Unlike SetDokladBarva and SetDokladPolozkyBarva, this takes the item id as a String, not
    ''' a Long.
    ''' </summary>
    Public Function SetDokladPolozkaBarva(ByVal WebServicePassword As String, ByVal TypDokladu As VELVALOR.DataTerminal.DokladyBarva, ByVal IDPolozka As String, ByVal Barva As VELVALOR.DataTerminal.Barva) As VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetDokladPolozkaBarva
        ' IDPolozka is a String, so an id with letters or leading zeros, such as 0042, reaches the
        ' constructor exactly as typed.
        Dim request As VELVALOR.DataTerminal.SetDokladPolozkaBarvaRequest = New VELVALOR.DataTerminal.SetDokladPolozkaBarvaRequest(WebServicePassword, TypDokladu, IDPolozka, Barva)
        Dim retVal As VELVALOR.DataTerminal.SetDokladPolozkaBarvaResponse1 = Me.SetDokladPolozkaBarva(request)
        ' SetDokladPolozkaBarvaResult is returned without inspection.
        Return retVal.SetDokladPolozkaBarvaResult
    End Function
    
    ''' <summary>
    ''' Returns the GetPrijemkaDetailsResponse1 wrapper for the public overload.
    ''' </summary>
    Private Function GetPrijemkaDetails(ByVal request As VELVALOR.DataTerminal.GetPrijemkaDetailsRequest) As VELVALOR.DataTerminal.GetPrijemkaDetailsResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' GetPredPrijemkaDetails differs from this action only by the inserted Pred, and each has
        ' its own pair in both blocks of addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetPrijemkaDetails"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetPrijemkaDetailsResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaDetailsResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetPrijemkaDetailsRequest, VELVALOR.DataTerminal.GetPrijemkaDetailsResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This is keyed by a Long IDDoklad. GetPredPrijemkaDetails has the same shape but calls a
    ''' different action.
    ''' </summary>
    Public Function GetPrijemkaDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPrijemkaDetailsResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetPrijemkaDetails
        ' IDDoklad goes through as a Long without any range check, so 0 and negative ids are
        ' handed over like any other.
        Dim request As VELVALOR.DataTerminal.GetPrijemkaDetailsRequest = New VELVALOR.DataTerminal.GetPrijemkaDetailsRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetPrijemkaDetailsResponse1 = Me.GetPrijemkaDetails(request)
        ' GetPrijemkaDetailsResult is returned as received.
        Return retVal.GetPrijemkaDetailsResult
    End Function
    
    ''' <summary>
    ''' Returns the GetPredPrijemkaResponse1 wrapper; the suffix applies because
    ''' GetPredPrijemkaResponse is the result type.
    ''' </summary>
    Private Function GetPredPrijemka(ByVal request As VELVALOR.DataTerminal.GetPredPrijemkaRequest) As VELVALOR.DataTerminal.GetPredPrijemkaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The GetPredPrijemka text is listed in the incoming block of addProtectionRequirements
        ' with the same spelling.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetPredPrijemka"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetPredPrijemkaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetPredPrijemkaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetPredPrijemkaRequest, VELVALOR.DataTerminal.GetPredPrijemkaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same signature as GetPrijemka, but it calls a different action and returns
    ''' GetPredPrijemkaResponse.
    ''' </summary>
    Public Function GetPredPrijemka(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPredPrijemkaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetPredPrijemka
        ' The Long IDDoklad is wrapped in a GetPredPrijemkaRequest, and that request type is what
        ' routes the call through this action instead of GetPrijemka's.
        Dim request As VELVALOR.DataTerminal.GetPredPrijemkaRequest = New VELVALOR.DataTerminal.GetPredPrijemkaRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetPredPrijemkaResponse1 = Me.GetPredPrijemka(request)
        ' GetPredPrijemkaResult is returned as received.
        Return retVal.GetPredPrijemkaResult
    End Function
    
    ''' <summary>
    ''' Returns the GetPredPrijemkaDetailsResponse1 wrapper for the public overload.
    ''' </summary>
    Private Function GetPredPrijemkaDetails(ByVal request As VELVALOR.DataTerminal.GetPredPrijemkaDetailsRequest) As VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This text must match the GetPredPrijemkaDetails pairs in both blocks of
        ' addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetails"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetailsResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetPredPrijemkaDetailsRequest, VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same signature as GetPrijemkaDetails, but it calls a different action and
    ''' returns GetPredPrijemkaDetailsResponse.
    ''' </summary>
    Public Function GetPredPrijemkaDetails(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetPredPrijemkaDetails
        ' The Long IDDoklad goes into a GetPredPrijemkaDetailsRequest; that request type, not the
        ' id, selects the operation.
        Dim request As VELVALOR.DataTerminal.GetPredPrijemkaDetailsRequest = New VELVALOR.DataTerminal.GetPredPrijemkaDetailsRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.GetPredPrijemkaDetailsResponse1 = Me.GetPredPrijemkaDetails(request)
        ' GetPredPrijemkaDetailsResult is returned as received.
        Return retVal.GetPredPrijemkaDetailsResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps the plain name UpdateExpedicePolozkaKontrolaRucneResponse, because the
    ''' result type it carries is the shared UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    Private Function UpdateExpedicePolozkaKontrolaRucne(ByVal request As VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneRequest) As VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This action uses Expedice, while the other expedition actions use Expedition. The string
        ' follows this operation's own name and has to keep it.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucne"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucneResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneResponse = Me.Invoke(Of VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneRequest, VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This and the next two methods share their signature and their result type
    ''' UpdateKontrolaRucneStatusResponse. Only the action decides which document's item is
    ''' changed. IDDBPolozka is a String id.
    ''' </summary>
    Public Function UpdateExpedicePolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdateExpedicePolozkaKontrolaRucne
        ' IDDBPolozka and Hodnota are passed unchanged. The request is sent whether Hodnota is
        ' True or False; nothing here skips the call for either value.
        Dim request As VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneRequest = New VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneRequest(WebServicePassword, IDDBPolozka, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.UpdateExpedicePolozkaKontrolaRucneResponse = Me.UpdateExpedicePolozkaKontrolaRucne(request)
        ' The six KontrolaRucne methods in this class, three per item and three per document, all
        ' return the same UpdateKontrolaRucneStatusResponse type, so one routine can read any of
        ' their results.
        Return retVal.UpdateExpedicePolozkaKontrolaRucneResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps the plain name UpdatePrijemkaPolozkaKontrolaRucneResponse, as the result
    ''' type is the shared UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    Private Function UpdatePrijemkaPolozkaKontrolaRucne(ByVal request As VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneRequest) As VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The document kind is carried only by this string, so it must stay different from the
        ' Expedice and PredPrijemka variants.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucne"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucneResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneResponse = Me.Invoke(Of VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneRequest, VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same shape as UpdateExpedicePolozkaKontrolaRucne. Only the action differs.
    ''' </summary>
    Public Function UpdatePrijemkaPolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdatePrijemkaPolozkaKontrolaRucne
        ' The String item id and the Boolean go into an UpdatePrijemkaPolozkaKontrolaRucneRequest,
        ' and that type leads to the Prijemka action.
        Dim request As VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneRequest = New VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneRequest(WebServicePassword, IDDBPolozka, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.UpdatePrijemkaPolozkaKontrolaRucneResponse = Me.UpdatePrijemkaPolozkaKontrolaRucne(request)
        ' UpdatePrijemkaPolozkaKontrolaRucneResult is returned without inspection.
        Return retVal.UpdatePrijemkaPolozkaKontrolaRucneResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps its plain name, since what it carries is the shared
    ''' UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    Private Function UpdatePredPrijemkaPolozkaKontrolaRucne(ByVal request As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneRequest) As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' Pred is inserted here; otherwise the text reads like the Prijemka action above, so the
        ' two are easy to confuse when edited.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucne"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucneResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneResponse = Me.Invoke(Of VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneRequest, VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same shape as the two methods above. Only the action differs.
    ''' </summary>
    Public Function UpdatePredPrijemkaPolozkaKontrolaRucne(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdatePredPrijemkaPolozkaKontrolaRucne
        ' The same two values as in the Expedice and Prijemka variants are used; the
        ' UpdatePredPrijemkaPolozkaKontrolaRucneRequest type is what sends them to this action.
        Dim request As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneRequest = New VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneRequest(WebServicePassword, IDDBPolozka, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaKontrolaRucneResponse = Me.UpdatePredPrijemkaPolozkaKontrolaRucne(request)
        ' UpdatePredPrijemkaPolozkaKontrolaRucneResult is returned without inspection.
        Return retVal.UpdatePredPrijemkaPolozkaKontrolaRucneResult
    End Function
    
    ''' <summary>
    ''' The wrapper SetExpediceKontrolaRucneVsechnyPolozkyResponse keeps its plain name; the result
    ''' inside is the shared UpdateKontrolaRucneStatusResponse.
    ''' </summary>
    Private Function SetExpediceKontrolaRucneVsechnyPolozky(ByVal request As VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyRequest) As VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The all-item actions start with Set, while the single-item ones start with Update, so
        ' the prefix alone separates the two groups.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyRequest, VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This and the next two methods also return UpdateKontrolaRucneStatusResponse. They are
    ''' keyed by a Long IDDoklad instead of an item id, and they send one Hodnota for the whole
    ''' document.
    ''' </summary>
    Public Function SetExpediceKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetExpediceKontrolaRucneVsechnyPolozky
        ' Setting every item of a document takes one round trip here, instead of one call per item
        ' through UpdateExpedicePolozkaKontrolaRucne.
        Dim request As VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyRequest = New VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyRequest(WebServicePassword, IDDoklad, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.SetExpediceKontrolaRucneVsechnyPolozkyResponse = Me.SetExpediceKontrolaRucneVsechnyPolozky(request)
        ' SetExpediceKontrolaRucneVsechnyPolozkyResult is returned without inspection.
        Return retVal.SetExpediceKontrolaRucneVsechnyPolozkyResult
    End Function
    
    ''' <summary>
    ''' The plain-named wrapper SetPrijemkaKontrolaRucneVsechnyPolozkyResponse carries the shared
    ''' result type.
    ''' </summary>
    Private Function SetPrijemkaKontrolaRucneVsechnyPolozky(ByVal request As VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyRequest) As VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This is the Prijemka counterpart of the Expedice all-item action above and has its own
        ' pairs in addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyRequest, VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same shape as SetExpediceKontrolaRucneVsechnyPolozky. Only the action
    ''' differs.
    ''' </summary>
    Public Function SetPrijemkaKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetPrijemkaKontrolaRucneVsechnyPolozky
        ' The Long IDDoklad and the Boolean go into a
        ' SetPrijemkaKontrolaRucneVsechnyPolozkyRequest, which routes them to the Prijemka action.
        Dim request As VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyRequest = New VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyRequest(WebServicePassword, IDDoklad, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.SetPrijemkaKontrolaRucneVsechnyPolozkyResponse = Me.SetPrijemkaKontrolaRucneVsechnyPolozky(request)
        ' The shared result type is returned without inspection.
        Return retVal.SetPrijemkaKontrolaRucneVsechnyPolozkyResult
    End Function
    
    ''' <summary>
    ''' The plain-named wrapper SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse carries the
    ''' shared result type.
    ''' </summary>
    Private Function SetPredPrijemkaKontrolaRucneVsechnyPolozky(ByVal request As VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest) As VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' Pred is inserted into the Prijemka text here, and the action keeps that form in both
        ' blocks of addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest, VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This has the same shape as the two methods above. Only the action differs.
    ''' </summary>
    Public Function SetPredPrijemkaKontrolaRucneVsechnyPolozky(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal Hodnota As Boolean) As VELVALOR.DataTerminal.UpdateKontrolaRucneStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SetPredPrijemkaKontrolaRucneVsechnyPolozky
        ' The values go into a SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest, and that type
        ' alone picks this action among the three all-item methods.
        Dim request As VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest = New VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyRequest(WebServicePassword, IDDoklad, Hodnota)
        Dim retVal As VELVALOR.DataTerminal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse = Me.SetPredPrijemkaKontrolaRucneVsechnyPolozky(request)
        ' The shared result type is returned without inspection.
        Return retVal.SetPredPrijemkaKontrolaRucneVsechnyPolozkyResult
    End Function
    
    ''' <summary>
    ''' The suffixed wrapper is returned to the public overload, its only caller.
    ''' </summary>
    Private Function ClearPredPrijemkaData(ByVal request As VELVALOR.DataTerminal.ClearPredPrijemkaDataRequest) As VELVALOR.DataTerminal.ClearPredPrijemkaDataResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action keeps the capital P of the operation name, unlike the result type's spelling.
        ' Action text is compared as exact text, so its case has to stay as the service declares
        ' it.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaData"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaDataResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.ClearPredPrijemkaDataResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.ClearPredPrijemkaDataRequest, VELVALOR.DataTerminal.ClearPredPrijemkaDataResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The result type is spelled ClearPredprijemkaDataResponse. Visual Basic names are not
    ''' case-sensitive, so a wrapper called ClearPredPrijemkaDataResponse would clash with it.
    ''' That is why the wrapper here carries the suffix 1.
    ''' </summary>
    Public Function ClearPredPrijemkaData(ByVal WebServicePassword As String, ByVal IDDoklad As Long) As VELVALOR.DataTerminal.ClearPredprijemkaDataResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.ClearPredPrijemkaData
        ' The Long IDDoklad is the only value sent besides the password. Nothing on this side asks
        ' for confirmation or checks the id before the request goes out.
        Dim request As VELVALOR.DataTerminal.ClearPredPrijemkaDataRequest = New VELVALOR.DataTerminal.ClearPredPrijemkaDataRequest(WebServicePassword, IDDoklad)
        Dim retVal As VELVALOR.DataTerminal.ClearPredPrijemkaDataResponse1 = Me.ClearPredPrijemkaData(request)
        ' ClearPredPrijemkaDataResult, typed with the lowercase p spelling, is returned as
        ' received.
        Return retVal.ClearPredPrijemkaDataResult
    End Function
    
    ''' <summary>
    ''' Returns the UpdatePredPrijemkaPolozkaResponse1 wrapper to the public overload.
    ''' </summary>
    Private Function UpdatePredPrijemkaPolozka(ByVal request As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaRequest) As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This text is a prefix of UpdatePredPrijemkaPolozkaKontrolaRucne, so a search for it also
        ' finds that other action; edits have to target the exact full string.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozka"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaRequest, VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' TypPolozky of type PredPrijemkaTypZapisu goes with each quantity. MnozstviAdd is a
    ''' Double, so fractional quantities are passed unchanged. IDUser is sent last.
    ''' </summary>
    Public Function UpdatePredPrijemkaPolozka(ByVal WebServicePassword As String, ByVal IDDBPolozka As String, ByVal TypPolozky As VELVALOR.DataTerminal.PredPrijemkaTypZapisu, ByVal MnozstviAdd As Double, ByVal IDUser As Integer) As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdatePredPrijemkaPolozka
        ' Zero and negative values of MnozstviAdd are handed over as they are, with no check here.
        ' TypPolozky likewise is not tested for holding a declared member of its enum.
        Dim request As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaRequest = New VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaRequest(WebServicePassword, IDDBPolozka, TypPolozky, MnozstviAdd, IDUser)
        Dim retVal As VELVALOR.DataTerminal.UpdatePredPrijemkaPolozkaResponse1 = Me.UpdatePredPrijemkaPolozka(request)
        ' UpdatePredPrijemkaPolozkaResult is returned as received.
        Return retVal.UpdatePredPrijemkaPolozkaResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps the plain name GetBalikyStitkyResponse, because the result type is spelled
    ''' GetBalikStitkyResponse.
    ''' </summary>
    Private Function GetBalikyStitky(ByVal request As VELVALOR.DataTerminal.GetBalikyStitkyRequest) As VELVALOR.DataTerminal.GetBalikyStitkyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action has the y of the operation name; the result type drops that letter, but the
        ' action follows the operation.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetBalikyStitky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetBalikyStitkyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetBalikyStitkyResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetBalikyStitkyRequest, VELVALOR.DataTerminal.GetBalikyStitkyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The wrapper is GetBalikyStitkyResponse, but the result type is GetBalikStitkyResponse.
    ''' The two names differ in one letter and are two different types.
    ''' </summary>
    Public Function GetBalikyStitky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.GetBalikStitkyResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetBalikyStitky
        ' IDExpedice is a Long here, the same type DeleteExpeditionBaliky and GetExpeditionBaliky
        ' take, so one id value fits all three calls.
        Dim request As VELVALOR.DataTerminal.GetBalikyStitkyRequest = New VELVALOR.DataTerminal.GetBalikyStitkyRequest(WebServicePassword, IDExpedice)
        Dim retVal As VELVALOR.DataTerminal.GetBalikyStitkyResponse = Me.GetBalikyStitky(request)
        ' GetBalikyStitkyResult is typed GetBalikStitkyResponse and is returned as received.
        Return retVal.GetBalikyStitkyResult
    End Function
    
    ''' <summary>
    ''' Returns the GetInventuraResponse1 wrapper; the suffix applies because GetInventuraResponse
    ''' is the result type.
    ''' </summary>
    Private Function GetInventura(ByVal request As VELVALOR.DataTerminal.GetInventuraRequest) As VELVALOR.DataTerminal.GetInventuraResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The GetInventura text matches its pair in the incoming block of
        ' addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetInventura"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetInventuraResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetInventuraResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetInventuraRequest, VELVALOR.DataTerminal.GetInventuraResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes only the password, so there is no way to pick a particular record through
    ''' this call.
    ''' </summary>
    Public Function GetInventura(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetInventuraResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetInventura
        ' The password is the whole request, so repeated calls send requests with identical
        ' contents.
        Dim request As VELVALOR.DataTerminal.GetInventuraRequest = New VELVALOR.DataTerminal.GetInventuraRequest(WebServicePassword)
        Dim retVal As VELVALOR.DataTerminal.GetInventuraResponse1 = Me.GetInventura(request)
        ' GetInventuraResult is returned as received.
        Return retVal.GetInventuraResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps the plain name DeleteExpeditionBalikyResponse, since the result type is
    ''' DeleteExpeditionBalikyStatusResponse.
    ''' </summary>
    Private Function DeleteExpeditionBaliky(ByVal request As VELVALOR.DataTerminal.DeleteExpeditionBalikyRequest) As VELVALOR.DataTerminal.DeleteExpeditionBalikyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' Nothing in this class asks before sending this action, so a single call to the public
        ' method is enough to send it.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/DeleteExpeditionBaliky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/DeleteExpeditionBalikyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.DeleteExpeditionBalikyResponse = Me.Invoke(Of VELVALOR.DataTerminal.DeleteExpeditionBalikyRequest, VELVALOR.DataTerminal.DeleteExpeditionBalikyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes a Long IDExpedice, although AddExpeditionBalik takes an Integer. An id
    ''' returned for one call may need converting before it is passed to the other.
    ''' </summary>
    Public Function DeleteExpeditionBaliky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.DeleteExpeditionBalikyStatusResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.DeleteExpeditionBaliky
        ' The Long IDExpedice is handed over without a range check, so 0 and negative values go
        ' out like any other.
        Dim request As VELVALOR.DataTerminal.DeleteExpeditionBalikyRequest = New VELVALOR.DataTerminal.DeleteExpeditionBalikyRequest(WebServicePassword, IDExpedice)
        Dim retVal As VELVALOR.DataTerminal.DeleteExpeditionBalikyResponse = Me.DeleteExpeditionBaliky(request)
        ' DeleteExpeditionBalikyResult is typed DeleteExpeditionBalikyStatusResponse and is
        ' returned without inspection.
        Return retVal.DeleteExpeditionBalikyResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps the plain name GetExpeditionBalikyResponse; it carries the differently
    ''' named GetExpediceBalikyResponse.
    ''' </summary>
    Private Function GetExpeditionBaliky(ByVal request As VELVALOR.DataTerminal.GetExpeditionBalikyRequest) As VELVALOR.DataTerminal.GetExpeditionBalikyResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action uses Expedition, even though the result type of this operation uses Expedice.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetExpeditionBaliky"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetExpeditionBalikyResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionBalikyResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetExpeditionBalikyRequest, VELVALOR.DataTerminal.GetExpeditionBalikyResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The result type is named GetExpediceBalikyResponse, which is not the same as the wrapper
    ''' GetExpeditionBalikyResponse.
    ''' </summary>
    Public Function GetExpeditionBaliky(ByVal WebServicePassword As String, ByVal IDExpedice As Long) As VELVALOR.DataTerminal.GetExpediceBalikyResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetExpeditionBaliky
        ' IDExpedice is a Long, the same type DeleteExpeditionBaliky takes, so one id value fits
        ' both calls.
        Dim request As VELVALOR.DataTerminal.GetExpeditionBalikyRequest = New VELVALOR.DataTerminal.GetExpeditionBalikyRequest(WebServicePassword, IDExpedice)
        Dim retVal As VELVALOR.DataTerminal.GetExpeditionBalikyResponse = Me.GetExpeditionBaliky(request)
        ' GetExpeditionBalikyResult is returned as received.
        Return retVal.GetExpeditionBalikyResult
    End Function
    
    ''' <summary>
    ''' Returns the AddHistoryRecordResponse1 wrapper; the suffix applies because
    ''' AddHistoryRecordResponse is the result type.
    ''' </summary>
    Private Function AddHistoryRecord(ByVal request As VELVALOR.DataTerminal.AddHistoryRecordRequest) As VELVALOR.DataTerminal.AddHistoryRecordResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The AddHistoryRecord text matches its pairs in both blocks of addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/AddHistoryRecord"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/AddHistoryRecordResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.AddHistoryRecordResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.AddHistoryRecordRequest, VELVALOR.DataTerminal.AddHistoryRecordResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' Ten arguments go to the request constructor by position. The five Strings UzivetelJmeno,
    ''' NazevPC, AkceText, DBTabulka and Popis come in that order, followed by the Integer
    ''' Sklad, the String JKPOV and the Integer Dodal. Strings swapped among themselves still
    ''' compile.
    ''' </summary>
    Public Function AddHistoryRecord(ByVal WebServicePassword As String, ByVal Uzivatel As Integer, ByVal UzivetelJmeno As String, ByVal NazevPC As String, ByVal AkceText As String, ByVal DBTabulka As String, ByVal Popis As String, ByVal Sklad As Integer, ByVal JKPOV As String, ByVal Dodal As Integer) As VELVALOR.DataTerminal.AddHistoryRecordResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.AddHistoryRecord
        ' UzivetelJmeno keeps its own spelling in the parameter list, but only its position
        ' reaches the constructor, so the spelling has no effect on the request. The Integer
        ' Uzivatel comes right after the password.
        Dim request As VELVALOR.DataTerminal.AddHistoryRecordRequest = New VELVALOR.DataTerminal.AddHistoryRecordRequest(WebServicePassword, Uzivatel, UzivetelJmeno, NazevPC, AkceText, DBTabulka, Popis, Sklad, JKPOV, Dodal)
        Dim retVal As VELVALOR.DataTerminal.AddHistoryRecordResponse1 = Me.AddHistoryRecord(request)
        ' AddHistoryRecordResult is returned without inspection.
        Return retVal.AddHistoryRecordResult
    End Function
    
    ''' <summary>
    ''' The wrapper keeps its plain name, because the result type it carries is named differently,
    ''' without the _VarSymbol ending.
    ''' </summary>
    Private Function GetNeoShipPDFLabel_VarSymbol(ByVal request As VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolRequest) As VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The underscore and the VarSymbol ending have to stay exactly as written. The label
        ' operation keyed by IDExpedice uses the same stem with a different ending.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbol"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbolResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolRequest, VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' The label is selected by the String VarSymbol. ZebraLabel and GLS are two Booleans in
    ''' that order, and _Token comes last. The result type is shared with
    ''' GetNeoShipPDFLabel_IDExpedice.
    ''' </summary>
    Public Function GetNeoShipPDFLabel_VarSymbol(ByVal WebServicePassword As String, ByVal VarSymbol As String, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String) As VELVALOR.DataTerminal.GetNeoShipPDFLabelResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetNeoShipPDFLabel_VarSymbol
        ' _Token is handed over with each call and is not stored by this class, so every call has
        ' to supply it again, just like the password.
        Dim request As VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolRequest = New VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolRequest(WebServicePassword, VarSymbol, ZebraLabel, GLS, _Token)
        Dim retVal As VELVALOR.DataTerminal.GetNeoShipPDFLabel_VarSymbolResponse = Me.GetNeoShipPDFLabel_VarSymbol(request)
        ' The result property carries the _VarSymbol ending, while its type is shared with the
        ' IDExpedice variant.
        Return retVal.GetNeoShipPDFLabel_VarSymbolResult
    End Function
    
    ''' <summary>
    ''' The plain-named wrapper of the IDExpedice variant carries the shared label result type.
    ''' </summary>
    Private Function GetNeoShipPDFLabel_IDExpedice(ByVal request As VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceRequest) As VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceResponse
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The _IDExpedice ending, with its underscore, must stay as written to match the service
        ' and the protection entries.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpedice"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpediceResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceResponse = Me.Invoke(Of VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceRequest, VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceResponse)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This is the same call as above, but keyed by a Long IDExpedice instead of VarSymbol.
    ''' Both methods return GetNeoShipPDFLabelResponse.
    ''' </summary>
    Public Function GetNeoShipPDFLabel_IDExpedice(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal _Token As String) As VELVALOR.DataTerminal.GetNeoShipPDFLabelResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetNeoShipPDFLabel_IDExpedice
        ' Apart from the Long IDExpedice, the arguments match the VarSymbol variant position for
        ' position, so a caller can switch between the two by changing only the key.
        Dim request As VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceRequest = New VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceRequest(WebServicePassword, IDExpedice, ZebraLabel, GLS, _Token)
        Dim retVal As VELVALOR.DataTerminal.GetNeoShipPDFLabel_IDExpediceResponse = Me.GetNeoShipPDFLabel_IDExpedice(request)
        ' The result property carries the _IDExpedice ending but holds the same result type as the
        ' VarSymbol variant.
        Return retVal.GetNeoShipPDFLabel_IDExpediceResult
    End Function
    
    ''' <summary>
    ''' Returns the suffixed wrapper; the suffix applies because the result type already has the
    ''' plain name.
    ''' </summary>
    Private Function SendBalikDataToNeoShip(ByVal request As VELVALOR.DataTerminal.SendBalikDataToNeoShipRequest) As VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This action string is sent as one fixed text, and its incoming and outgoing pairs in
        ' addProtectionRequirements use the same stem.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShip"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShipResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.SendBalikDataToNeoShipRequest, VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes three Booleans by position: ZebraLabel, GLS and MnozstviRucne. Unlike the two
    ''' label methods, it takes no _Token.
    ''' </summary>
    Public Function SendBalikDataToNeoShip(ByVal WebServicePassword As String, ByVal IDExpedice As Long, ByVal ZebraLabel As Boolean, ByVal GLS As Boolean, ByVal MnozstviRucne As Boolean) As VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.SendBalikDataToNeoShip
        ' IDExpedice is a Long, the same type that the label method keyed by IDExpedice takes, so
        ' one value fits both calls.
        Dim request As VELVALOR.DataTerminal.SendBalikDataToNeoShipRequest = New VELVALOR.DataTerminal.SendBalikDataToNeoShipRequest(WebServicePassword, IDExpedice, ZebraLabel, GLS, MnozstviRucne)
        Dim retVal As VELVALOR.DataTerminal.SendBalikDataToNeoShipResponse1 = Me.SendBalikDataToNeoShip(request)
        ' The result is returned as received.
        Return retVal.SendBalikDataToNeoShipResult
    End Function
    
    ''' <summary>
    ''' Returns the GetBarCodeTypesResponse1 wrapper; the suffix applies because
    ''' GetBarCodeTypesResponse is the result type.
    ''' </summary>
    Private Function GetBarCodeTypes(ByVal request As VELVALOR.DataTerminal.GetBarCodeTypesRequest) As VELVALOR.DataTerminal.GetBarCodeTypesResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The capital C of Code is kept, since the case of each letter is part of the action text.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetBarCodeTypes"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetBarCodeTypesResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetBarCodeTypesResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetBarCodeTypesRequest, VELVALOR.DataTerminal.GetBarCodeTypesResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' This takes only the password, so every call asks for the same list.
    ''' </summary>
    Public Function GetBarCodeTypes(ByVal WebServicePassword As String) As VELVALOR.DataTerminal.GetBarCodeTypesResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetBarCodeTypes
        ' A new GetBarCodeTypesRequest is built on every call; no request object is kept or reused
        ' between calls.
        Dim request As VELVALOR.DataTerminal.GetBarCodeTypesRequest = New VELVALOR.DataTerminal.GetBarCodeTypesRequest(WebServicePassword)
        Dim retVal As VELVALOR.DataTerminal.GetBarCodeTypesResponse1 = Me.GetBarCodeTypes(request)
        ' GetBarCodeTypesResult is returned as received.
        Return retVal.GetBarCodeTypesResult
    End Function
    
    ''' <summary>
    ''' Returns the UpdateObjednavkaPolozkaBoxResponse1 wrapper to the public overload.
    ''' </summary>
    Private Function UpdateObjednavkaPolozkaBox(ByVal request As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxRequest) As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' The action writes Box in mixed case, while the public parameter is named BOX. The action
        ' follows the operation name, not the parameter name.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBox"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBoxResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxRequest, VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' IDPolozka and BOX are both Strings passed by position. Swapping them compiles.
    ''' </summary>
    Public Function UpdateObjednavkaPolozkaBox(ByVal WebServicePassword As String, ByVal IDPolozka As String, ByVal BOX As String) As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.UpdateObjednavkaPolozkaBox
        ' BOX is handed over as given, and an empty String is passed on like any other value.
        Dim request As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxRequest = New VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxRequest(WebServicePassword, IDPolozka, BOX)
        Dim retVal As VELVALOR.DataTerminal.UpdateObjednavkaPolozkaBoxResponse1 = Me.UpdateObjednavkaPolozkaBox(request)
        ' UpdateObjednavkaPolozkaBoxResult is returned without inspection.
        Return retVal.UpdateObjednavkaPolozkaBoxResult
    End Function
    
    ''' <summary>
    ''' Returns the GetObjednavkaPolozkyTextResponse1 wrapper; the suffix applies because
    ''' GetObjednavkyPolozkyTextResponse is the result type.
    ''' </summary>
    Private Function GetObjednavkaPolozkyText(ByVal request As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextRequest) As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse1
        Dim ctx As VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo = New VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).CFInvokeInfo
        ' This is the last operation in the class, and its action also forms the last pair in both
        ' blocks of addProtectionRequirements.
        ctx.Action = "http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyText"
        ctx.RequestIsWrapped = true
        ctx.ReplyAction = "http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyTextResponse"
        ctx.ResponseIsWrapped = true
        Dim retVal As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse1 = Me.Invoke(Of VELVALOR.DataTerminal.GetObjednavkaPolozkyTextRequest, VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse1)(ctx, request)
        Return retVal
    End Function
    
    ''' <summary>
    ''' OnlyGods is passed through unchanged as the third constructor argument, after the Long
    ''' IDDoklad.
    ''' </summary>
    Public Function GetObjednavkaPolozkyText(ByVal WebServicePassword As String, ByVal IDDoklad As Long, ByVal OnlyGods As Boolean) As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse Implements VELVALOR.DataTerminal.IAPSIWCFService.GetObjednavkaPolozkyText
        ' Both True and False for OnlyGods produce a request; this side does no filtering of its
        ' own, whatever the flag holds.
        Dim request As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextRequest = New VELVALOR.DataTerminal.GetObjednavkaPolozkyTextRequest(WebServicePassword, IDDoklad, OnlyGods)
        Dim retVal As VELVALOR.DataTerminal.GetObjednavkaPolozkyTextResponse1 = Me.GetObjednavkaPolozkyText(request)
        ' GetObjednavkaPolozkyTextResult is returned as received.
        Return retVal.GetObjednavkaPolozkyTextResult
    End Function
    
    ''' <summary>
    ''' The binding is SOAP 1.1 text in UTF-8 over HTTP. MessageVersion.Soap11 has no
    ''' WS-Addressing, so each call's action travels in the SOAPAction HTTP header and not
    ''' inside the envelope. Because addressing is None, addProtectionRequirements, if it gets
    ''' past its first check, takes the branch that covers outgoing messages with the single
    ''' wildcard entry.
    ''' </summary>
    Public Shared Function CreateDefaultBinding() As System.ServiceModel.Channels.Binding
        ' A new CustomBinding with an empty element list is built on each call, so a caller that
        ' changes the returned binding affects only the client built with that object.
        Dim result As System.ServiceModel.Channels.CustomBinding = New System.ServiceModel.Channels.CustomBinding
        ' The message version has to match what the endpoint speaks. MessageVersion.Soap12
        ' uses another envelope namespace and adds WS-Addressing 1.0 headers, so a SOAP 1.1
        ' endpoint would not accept those messages.
        result.Elements.Add(New System.ServiceModel.Channels.TextMessageEncodingBindingElement(System.ServiceModel.Channels.MessageVersion.Soap11, System.Text.Encoding.UTF8))
        ' The transport element is added last because a CustomBinding requires its transport
        ' element at the bottom of the stack. An element added after this line would make
        ' channel creation fail.
        result.Elements.Add(New System.ServiceModel.Channels.HttpTransportBindingElement)
        ' The binding is returned as the base type Binding, so code that needs its Elements list
        ' has to cast it back to CustomBinding.
        Return result
    End Function
    
    ''' <summary>
    ''' This fills the per-action signature and encryption lists for a secure message binding
    ''' and hands them to the client. Each call builds a new ChannelProtectionRequirements
    ''' object, so one client's lists never become part of another's.
    ''' </summary>
    Private Sub addProtectionRequirements(ByVal binding As System.ServiceModel.Channels.Binding)
        ' For bindings that IsSecureMessageBinding does not report as secure, nothing is added
        ' to Parameters and the client sends messages exactly as the binding produces them.
        If (VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).IsSecureMessageBinding(binding) = false) Then
            ' Returning here skips both the requirement lists and the final Parameters.Add, so no
            ' empty ChannelProtectionRequirements object is added.
            Return
        End If
        ' The object starts with empty part lists. The ApplyProtection calls below fill its four
        ' lists, incoming and outgoing, signature and encryption, before it is handed to
        ' Parameters.
        Dim requirements As System.ServiceModel.Security.ChannelProtectionRequirements = New System.ServiceModel.Security.ChannelProtectionRequirements
        ' The incoming lists are keyed by the request actions. Every operation appears twice,
        ' once for signature and once for encryption. If an operation is added to the client
        ' but not listed here, it gets no entry in either incoming list. Each action string
        ' has to be identical to the one set in that operation's private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTestData", requirements.IncomingSignatureParts, true)
        ' This is the same action as the line above, now for the incoming encryption list. Every
        ' operation in this block takes two consecutive lines in this order, signature first.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTestData", requirements.IncomingEncryptionParts, true)
        ' GetProductsInfo2 is listed with the s and the digit, as in the Action set by its private
        ' overload; the result type's different name plays no part here.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetProductsInfo2", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetProductsInfo2", requirements.IncomingEncryptionParts, true)
        ' This entry keeps the spelling without the i, matching the Action string sent by that
        ' operation.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditonsList", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditonsList", requirements.IncomingEncryptionParts, true)
        ' GetExpedition and GetExpeditionDetails are separate entries; the first text is a prefix
        ' of the second, but each entry is written as its own full action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpedition", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpedition", requirements.IncomingEncryptionParts, true)
        ' The GetExpeditionDetails pair matches the Action set in that operation's private
        ' overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionDetails", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionDetails", requirements.IncomingEncryptionParts, true)
        ' The Priprava and Baleni status updates each get their own pair, because each has its own
        ' action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatus", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatus", requirements.IncomingEncryptionParts, true)
        ' The Baleni text must match that private overload's Action exactly, letter for letter.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatus", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatus", requirements.IncomingEncryptionParts, true)
        ' The GetUserInfo pair is treated like every other: this block makes no distinction
        ' between reading and writing operations and passes true in every call.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetUserInfo", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetUserInfo", requirements.IncomingEncryptionParts, true)
        ' WriteCSVData is listed with the same capital letters as its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/WriteCSVData", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/WriteCSVData", requirements.IncomingEncryptionParts, true)
        ' The GetBaleni pair matches the Action in its private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBaleni", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBaleni", requirements.IncomingEncryptionParts, true)
        ' The nine request arguments of UpdateSkladRegal play no part in this entry; only the
        ' action text does.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateSkladRegal", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateSkladRegal", requirements.IncomingEncryptionParts, true)
        ' The pairs follow the order in which the operations appear above, so a missing pair can
        ' be found by comparing the two lists side by side.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTypyBaliku", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTypyBaliku", requirements.IncomingEncryptionParts, true)
        ' The Integer id of AddExpeditionBalik makes no difference to its entry; only the action
        ' text counts.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddExpeditionBalik", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddExpeditionBalik", requirements.IncomingEncryptionParts, true)
        ' The Prijemka, PredPrijemka and their Details and Objednavky variants each need their own
        ' entry, since their actions differ.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemka", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemka", requirements.IncomingEncryptionParts, true)
        ' The plain-named reply wrapper of GetPrijemkaObjednavky does not enter here; only the
        ' request action does.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavky", requirements.IncomingEncryptionParts, true)
        ' GetIdentifikaceZboziObjednavky is written with the same full text as its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavky", requirements.IncomingEncryptionParts, true)
        ' The next two pairs differ from this one and from each other by a single letter, y or a.
        ' A typo there would leave one of the three actions without an entry while the list still
        ' looks complete.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladBarva", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladBarva", requirements.IncomingEncryptionParts, true)
        ' The Polozky pair, with y, belongs to the method that sets the color for the items of a
        ' whole document by IDDoklad.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarva", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarva", requirements.IncomingEncryptionParts, true)
        ' The Polozka pair, with a, belongs to the method keyed by the String IDPolozka.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarva", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarva", requirements.IncomingEncryptionParts, true)
        ' The GetPrijemkaDetails pair has a PredPrijemka counterpart two pairs further down.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaDetails", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaDetails", requirements.IncomingEncryptionParts, true)
        ' GetPredPrijemka is listed with Pred inserted, as in its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemka", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemka", requirements.IncomingEncryptionParts, true)
        ' GetPredPrijemkaDetails closes the group of document reads keyed by IDDoklad.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetails", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetails", requirements.IncomingEncryptionParts, true)
        ' The three single-item KontrolaRucne actions follow, one pair each. They share a result
        ' type but not an action, so none of them can stand in for another here.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucne", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucne", requirements.IncomingEncryptionParts, true)
        ' The Prijemka item entry sits between its Expedice and PredPrijemka counterparts, in the
        ' same order as the methods above.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucne", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucne", requirements.IncomingEncryptionParts, true)
        ' The PredPrijemka item entry keeps the inserted Pred of its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucne", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucne", requirements.IncomingEncryptionParts, true)
        ' The three all-item actions start with Set rather than Update, and each has its own pair.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozky", requirements.IncomingEncryptionParts, true)
        ' The Prijemka all-item entry follows its Expedice counterpart, as the methods do.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozky", requirements.IncomingEncryptionParts, true)
        ' The PredPrijemka all-item entry keeps the inserted Pred of its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozky", requirements.IncomingEncryptionParts, true)
        ' ClearPredPrijemkaData is listed with the capital P of the action, not the lowercase p of
        ' the result type.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaData", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaData", requirements.IncomingEncryptionParts, true)
        ' UpdatePredPrijemkaPolozka is a shorter text than the KontrolaRucne action with the same
        ' start and is a separate entry.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozka", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozka", requirements.IncomingEncryptionParts, true)
        ' GetBalikyStitky keeps the y of the action; the result type's spelling without it does
        ' not matter here.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBalikyStitky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBalikyStitky", requirements.IncomingEncryptionParts, true)
        ' The GetInventura pair matches the Action set in its private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetInventura", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetInventura", requirements.IncomingEncryptionParts, true)
        ' The DeleteExpeditionBaliky pair matches the Action set in its private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/DeleteExpeditionBaliky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/DeleteExpeditionBaliky", requirements.IncomingEncryptionParts, true)
        ' GetExpeditionBaliky is spelled with Expedition, as in its action, not with the Expedice
        ' of its result type.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionBaliky", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionBaliky", requirements.IncomingEncryptionParts, true)
        ' The AddHistoryRecord pair matches the Action set in its private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddHistoryRecord", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddHistoryRecord", requirements.IncomingEncryptionParts, true)
        ' This pair is for the label action keyed by VarSymbol, with its underscore kept.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbol", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbol", requirements.IncomingEncryptionParts, true)
        ' This pair is for the label action keyed by IDExpedice, with its underscore kept.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpedice", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpedice", requirements.IncomingEncryptionParts, true)
        ' This pair belongs to the SendBalikData operation and matches the Action set in its
        ' private overload.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShip", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShip", requirements.IncomingEncryptionParts, true)
        ' GetBarCodeTypes is listed with the capital C of its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBarCodeTypes", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBarCodeTypes", requirements.IncomingEncryptionParts, true)
        ' UpdateObjednavkaPolozkaBox is listed with the mixed-case Box of its Action.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBox", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBox", requirements.IncomingEncryptionParts, true)
        ' GetObjednavkaPolozkyText is the last of the 41 pairs in this block; an operation added
        ' to the class would need its pair after it.
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyText", requirements.IncomingSignatureParts, true)
        VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyText", requirements.IncomingEncryptionParts, true)
        ' The outgoing lists depend on addressing. Without WS-Addressing, which is the case
        ' for the Soap11 default binding, one wildcard entry stands in for all actions. With
        ' addressing, every reply action is listed by name.
        If (binding.MessageVersion.Addressing Is System.ServiceModel.Channels.AddressingVersion.None) Then
            ' The wildcard "*" covers every action, so operations added later are included in
            ' this branch without further edits.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("*", requirements.OutgoingSignatureParts, true)
            ' With the wildcard, each outgoing list holds exactly one entry, however many
            ' operations the client has.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("*", requirements.OutgoingEncryptionParts, true)
        Else
            ' This block mirrors the incoming block pair for pair, using each operation's
            ' ReplyAction. The two blocks must be kept in step when operations are added or
            ' renamed.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTestDataResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTestDataResponse", requirements.OutgoingEncryptionParts, true)
            ' GetProductsInfo2Response is the reply action text here. It happens to equal the
            ' wrapper type's name, but only the text counts in this list.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetProductsInfo2Response", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetProductsInfo2Response", requirements.OutgoingEncryptionParts, true)
            ' The reply action for GetExpeditonsList keeps the spelling without the i.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditonsListResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditonsListResponse", requirements.OutgoingEncryptionParts, true)
            ' GetExpeditionResponse here is the reply action, the same string that is set as
            ' ReplyAction in that operation's private overload.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionDetailsResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionDetailsResponse", requirements.OutgoingEncryptionParts, true)
            ' Each entry in this block is the request action plus Response, so it follows from the
            ' incoming one: UpdateExpeditionPripravaStatus gives
            ' UpdateExpeditionPripravaStatusResponse.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatusResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionPripravaStatusResponse", requirements.OutgoingEncryptionParts, true)
            ' The Baleni reply action is listed apart from the Priprava one, as the request
            ' actions are.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatusResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpeditionBaleniStatusResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetUserInfoResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetUserInfoResponse", requirements.OutgoingEncryptionParts, true)
            ' WriteCSVDataResponse is the reply action of WriteCSVData, with the same capital
            ' letters.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/WriteCSVDataResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/WriteCSVDataResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBaleniResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBaleniResponse", requirements.OutgoingEncryptionParts, true)
            ' UpdateSkladRegalResponse follows the same pattern: the request action with Response
            ' appended.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateSkladRegalResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateSkladRegalResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTypyBalikuResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetTypyBalikuResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddExpeditionBalikResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddExpeditionBalikResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaResponse", requirements.OutgoingEncryptionParts, true)
            ' GetPrijemkaObjednavkyResponse is the reply action; the result type
            ' GetObjednavkyResponse appears in neither block.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaObjednavkyResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetIdentifikaceZboziObjednavkyResponse", requirements.OutgoingEncryptionParts, true)
            ' The three color reply actions follow, with the same one-letter differences, y or a,
            ' as their request actions.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladBarvaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladBarvaResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarvaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkyBarvaResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarvaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetDokladPolozkaBarvaResponse", requirements.OutgoingEncryptionParts, true)
            ' GetPrijemkaDetailsResponse is the reply action set in that operation's private
            ' overload.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaDetailsResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPrijemkaDetailsResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetailsResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetPredPrijemkaDetailsResponse", requirements.OutgoingEncryptionParts, true)
            ' The reply actions of the three single-item KontrolaRucne operations follow; they
            ' differ from each other as their request actions do.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucneResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateExpedicePolozkaKontrolaRucneResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucneResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePrijemkaPolozkaKontrolaRucneResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucneResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaKontrolaRucneResponse", requirements.OutgoingEncryptionParts, true)
            ' The three all-item reply actions keep the Set prefix of their request actions.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetExpediceKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPrijemkaKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SetPredPrijemkaKontrolaRucneVsechnyPolozkyResponse", requirements.OutgoingEncryptionParts, true)
            ' ClearPredPrijemkaDataResponse keeps the capital P, as in the ReplyAction of that
            ' private overload.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaDataResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/ClearPredPrijemkaDataResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdatePredPrijemkaPolozkaResponse", requirements.OutgoingEncryptionParts, true)
            ' GetBalikyStitkyResponse, with the y, is the reply action; the result type spelled
            ' without the y does not enter here.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBalikyStitkyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBalikyStitkyResponse", requirements.OutgoingEncryptionParts, true)
            ' GetInventuraResponse is the reply action set in that operation's private overload.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetInventuraResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetInventuraResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/DeleteExpeditionBalikyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/DeleteExpeditionBalikyResponse", requirements.OutgoingEncryptionParts, true)
            ' GetExpeditionBalikyResponse uses Expedition, as its ReplyAction does.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionBalikyResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetExpeditionBalikyResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddHistoryRecordResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/AddHistoryRecordResponse", requirements.OutgoingEncryptionParts, true)
            ' This is the reply action of the label operation keyed by VarSymbol, with the
            ' underscore kept.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbolResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_VarSymbolResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpediceResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetNeoShipPDFLabel_IDExpediceResponse", requirements.OutgoingEncryptionParts, true)
            ' This is the reply action of the SendBalikData operation, the request action with
            ' Response appended.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShipResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/SendBalikDataToNeoShipResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBarCodeTypesResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetBarCodeTypesResponse", requirements.OutgoingEncryptionParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBoxResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/UpdateObjednavkaPolozkaBoxResponse", requirements.OutgoingEncryptionParts, true)
            ' This is the last reply action pair. With it, the outgoing lists name the same 41
            ' operations as the incoming lists, one reply action each.
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyTextResponse", requirements.OutgoingSignatureParts, true)
            VELVALOR.DataTerminal.Microsoft.Tools.ServiceModel.CFClientBase(Of VELVALOR.DataTerminal.IAPSIWCFService).ApplyProtection("http://tempuri.org/IAPSIWCFService/GetObjednavkaPolozkyTextResponse", requirements.OutgoingEncryptionParts, true)
        End If
        ' The requirements are added once, after both lists are complete. This line is reached
        ' only for bindings that passed the check at the start of this method.
        Me.Parameters.Add(requirements)
    End Sub
End Class
