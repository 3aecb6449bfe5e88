' Each call appends one timestamped line to a daily text file in the application folder, named
' Debug_ or Error_ followed by the date as ddMMyyyy and a .txt extension. ErrorLogger also writes
' the Funkce name inside the brackets. Each function returns the file path on success, or the
' exception text if opening or writing fails.
Imports System.IO

Public Class Debug

    Public Shared Function DebugLogger(ByVal Text As String)
        Dim outFile As StreamWriter = Nothing
        Dim Adresar As String = My.Application.Info.DirectoryPath
        Dim Nazev As String = "Debug_" & Date.Now.Date.ToString("ddMMyyyy") & ".txt"

        Dim NazevSoubour As String = Path.Combine(Adresar, Nazev)

        Try
            outFile = New StreamWriter(NazevSoubour, True)

            outFile.WriteLine("[" & Date.Now.ToString("dd.MM.yy HH:mm:ss") & "] " & Text)

            Return NazevSoubour

        Catch ex As Exception
            Return ex.ToString
        Finally
            ' If the StreamWriter constructor threw, outFile is still Nothing. The empty Catch
            ' blocks absorb the resulting exception, so the value returned by the Catch stands.
            Try
                outFile.Close()
            Catch
            End Try

            Try
                outFile.Dispose()
            Catch
            End Try
        End Try

    End Function

    Public Shared Function ErrorLogger(ByVal Funkce As String, ByVal Text As String)
        Dim outFile As StreamWriter = Nothing
        Dim Adresar As String = My.Application.Info.DirectoryPath
        Dim Nazev As String = "Error_" & Date.Now.Date.ToString("ddMMyyyy") & ".txt"

        Dim NazevSoubour As String = Path.Combine(Adresar, Nazev)

        Try
            outFile = New StreamWriter(NazevSoubour, True)

            outFile.WriteLine("[" & Funkce & " - " & Date.Now.ToString("dd.MM.yy HH:mm:ss") & "] " & Text)

            Return NazevSoubour

        Catch ex As Exception
            Return ex.ToString
        Finally
            Try
                outFile.Close()
            Catch
            End Try

            Try
                outFile.Dispose()
            Catch
            End Try
        End Try

    End Function
End Class
