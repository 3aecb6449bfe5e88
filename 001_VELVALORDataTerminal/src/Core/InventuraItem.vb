Namespace Core
''' <summary>
''' One countable code of a stock-taking: a product's or a set's barcode and the count scanned.
''' </summary>
Public Class InventuraItem
    Public Enum TypPolozky
        Produkt
        Sada
    End Enum

    Public ID As String
    Public JKPOV As String
    Public Dodal As Integer
    Public EAN As String
    Public Typ As TypPolozky
    Public MnozstviInv As Double
End Class
End Namespace
