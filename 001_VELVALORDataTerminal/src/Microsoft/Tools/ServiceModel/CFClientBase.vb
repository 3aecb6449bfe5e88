Imports System.ServiceModel
Imports System.ServiceModel.Channels
Imports System.Xml.Serialization

Namespace Microsoft.Tools.ServiceModel
    ''' <summary>
    ''' Base of the generated clients: each call is one SOAP message whose body, the wrapped request
    ''' or reply, is written and read with XmlSerializer, sent through a request channel of the
    ''' binding to the remote address.
    ''' </summary>
    Public MustInherit Class CFClientBase(Of TChannel As Class)
        Protected Parameters As New BindingParameterCollection
        Private ReadOnly binding As Binding
        Private ReadOnly remoteAddress As EndpointAddress
        Private factory As IChannelFactory(Of IRequestChannel)

        Public Class CFInvokeInfo
            Public Action As String
            Public ReplyAction As String
            Public RequestIsWrapped As Boolean
            Public ResponseIsWrapped As Boolean
        End Class

        ''' <summary>
        ''' Writes the request object, the XmlRoot element of its class, as the message body.
        ''' </summary>
        Private Class CFBodyWriter
            Inherits BodyWriter
            Private ReadOnly body As Object

            Public Sub New(ByVal body As Object)
                MyBase.New(True)
                Me.body = body
            End Sub

            Protected Overrides Sub OnWriteBodyContents(ByVal writer As System.Xml.XmlDictionaryWriter)
                Dim serializer As New XmlSerializer(body.GetType)
                serializer.Serialize(writer, body)
            End Sub
        End Class

        Protected Sub New(ByVal binding As Binding, ByVal remoteAddress As EndpointAddress)
            Me.binding = binding
            Me.remoteAddress = remoteAddress
        End Sub

        ''' <summary>
        ''' Sends one request and returns the reply. A SOAP fault becomes a CFFaultException holding
        ''' the fault's XML; transport errors reach the caller as they are.
        ''' </summary>
        Protected Function Invoke(Of TREQUEST, TRESPONSE)(ByVal info As CFInvokeInfo, ByVal request As TREQUEST) As TRESPONSE
            SyncLock Parameters
                If factory Is Nothing Then
                    factory = binding.BuildChannelFactory(Of IRequestChannel)(Parameters)
                    factory.Open()
                End If
            End SyncLock
            ' Mono's HTTP transport continues its own work on the caller's SynchronizationContext;
            ' on the UI thread, which waits here for the reply, that work would never run.
            Dim context As Threading.SynchronizationContext = Threading.SynchronizationContext.Current
            Threading.SynchronizationContext.SetSynchronizationContext(Nothing)
            Dim channel As IRequestChannel = factory.CreateChannel(remoteAddress)
            Try
                channel.Open()
                Dim msg As Message = Message.CreateMessage(binding.MessageVersion, info.Action, New CFBodyWriter(request))
                Using reply As Message = channel.Request(msg)
                    If reply.IsFault Then Throw New CFFaultException(reply.GetReaderAtBodyContents.ReadOuterXml)
                    Return CType(New XmlSerializer(GetType(TRESPONSE)).Deserialize(reply.GetReaderAtBodyContents), TRESPONSE)
                End Using
            Finally
                channel.Close()
                Threading.SynchronizationContext.SetSynchronizationContext(context)
            End Try
        End Function

        ''' <summary>
        ''' True when the binding secures its messages itself (it holds a security element).
        ''' </summary>
        Public Shared Function IsSecureMessageBinding(ByVal binding As Binding) As Boolean
            Return binding.CreateBindingElements.Find(Of SecurityBindingElement)() IsNot Nothing
        End Function

        ''' <summary>
        ''' Adds the body of the messages with this action to the parts to sign or encrypt.
        ''' </summary>
        Public Shared Sub ApplyProtection(ByVal action As String, ByVal parts As System.ServiceModel.Security.ScopedMessagePartSpecification, ByVal protection As Boolean)
            If protection Then parts.AddParts(New System.ServiceModel.Security.MessagePartSpecification(True), action)
        End Sub
    End Class
End Namespace
