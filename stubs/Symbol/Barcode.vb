' Stands in for the barcode reader of the Symbol (Zebra) mobile device SDK (Symbol.Barcode): each
' line of the program's standard input is one scanned code. A reader reads one code per Read; the
' lines wait in order until a reader asks, and a line that none of its enabled symbologies can carry
' is not read, as the device ignores a code of a disabled symbology.
Imports System.Text.RegularExpressions
Namespace Symbol.Barcode
    Public Enum DecoderTypes
        CODABAR
        CODE11
        CODE39
        CODE93
        CODE128
        EAN8
        EAN13
        I2OF5
        UPCA
        UPCE0
        UPCE1
    End Enum

    Public Class Reader
        Implements IDisposable

        ''' <summary>What each symbology can carry.</summary>
        Private Shared ReadOnly iPatterns As New Dictionary(Of DecoderTypes, String) From {
            {DecoderTypes.CODABAR, "^[A-D]?[0-9\-$:/.+]+[A-D]?$"}, {DecoderTypes.CODE11, "^[0-9\-]+$"},
            {DecoderTypes.CODE39, "^[0-9A-Z \-.$/+%]+$"}, {DecoderTypes.CODE93, "^[\x00-\x7F]+$"},
            {DecoderTypes.CODE128, "^[\x00-\xFF]+$"}, {DecoderTypes.EAN8, "^\d{8}$"}, {DecoderTypes.EAN13, "^\d{13}$"},
            {DecoderTypes.I2OF5, "^(\d\d)+$"}, {DecoderTypes.UPCA, "^\d{12}$"}, {DecoderTypes.UPCE0, "^0\d{7}$"},
            {DecoderTypes.UPCE1, "^1\d{7}$"}}
        Private Shared ReadOnly iLines As New Queue(Of String)
        Private Shared iInput As Threading.Thread
        Private Shared iWaiting As Reader

        Public ReadOnly Decoders As New List(Of DecoderTypes)
        Public BeepFrequency As Integer

        Public Event ReadNotify(ByVal Text As String)

        Public Sub New()
            SyncLock iLines
                If iInput Is Nothing Then
                    iInput = New Threading.Thread(AddressOf ReadInput) With {.IsBackground = True}
                    iInput.Start()
                End If
            End SyncLock
        End Sub

        ''' <summary>Waits for one code; ReadNotify comes on another thread.</summary>
        Public Sub Read()
            SyncLock iLines
                iWaiting = Me
            End SyncLock
            Threading.ThreadPool.QueueUserWorkItem(Sub(o) Deliver())
        End Sub

        Public Sub CancelRead()
            SyncLock iLines
                If iWaiting Is Me Then iWaiting = Nothing
            End SyncLock
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            CancelRead()
        End Sub

        Private Shared Sub ReadInput()
            Dim Line As String = Console.In.ReadLine
            Do While Line IsNot Nothing
                If Line.Trim <> "" Then
                    SyncLock iLines
                        iLines.Enqueue(Line.Trim)
                    End SyncLock
                    Deliver()
                End If
                Line = Console.In.ReadLine
            Loop
        End Sub

        Private Shared Sub Deliver()
            Dim Reader As Reader = Nothing, Text As String = Nothing
            SyncLock iLines
                Do While iWaiting IsNot Nothing AndAlso iLines.Count > 0
                    Text = iLines.Dequeue
                    If iWaiting.Decoders.Exists(Function(d) Regex.IsMatch(Text, iPatterns(d))) Then
                        Reader = iWaiting
                        iWaiting = Nothing
                    End If
                Loop
            End SyncLock
            If Reader IsNot Nothing Then Reader.OnRead(Text)
        End Sub

        Private Sub OnRead(ByVal Text As String)
            RaiseEvent ReadNotify(Text)
        End Sub
    End Class
End Namespace
