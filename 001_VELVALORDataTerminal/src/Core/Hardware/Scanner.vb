Namespace Core.Hardware
''' <summary>
''' The terminal's barcode scanner. It reads one code each time ScannerActivate is set to True and
''' raises BarCodeScanner on the thread that made the scanner (the UI thread), so the screens'
''' handlers may change controls and open dialogs.
''' </summary>
Public Class Scanner
    Implements IDisposable

    Public Class BarCodeData
        Public Original As String
        ''' <summary>
        ''' The part set by Current.BarCodeStartPosition and BarCodeLength, else the whole code.
        ''' </summary>
        Public Modified As String

        Public Sub New(ByVal Code As String)
            Original = Code
            Modified = Code
            If Current.BarCodeLength > 0 Then
                Modified = Mid(Code, Math.Max(1, Current.BarCodeStartPosition), Current.BarCodeLength)
            ElseIf Current.BarCodeStartPosition > 0 Then
                Modified = Mid(Code, Current.BarCodeStartPosition)
            End If
        End Sub
    End Class

    Public Event BarCodeScanner(ByVal Code As BarCodeData)

    Private WithEvents iReader As Symbol.Barcode.Reader
    Private ReadOnly iUIThread As New Control
    Private iActivate As Boolean

    Public Sub New()
        iUIThread.CreateControl()
        Dim h As IntPtr = iUIThread.Handle
    End Sub

    ''' <summary>
    ''' (Re)opens the reader with the symbologies and beep of Current.ZebraSettings.
    ''' </summary>
    Public Sub InitSymbology()
        DisposeSymbology()
        iReader = New Symbol.Barcode.Reader
        With Current.ZebraSettings
            Dim Decoders As New Dictionary(Of Symbol.Barcode.DecoderTypes, Boolean) From { _
                {Symbol.Barcode.DecoderTypes.CODABAR, .CodaBar}, {Symbol.Barcode.DecoderTypes.CODE11, .Code11}, _
                {Symbol.Barcode.DecoderTypes.CODE39, .Code39}, {Symbol.Barcode.DecoderTypes.CODE93, .Code93}, _
                {Symbol.Barcode.DecoderTypes.CODE128, .Code128}, {Symbol.Barcode.DecoderTypes.EAN8, .EAN8}, _
                {Symbol.Barcode.DecoderTypes.EAN13, .EAN13}, {Symbol.Barcode.DecoderTypes.I2OF5, .InterLeaved2of5}, _
                {Symbol.Barcode.DecoderTypes.UPCA, .UPC_A}, {Symbol.Barcode.DecoderTypes.UPCE0, .UPC_E0}, _
                {Symbol.Barcode.DecoderTypes.UPCE1, .UPC_E1}}
            For Each d In Decoders
                If d.Value Then iReader.Decoders.Add(d.Key)
            Next
            iReader.BeepFrequency = .BeepFrequency
        End With
        If iActivate Then iReader.Read()
    End Sub

    Public Sub DisposeSymbology()
        If iReader IsNot Nothing Then iReader.Dispose()
        iReader = Nothing
    End Sub

    ''' <summary>
    ''' True waits for the next code; after a read the scanner stays off until set again.
    ''' </summary>
    Public Property ScannerActivate() As Boolean
        Get
            Return iActivate
        End Get
        Set(ByVal value As Boolean)
            iActivate = value
            If iReader Is Nothing Then Exit Property
            If value Then iReader.Read() Else iReader.CancelRead()
        End Set
    End Property

    Private Sub iReader_ReadNotify(ByVal Text As String) Handles iReader.ReadNotify
        iUIThread.BeginInvoke(New Action(Sub()
                                             iActivate = False
                                             RaiseEvent BarCodeScanner(New BarCodeData(Text))
                                         End Sub))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        DisposeSymbology()
        iUIThread.Dispose()
    End Sub
End Class
End Namespace
