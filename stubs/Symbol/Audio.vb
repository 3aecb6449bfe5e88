' Stands in for Symbol.Audio of the Symbol (Zebra) mobile device SDK: the terminal's loudspeaker.
' This machine has one plain audio device and plays nothing; a missing wave file fails as on the device.
Namespace Symbol.Audio
    Public Class Device
        Public Shared ReadOnly AvailableDevices() As Device = {New Device}
    End Class

    Public Class StandardAudio
        Implements IDisposable
        Private iDevice As Device

        Public Sub New(ByVal device As Device)
            iDevice = device
        End Sub

        Public Sub PlayWaveFile(ByVal fileName As String)
            If Not IO.File.Exists(fileName) Then Throw New IO.FileNotFoundException("Wave file not found", fileName)
        End Sub

        Public Sub PlayAudio(ByVal duration As Integer, ByVal frequency As Integer)
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            iDevice = Nothing
        End Sub
    End Class
End Namespace
