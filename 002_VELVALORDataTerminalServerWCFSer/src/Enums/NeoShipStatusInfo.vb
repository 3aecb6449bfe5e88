' Result codes 1 to 5; Error is bracketed because it is a Visual Basic keyword.
Namespace Enums
Public Enum NeoShipStatusInfo
    OK = 1
    WebServicePasswordFailed = 2
    TokenError = 3
    [Error] = 4
    PDFLabelError = 5
End Enum
End Namespace
