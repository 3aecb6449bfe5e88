Namespace Core
''' <summary>
''' Splits a quantity into the whole number and the digits after the decimal point, as the
''' quantity screens show them in two fields on either side of "." (2.5 gives 2 and 5), and joins
''' them back.
''' </summary>
Public Class Numeric
    Public Class DoubleParseResult
        Public IntegerPart As Decimal
        Public DecimalPart As Decimal
    End Class

    Public Shared Function DoubleParser(ByVal Value As Double) As DoubleParseResult
        Dim Parts() As String = Value.ToString(Globalization.CultureInfo.InvariantCulture).Split("."c)
        Return New DoubleParseResult With {.IntegerPart = Decimal.Parse(Parts(0)), .DecimalPart = If(Parts.Length > 1, Decimal.Parse(Parts(1)), 0D)}
    End Function

    Public Shared Function GetDouble(ByVal IntegerPart As String, ByVal DecimalPart As String) As Double
        Return Val(IntegerPart & "." & DecimalPart)
    End Function
End Class
End Namespace
