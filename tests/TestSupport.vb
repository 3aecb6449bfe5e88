Imports System.ServiceModel
Imports VELVALOR.DataTerminal.Server.WCFService

''' <summary>
''' Shared test support: the server's config.cfg written where its settings loader reads it, a
''' ServiceHost of APSIWCFService on a free loopback port, and a channel that calls it over
''' BasicHttpBinding (SOAP 1.1 over HTTP) as the terminal does.
''' </summary>
Public Module TestSupport
    Public Const Heslo As String = "test-heslo"

    ''' <summary>
    ''' The running program's folder (My.Application.Info.DirectoryPath of the server): the server
    ''' reads config.cfg from it, writes its logs there and resolves a relative Data Source against it.
    ''' tests/run starts xunit.console from the test output folder, so this is that folder.
    ''' </summary>
    Public Function SlozkaProgramu() As String
        Return IO.Path.GetDirectoryName(If(Reflection.Assembly.GetEntryAssembly(), GetType(APSIWCFService).Assembly).Location)
    End Function

    Public Function VolnyPort() As Integer
        Dim l As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        l.Start()
        VolnyPort = CType(l.LocalEndpoint, Net.IPEndPoint).Port
        l.Stop()
    End Function

    ''' <summary>
    ''' Writes config.cfg with the test password, 127.0.0.1 and Port. Atributy adds further settings
    ''' as XML attributes, e.g. "VELVALORConnectionString=""Data Source=test.db""".
    ''' </summary>
    Public Sub ZapisConfig(Port As Integer, Optional Atributy As String = "")
        IO.File.WriteAllText(IO.Path.Combine(SlozkaProgramu(), "config.cfg"),
            "<VELVALOR.DataTerminal.Server><Settings WebServicePassword=""" & Heslo & """ ListenIPAdress=""127.0.0.1"" ListenTCPPort=""" & Port & """ " & Atributy & " /></VELVALOR.DataTerminal.Server>")
    End Sub

    Public Function Vazba() As BasicHttpBinding
        Return New BasicHttpBinding With {.MaxReceivedMessageSize = Int32.MaxValue, .MaxBufferSize = Int32.MaxValue}
    End Function
End Module

''' <summary>
''' A ServiceHost of APSIWCFService at http://127.0.0.1:port/APSIWCFService/ set up as 003's frmMain
''' sets it up, with a config.cfg written first; Sluzba calls it. Dispose closes both.
''' </summary>
Public Class TestServer
    Implements IDisposable
    Public ReadOnly Host As ServiceHost
    Public ReadOnly Adresa As Uri
    Public ReadOnly Sluzba As IAPSIWCFService

    Public Sub New(Optional Atributy As String = "")
        Dim Port = VolnyPort()
        ZapisConfig(Port, Atributy)
        Adresa = New Uri("http://127.0.0.1:" & Port & "/APSIWCFService/")
        Host = New ServiceHost(GetType(APSIWCFService), Adresa)
        Host.AddServiceEndpoint(GetType(IAPSIWCFService), Vazba(), "")
        Host.Open()
        Sluzba = New ChannelFactory(Of IAPSIWCFService)(Vazba(), New EndpointAddress(Adresa)).CreateChannel()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        CType(Sluzba, ICommunicationObject).Abort()
        Host.Close()
    End Sub
End Class
