' Plays short feedback sounds: PlayWavTone picks one of three wave files in the application folder
' by SoundType, and PlaySystemTone makes one of two fixed Current.SymbolAudio.PlayAudio calls by
' SystemSoundType. Both wait 200 ms afterwards and swallow every exception, so a sound failure
' never reaches the caller.
Imports Symbol

Namespace Core.Hardware
Public Class Sound

    Public Enum SoundType
        OK = 1
        [Error] = 2
        [Select] = 3
    End Enum

    Public Enum SystemSoundType
        Success = 1
        Failure = 2
    End Enum


    Public Shared Sub PlayWavTone(ByVal ToneType As SoundType)
        Try
            Select Case ToneType
                Case SoundType.OK
                    Current.SymbolAudio.PlayWaveFile(Current.ApplicationPath & "\ok.wav")
                Case SoundType.Error
                    Current.SymbolAudio.PlayWaveFile(Current.ApplicationPath & "\error.wav")
                Case SoundType.Select
                    Current.SymbolAudio.PlayWaveFile(Current.ApplicationPath & "\select.wav")
            End Select
            ' If playback throws, this sleep is skipped; a SoundType outside the three cases plays
            ' nothing but still waits.
            System.Threading.Thread.Sleep(200)
        Catch
        End Try
    End Sub
    Public Shared Sub PlaySystemTone(ByVal ToneType As SystemSoundType)
        Try
            Select Case ToneType
                Case SystemSoundType.Success
                    Current.SymbolAudio.PlayAudio(300, 2670)
                Case Else
                    Current.SymbolAudio.PlayAudio(400, 350)
            End Select
            System.Threading.Thread.Sleep(200)
        Catch
        End Try
    End Sub
End Class
End Namespace
