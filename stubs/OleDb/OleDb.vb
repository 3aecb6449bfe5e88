' Stands in for System.Data.OleDb and the Visual FoxPro OLE DB provider behind it (a Windows DLL; Mono's own
' OleDb is not implemented). Only the members the service calls; the SQL is handed on to SQLite through
' Mono.Data.Sqlite. The Data Source of the connection string names the SQLite file (a relative path is taken
' from the program's folder); a missing file is created from the embedded schema.sql and sample.sql.
Imports System.IO
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Enum OleDbType
        [Boolean] = 11
        BSTR = 8
        [Char] = 129
        DBTimeStamp = 135
        [Decimal] = 14
        [Double] = 5
        [Integer] = 3
        VarChar = 200
    End Enum

    Friend Class OleDbConnection
        Private Shared ReadOnly CreateLock As New Object
        Private ReadOnly iFile As String
        Friend Sqlite As SqliteConnection

        Public Sub New(connectionString As String)
            Dim b As New Common.DbConnectionStringBuilder With {.ConnectionString = connectionString}
            If b.ContainsKey("Data Source") Then iFile = Path.Combine(Global.VELVALOR.DataTerminal.Server.WCFService.My.Application.Info.DirectoryPath, CStr(b("Data Source")))
        End Sub

        Public Sub Open()
            If String.IsNullOrEmpty(iFile) Then Throw New InvalidOperationException("The connection string names no Data Source.")
            SyncLock CreateLock
                If Not File.Exists(iFile) Then Create()
            End SyncLock
            ' Every connection must say WAL, or opening one resets the journal mode while another reads.
            Sqlite = New SqliteConnection("Data Source=" & iFile & ";Journal Mode=WAL;Default Timeout=30;FailIfMissing=True")
            Sqlite.Open()
        End Sub

        ''' <summary>
        ''' Builds the database beside the real name from schema.sql and sample.sql, then moves it in place.
        ''' </summary>
        Private Sub Create()
            Dim tmp As String = iFile & ".new"
            If File.Exists(tmp) Then File.Delete(tmp)
            Using cn As New SqliteConnection("Data Source=" & tmp)
                cn.Open()
                For Each name In {"schema.sql", "sample.sql"}
                    Using rs As New StreamReader(GetType(OleDbConnection).Assembly.GetManifestResourceStream(name)), cm As New SqliteCommand(rs.ReadToEnd, cn)
                        cm.ExecuteNonQuery()
                    End Using
                Next
            End Using
            File.Move(tmp, iFile)
        End Sub

        Public Sub Close()
            If Sqlite IsNot Nothing Then Sqlite.Close()
        End Sub
    End Class

    Friend Class OleDbTransaction
        Public Sub Dispose()
        End Sub
    End Class

    Friend Class OleDbParameter
        Friend Type As OleDbType
        Public Property Value As Object

        ''' <summary>
        ''' The value in the .NET type SQLite stores for the OLE DB type; Nothing goes in as NULL.
        ''' </summary>
        Friend Function Converted() As Object
            If Value Is Nothing OrElse Value Is DBNull.Value Then Return DBNull.Value
            Select Case Type
                Case OleDbType.Integer : Return CLng(Value)
                Case OleDbType.Double : Return CDbl(Value)
                Case OleDbType.Decimal : Return CDec(Value)
                Case OleDbType.Boolean : Return CBool(Value)
                Case OleDbType.DBTimeStamp : Return CDate(Value)
                Case Else : Return CStr(Value)
            End Select
        End Function
    End Class

    Friend Class OleDbParameterCollection
        Friend ReadOnly Items As New List(Of OleDbParameter)

        Public Function Add(name As String, type As OleDbType) As OleDbParameter
            Dim p As New OleDbParameter With {.Type = type}
            Items.Add(p)
            Return p
        End Function

        Public Function AddWithValue(name As String, value As Object) As OleDbParameter
            Dim p As New OleDbParameter With {.Type = OleDbType.VarChar, .Value = value}
            Items.Add(p)
            Return p
        End Function
    End Class

    Friend Class OleDbDataReader
        Private ReadOnly iCommand As SqliteCommand
        Private ReadOnly iReader As SqliteDataReader

        Friend Sub New(command As SqliteCommand)
            iCommand = command
            iReader = command.ExecuteReader()
        End Sub

        Public Function Read() As Boolean
            Return iReader.Read()
        End Function

        Default Public ReadOnly Property Item(name As String) As Object
            Get
                Return iReader(name)
            End Get
        End Property

        Public Sub Close()
            iReader.Close()
            iCommand.Dispose()
        End Sub
    End Class

    Friend Class OleDbCommand
        Public Property Connection As OleDbConnection
        Public Property CommandText As String
        Public ReadOnly Property Parameters As New OleDbParameterCollection
        Public ReadOnly Property Transaction As OleDbTransaction

        ''' <summary>
        ''' FoxPro's SELECT TOP n and NVL() in SQLite's words; the rest of the SQL goes as written,
        ''' the ? parameters bound in order.
        ''' </summary>
        Private Function Prepare() As SqliteCommand
            If String.IsNullOrWhiteSpace(CommandText) Then Throw New InvalidOperationException("The command text has not been set.")
            If Connection Is Nothing Then Throw New InvalidOperationException("The command has no open connection.")
            Dim sql As String = Regex.Replace(CommandText, "\bNVL\s*\(", "IFNULL(", RegexOptions.IgnoreCase)
            Dim top As Match = Regex.Match(sql, "^\s*SELECT\s+TOP\s+(\d+)\s", RegexOptions.IgnoreCase)
            If top.Success Then sql = "SELECT " & sql.Substring(top.Length) & " LIMIT " & top.Groups(1).Value
            Dim cm As New SqliteCommand(sql, Connection.Sqlite)
            For Each p In Parameters.Items
                cm.Parameters.Add(New SqliteParameter With {.Value = p.Converted()})
            Next
            Return cm
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Prepare())
        End Function

        Public Function ExecuteNonQuery() As Integer
            Using cm = Prepare()
                Return cm.ExecuteNonQuery()
            End Using
        End Function

        Public Function ExecuteScalar() As Object
            Using cm = Prepare()
                Return cm.ExecuteScalar()
            End Using
        End Function

        Public Sub Dispose()
        End Sub
    End Class

End Namespace
