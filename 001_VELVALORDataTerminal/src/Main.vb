''' <summary>
''' Starts the terminal application. It fills the shared Core.Current state with the first audio
''' device, the program folder, both settings objects, the device serial number and an initialized
''' scanner. It then registers Ctrl+0 as a hot key and runs frmMain. HotKeyPress opens the barcode
''' type selection dialog only when user defined barcodes are enabled in the app settings. Any
''' exception in either method reaches Core.Error.Show as text.
''' </summary>
Public Class Main
    <MTAThread()> _
    Public Shared Sub Main()
        'nactu nastaveni
        Try
            ' Takes the first audio device; if the device list is empty, the index throws and the
            ' Catch below reports it.
            Core.Current.SymbolAudio = New Symbol.Audio.StandardAudio(Symbol.Audio.Device.AvailableDevices(0))
            Core.Current.ApplicationPath = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location)
            Core.Current.AppSettings = Core.Settings.UI.LoadAppSettings()
            Core.Current.ZebraSettings = Core.Settings.UI.LoadZebraSettings()
            Dim ti As New Symbol.ResourceCoordination.TerminalInfo()
            Core.Current.DeviceSerialNumber = ti.ESN
            Core.Current.BarCodeScanner = New Core.Hardware.Scanner
            Core.Current.BarCodeScanner.InitSymbology()
            Dim hk As New Core.HotKeys.HotKeys
            hk.Register(System.Windows.Forms.Keys.D0, Core.HotKeys.HotKeys.KeyModifiers.Control)
            AddHandler hk.KeyPressed, AddressOf HotKeyPress
            System.Windows.Forms.Application.Run(frmMain)
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try
    End Sub

    Public Shared Sub HotKeyPress(ByVal key As System.Windows.Forms.Keys)
        Try

            Select Case key
                Case System.Windows.Forms.Keys.D0
                    'Nastaveni
                    If Core.Current.AppSettings.EnableUserDefinedBarCodes = True Then
                        Dim frm As New Core.Forms.frmSelectUserDefinedBarCodeTypes
                        frm.TopMost = True
                        frm.ShowDialog()
                        frm.TopMost = False
                        ' ShowDialog does not dispose a form when it closes, so it is disposed
                        ' explicitly here.
                        frm.Dispose()
                    End If
            End Select
        Catch ex As Exception
            Core.Error.Show(ex.ToString)
        End Try
    End Sub
End Class
