' Stand-in for the NeoShip parcel carrier's API server: starts NeoShipServer on http://127.0.0.1:<port>/api/.
' NeoShip.cfg beside the program gives the port and the log-in it accepts; the arguments [port [username password]] override it.
Module Program

    Sub Main(args As String())
        Dim Port As Integer = 8282, UserName As String = "", Password As String = ""
        Try
            Dim Nastaveni = XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "NeoShip.cfg")).Root.Element("Settings")
            Port = CInt(Nastaveni.@Port) : UserName = Nastaveni.@UserName : Password = Nastaveni.@Password
        Catch ex As Exception
            Console.WriteLine("NeoShip.cfg not read: " & ex.Message)
        End Try
        If args.Length > 0 Then Port = CInt(args(0))
        If args.Length > 2 Then UserName = args(1) : Password = args(2)

        Dim Server As New NeoShipServer("http://127.0.0.1:" & Port & "/api/", UserName, Password)
        Server.Start()
        Console.WriteLine("NeoShip stand-in listening on http://127.0.0.1:" & Port & "/api/")
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub

End Module
