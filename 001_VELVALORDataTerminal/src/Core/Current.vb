Namespace Core
''' <summary>
''' The program's state shared by all screens: devices, settings and the service client.
''' </summary>
Public Class Current
    Public Shared SymbolAudio As Symbol.Audio.StandardAudio
    Public Shared ApplicationPath As String
    Public Shared AppSettings As Settings.AppSettings
    Public Shared ZebraSettings As Settings.ZebraSettings
    Public Shared DeviceSerialNumber As String
    Public Shared BarCodeScanner As Hardware.Scanner
    Public Shared WebService As IAPSIWCFService
    ''' <summary>
    ''' The part of each scanned code that screens read as BarCodeData.Modified (1-based start,
    ''' length); 0 and 0 take the whole code.
    ''' </summary>
    Public Shared BarCodeStartPosition As Integer
    Public Shared BarCodeLength As Integer
End Class
End Namespace
