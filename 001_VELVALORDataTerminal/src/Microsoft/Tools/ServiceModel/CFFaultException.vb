' Wraps a fault text in a CommunicationException: the constructor stores it for the FaultMessage
' property only, so the base Message stays default.
Imports System.ServiceModel

Namespace Microsoft.Tools.ServiceModel
    Public Class CFFaultException
        Inherits CommunicationException
        Private _faultMessage As String

        Public Sub New(ByVal faultMessage As String)
            _faultMessage = faultMessage
        End Sub

        Public ReadOnly Property FaultMessage() As String
            Get
                Return _faultMessage
            End Get
        End Property
    End Class

End Namespace
