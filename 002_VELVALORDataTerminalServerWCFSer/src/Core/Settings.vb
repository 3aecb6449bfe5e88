Namespace Global.VELVALOR.DataTerminal.Server.Core.Settings
    ''' <summary>
    ''' Server settings, read from config.cfg beside the program. The initial values are the
    ''' defaults for an absent attribute, a missing file or an unreadable one.
    ''' </summary>
    Public Class AppSettings
        Public Property Debug As Boolean = False
        Public Property WebServicePassword As String = ""
        Public Property VELVALORConnectionString As String = ""
        Public Property VELVALORDataFolder As String = ""
        Public Property APSICSVExportFolder As String = WCFService.My.Application.Info.DirectoryPath
        Public Property NeoShipDefaultStatZkratka As String = "CZ"
        Public Property ListenIPAdress As String = "127.0.0.1"
        Public Property ListenTCPPort As Integer = 8181
        Public Property NeoShipURL As String = ""
        Public Property NeoShipUserName As String = ""
        Public Property NeoShipPassword As String = ""
    End Class

    ''' <summary>
    ''' Reads config.cfg (root VELVALOR.DataTerminal.Server, one Settings element with one attribute
    ''' per setting) from the program's folder. The loader never throws: a missing file, malformed
    ''' XML, a missing root or Settings element, or a value that will not convert give a full set
    ''' of defaults.
    ''' </summary>
    Public Class UI
        Public Shared Function LoadAppSettings() As AppSettings
            Dim oXmlDoc As New System.Xml.XmlDocument
            Try
                Dim sSoubor As String = IO.Path.Combine(WCFService.My.Application.Info.DirectoryPath, "config.cfg")
                If Not IO.File.Exists(sSoubor) Then Return New AppSettings
                oXmlDoc.Load(sSoubor)
                Dim oSettings As System.Xml.XmlNode = oXmlDoc.SelectSingleNode("VELVALOR.DataTerminal.Server").SelectSingleNode("Settings")
                ' An absent attribute keeps the default passed in.
                Dim Hodnota = Function(sNazev As String, sVychozi As Object) As String
                                  If oSettings.Attributes.ItemOf(sNazev) IsNot Nothing Then Return oSettings.Attributes.ItemOf(sNazev).Value
                                  Return CStr(sVychozi)
                              End Function
                Dim oApp As New AppSettings
                With oApp
                    .Debug = CBool(Hodnota("Debug", .Debug))
                    .WebServicePassword = Hodnota("WebServicePassword", .WebServicePassword)
                    .VELVALORConnectionString = Hodnota("VELVALORConnectionString", .VELVALORConnectionString)
                    .VELVALORDataFolder = Hodnota("VELVALORDataFolder", .VELVALORDataFolder)
                    ' A relative export folder is taken from the program's folder.
                    .APSICSVExportFolder = IO.Path.Combine(WCFService.My.Application.Info.DirectoryPath, Hodnota("APSICSVExportFolder", .APSICSVExportFolder))
                    .NeoShipDefaultStatZkratka = Hodnota("NeoShipDefaultStatZkratka", .NeoShipDefaultStatZkratka)
                    .ListenIPAdress = Hodnota("ListenIPAdress", .ListenIPAdress)
                    .ListenTCPPort = CInt(Hodnota("ListenTCPPort", .ListenTCPPort))
                    .NeoShipURL = Hodnota("NeoShipURL", .NeoShipURL)
                    .NeoShipUserName = Hodnota("NeoShipUserName", .NeoShipUserName)
                    .NeoShipPassword = Hodnota("NeoShipPassword", .NeoShipPassword)
                End With
                Return oApp
            Catch ex As Exception
                Return New AppSettings
            End Try
        End Function
    End Class
End Namespace
