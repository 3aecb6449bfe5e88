Namespace Classes
    ''' <summary>
    ''' Types the service uses internally; none of them goes on the wire.
    ''' Readed tells whether FIRMA1 of VARIAB was read; on failure LicenceOwner holds the error.
    ''' </summary>
    Public Structure APSITEST
        Public LicenceOwner As String
        Public Readed As Boolean
    End Structure

    Public Enum BalikyHlavickaStatus
        OK = 1
        NotFound = 2
        [Error] = 3
    End Enum

    ''' <summary>
    ''' The expedition header as the parcel labels and the NeoShip package need it (EXPED_HL).
    ''' </summary>
    Public Class BalikyHlavicka
        Public KDruh, KDoklad, Firma, Ulice, DumCislo, PSC, Mesto, KodZeme, Telefon, Email As String
        Public DobirkaCastka, PojisteniCastka As Decimal
        Public DobirkaMena, PojisteniMena As String
        Public Expres, DoruceniSobota, OznameniEmail, OznameniSMS, PocetBaliku As Integer
        Public Dopravce As String
        ''' <summary>
        ''' -1 when the header could not be loaded.
        ''' </summary>
        Public DopravceStav As Integer
        Public ErrorText As String = ""
        Public Status As BalikyHlavickaStatus = BalikyHlavickaStatus.OK
    End Class

    Public Enum GenerateBalikStatus
        OK = 1
        [Error] = 2
    End Enum

    Public Class GenerateBalikBarcodeResponse
        Public BarCode As String = ""
        Public ErrorText As String = ""
        Public Status As GenerateBalikStatus = GenerateBalikStatus.OK
    End Class

    ''' <summary>
    ''' A street line split into the street name and the house number.
    ''' </summary>
    Public Structure UliceData
        Public Ulice As String
        Public CisloDomu As String
    End Structure

    ''' <summary>
    ''' The NeoShip log-in token kept for the life of the host, with the time it was obtained.
    ''' </summary>
    Public Class NeoshipTokenData
        Public token As String
        Public refresh_token As String
        Public Ziskano As Date = Now

        Public Sub New(ByVal _token As String, ByVal _refresh_token As String)
            token = _token
            refresh_token = _refresh_token
        End Sub
    End Class
End Namespace
