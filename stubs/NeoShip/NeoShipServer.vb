' Stand-in for the NeoShip parcel carrier's HTTP API (V2), with only what APSIWCFService calls, all kept in memory:
'   POST login_check {username, password}           -> {token, refresh_token} or 401 {code, message}
'   POST package/{shipper_id} (Bearer token)         -> {id, reference_number} or 400 {field: [messages]}
'   POST package/sticker (Bearer token)              -> {labels: base64 PDF} or 404 when no package has those reference_numbers
'                                                       (action names the shipper whose packages are asked for, e.g. "gls")
Public Class NeoShipServer

    Private ReadOnly iListener As New HttpListener
    Private ReadOnly iUserName As String
    Private ReadOnly iPassword As String
    Private ReadOnly iTokens As New Dictionary(Of String, DateTime)
    Private ReadOnly iBaliky As New List(Of JObject)
    Private ReadOnly iDopravci As New Dictionary(Of Integer, String) From {{1, "GLS"}, {2, "SPS"}, {3, "Packeta"}, {4, "Kurier123"}, {5, "DPD"}, {6, "Ceska_Posta"}}

    Public Sub New(Prefix As String, UserName As String, Password As String)
        iListener.Prefixes.Add(Prefix)
        iUserName = UserName
        iPassword = Password
    End Sub

    Public Sub Start()
        iListener.Start()
        Dim Vlakno As New Threading.Thread(AddressOf Obsluha) With {.IsBackground = True}
        Vlakno.Start()
    End Sub

    Public Sub [Stop]()
        iListener.Close()
    End Sub

    ' Requests are answered one at a time.
    Private Sub Obsluha()
        While iListener.IsListening
            Dim ctx As HttpListenerContext
            Try
                ctx = iListener.GetContext()
            Catch
                Exit While
            End Try
            Dim Status As Integer = 200
            Dim Odpoved As Object
            Try
                Dim Cesta As String = ctx.Request.Url.AbsolutePath.TrimEnd("/"c)
                Dim Telo As JObject = JObject.Parse(New StreamReader(ctx.Request.InputStream, Encoding.UTF8).ReadToEnd)
                Dim Dopravce As Match = Regex.Match(Cesta, "/package/(\d+)$")
                If ctx.Request.HttpMethod <> "POST" Then
                    Status = 405 : Odpoved = Chyba("405", "Method not allowed.")
                ElseIf Cesta.EndsWith("/login_check") Then
                    Odpoved = Login(Telo, Status)
                ElseIf Not TokenPlatny(ctx.Request.Headers("Authorization")) Then
                    Status = 401 : Odpoved = Chyba("401", "Invalid JWT Token")
                ElseIf Cesta.EndsWith("/package/sticker") Then
                    Odpoved = Stitky(Telo, Status)
                ElseIf Dopravce.Success Then
                    Odpoved = NovyBalik(CInt(Dopravce.Groups(1).Value), Telo, Status)
                Else
                    Status = 404 : Odpoved = Chyba("404", "No route found for " & Cesta)
                End If
            Catch ex As Exception
                Status = 400 : Odpoved = Chyba("400", ex.Message)
            End Try
            Console.WriteLine(ctx.Request.HttpMethod & " " & ctx.Request.Url.AbsolutePath & " -> " & Status)
            Dim Data As Byte() = Encoding.UTF8.GetBytes(JsonConvert.SerializeObject(Odpoved))
            ctx.Response.StatusCode = Status
            ctx.Response.ContentType = "application/json"
            ctx.Response.OutputStream.Write(Data, 0, Data.Length)
            ctx.Response.Close()
        End While
    End Sub

    Private Shared Function Chyba(Kod As String, Text As String) As Object
        Return New With {.code = Kod, .message = Text}
    End Function

    Private Function Login(Telo As JObject, ByRef Status As Integer) As Object
        If iUserName <> "" AndAlso Telo.Value(Of String)("username") = iUserName AndAlso Telo.Value(Of String)("password") = iPassword Then
            Dim Token As String = Guid.NewGuid.ToString("N")
            iTokens(Token) = Now
            Return New With {.token = Token, .refresh_token = Guid.NewGuid.ToString("N")}
        End If
        Status = 401
        Return Chyba("401", "Invalid credentials.")
    End Function

    ' A token is valid for an hour from the log-in that gave it.
    Private Function TokenPlatny(Hlavicka As String) As Boolean
        Dim Vydan As DateTime
        Return (Hlavicka & "").StartsWith("Bearer ") AndAlso iTokens.TryGetValue(Hlavicka.Substring(7).Trim, Vydan) AndAlso Now < Vydan.AddHours(1)
    End Function

    Private Function NovyBalik(ShipperID As Integer, Balik As JObject, ByRef Status As Integer) As Object
        Dim Chyby As New Dictionary(Of String, List(Of String))
        Dim Pridej = Sub(Pole As String, Text As String)
                         If Not Chyby.ContainsKey(Pole) Then Chyby(Pole) = New List(Of String)
                         Chyby(Pole).Add(Text)
                     End Sub
        If Not iDopravci.ContainsKey(ShipperID) Then Pridej("shipper_id", "Unknown shipper " & ShipperID & ".")
        For Each Pole In {"reference_number", "sender_name", "sender_street", "sender_city", "sender_zip", "sender_state_code",
                          "receiver_name", "receiver_street", "receiver_city", "receiver_zip", "receiver_state_code"}
            If Trim(Balik.Value(Of String)(Pole) & "") = "" Then Pridej(Pole, "This value should not be blank.")
        Next
        For Each Strana In {"sender", "receiver"}
            Dim Stat As String = Balik.Value(Of String)(Strana & "_state_code") & ""
            Dim PSC As String = (Balik.Value(Of String)(Strana & "_zip") & "").Replace(" ", "")
            If Stat <> "" AndAlso Not Regex.IsMatch(Stat, "^[A-Z]{2}$") Then Pridej(Strana & "_state_code", "Unknown state code.")
            If PSC <> "" AndAlso Not Regex.IsMatch(PSC, If(Stat = "CZ" OrElse Stat = "SK", "^\d{5}$", "^[0-9A-Za-z-]{3,10}$")) Then Pridej(Strana & "_zip", "Invalid zip code.")
        Next
        If Balik.Value(Of Decimal?)("cod_price") > 0 AndAlso Trim(Balik.Value(Of String)("cod_currency_code") & "") = "" Then Pridej("cod_currency_code", "Currency is required with cash on delivery.")
        If Balik.Value(Of Integer?)("count_of_packages") < 1 Then Pridej("count_of_packages", "This value should be 1 or more.")
        If Chyby.Count > 0 Then
            Status = 400
            Return Chyby
        End If
        Balik("id") = iBaliky.Count + 1
        Balik("shipper") = iDopravci(ShipperID)
        iBaliky.Add(Balik)
        Return New With {.id = iBaliky.Count, .reference_number = Balik.Value(Of String)("reference_number")}
    End Function

    ' One label per package: print_type "zebra" gives a 4x6 inch page each, "a4" four labels a page, the first at sticker_position (1-4).
    Private Function Stitky(Pozadavek As JObject, ByRef Status As Integer) As Object
        Dim Cisla As List(Of String) = If(Pozadavek("reference_numbers"), New JArray).Select(Function(c) CStr(c)).ToList
        Dim Typ As String = Pozadavek.Value(Of String)("print_type") & ""
        Dim Pozice As Integer = If(Pozadavek.Value(Of Integer?)("sticker_position"), 1)
        Dim Dopravce As String = Pozadavek.Value(Of String)("action") & ""
        If Not iDopravci.Values.Contains(Dopravce, StringComparer.OrdinalIgnoreCase) Then
            Status = 400
            Return New With {.action = {"Unknown shipper " & Dopravce & "."}}
        End If
        If Typ <> "zebra" AndAlso Typ <> "a4" OrElse Pozice < 1 OrElse Pozice > 4 Then
            Status = 400
            Return New With {.print_type = {"Expected zebra or a4 with sticker_position 1-4."}}
        End If
        Dim Baliky = iBaliky.Where(Function(b) Cisla.Contains(b.Value(Of String)("reference_number")) AndAlso String.Equals(b.Value(Of String)("shipper"), Dopravce, StringComparison.OrdinalIgnoreCase)).ToList
        If Baliky.Count = 0 Then
            Status = 404
            Return Chyba("404", "Package not found.")
        End If

        Dim Zebra As Boolean = Typ = "zebra"
        Dim Sirka As Integer = If(Zebra, 288, 297), Vyska As Integer = If(Zebra, 432, 421)
        Dim Stranky As New List(Of StringBuilder)
        Dim Misto As Integer = Pozice - 1
        For Each b In Baliky
            If Zebra OrElse Stranky.Count = 0 OrElse Misto = 4 Then
                If Misto = 4 Then Misto = 0
                Stranky.Add(New StringBuilder)
            End If
            Dim X As Integer = If(Zebra, 0, (Misto Mod 2) * Sirka), Y As Integer = If(Zebra OrElse Misto >= 2, 0, Vyska)
            Dim Radky As New List(Of String) From {
                b.Value(Of String)("shipper") & "   Package " & b.Value(Of String)("id"),
                "Ref.: " & b.Value(Of String)("reference_number"),
                "From: " & b.Value(Of String)("sender_name") & ", " & b.Value(Of String)("sender_city"),
                "To:",
                b.Value(Of String)("receiver_name"),
                b.Value(Of String)("receiver_company"),
                b.Value(Of String)("receiver_street") & " " & b.Value(Of String)("receiver_house_number"),
                b.Value(Of String)("receiver_zip") & " " & b.Value(Of String)("receiver_city") & " " & b.Value(Of String)("receiver_state_code"),
                "Tel.: " & b.Value(Of String)("receiver_phone"),
                If(b.Value(Of Decimal?)("cod_price") > 0, "COD: " & b.Value(Of String)("cod_price") & " " & b.Value(Of String)("cod_currency_code"), ""),
                "Packages: " & b.Value(Of String)("count_of_packages")}
            Radky.RemoveAll(Function(r) Trim(r & "") = "")
            Dim Obsah As StringBuilder = Stranky.Last
            ' Each label here is only a frame and lines of text, with no barcode, unlike the
            ' carriers' real parcel labels, which carry one.
            Obsah.AppendFormat("{0} {1} {2} {3} re S" & vbLf, X + 10, Y + 10, Sirka - 20, Vyska - 20)
            For i = 0 To Radky.Count - 1
                Obsah.AppendFormat("BT /F1 {0} Tf {1} {2} Td ({3}) Tj ET" & vbLf, If(i = 0, 16, 11), X + 20, Y + Vyska - 40 - i * 20, PdfText(Radky(i)))
            Next
            If Not Zebra Then Misto += 1
        Next
        Return New With {.labels = Pdf(Stranky.Select(Function(s) s.ToString).ToList, If(Zebra, 288, 595), If(Zebra, 432, 842))}
    End Function

    ' The standard Helvetica font has no Czech letters: their accents are dropped; \ ( ) are escaped.
    Private Shared Function PdfText(Text As String) As String
        Dim Bez As String = New String((Text & "").Normalize(NormalizationForm.FormD).Where(Function(c) Globalization.CharUnicodeInfo.GetUnicodeCategory(c) <> Globalization.UnicodeCategory.NonSpacingMark).ToArray)
        Return Regex.Replace(Bez, "[^ -~]", "?").Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
    End Function

    ' A PDF 1.4 file: catalog, page tree, Helvetica, then a page and its content stream for each page, with the xref table.
    Private Shared Function Pdf(Stranky As List(Of String), Sirka As Integer, Vyska As Integer) As Byte()
        Dim Objekty As New List(Of String) From {"<< /Type /Catalog /Pages 2 0 R >>", "", "<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>"}
        Dim Kids As New List(Of String)
        For Each Obsah In Stranky
            Objekty.Add(String.Format("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /Font << /F1 3 0 R >> >> /Contents {2} 0 R >>", Sirka, Vyska, Objekty.Count + 2))
            Kids.Add(Objekty.Count & " 0 R")
            Objekty.Add("<< /Length " & Obsah.Length & " >>" & vbLf & "stream" & vbLf & Obsah & vbLf & "endstream")
        Next
        Objekty(1) = "<< /Type /Pages /Kids [" & String.Join(" ", Kids) & "] /Count " & Kids.Count & " >>"
        Dim Soubor As New StringBuilder("%PDF-1.4" & vbLf)
        Dim Xref As New StringBuilder("xref" & vbLf & "0 " & (Objekty.Count + 1) & vbLf & "0000000000 65535 f " & vbLf)
        For i = 0 To Objekty.Count - 1
            Xref.Append(Soubor.Length.ToString("D10") & " 00000 n " & vbLf)
            Soubor.Append((i + 1) & " 0 obj" & vbLf & Objekty(i) & vbLf & "endobj" & vbLf)
        Next
        Dim Start As Integer = Soubor.Length
        Soubor.Append(Xref).Append("trailer" & vbLf & "<< /Size " & (Objekty.Count + 1) & " /Root 1 0 R >>" & vbLf & "startxref" & vbLf & Start & vbLf & "%%EOF" & vbLf)
        Return Encoding.ASCII.GetBytes(Soubor.ToString)
    End Function

End Class
