' Stands in for Symbol.ResourceCoordination of the Symbol (Zebra) mobile device SDK: the terminal's
' identity. The electronic serial number here is the name of the machine.
Namespace Symbol.ResourceCoordination
    Public Class TerminalInfo
        Public ReadOnly Property ESN As String
            Get
                Return Environment.MachineName
            End Get
        End Property
    End Class
End Namespace
