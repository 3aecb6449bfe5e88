' Result codes 1 to 4; brackets let the keyword Error serve as a member name.
Namespace Enums
Public Enum TestStatusInfo
    OK = 1
    WebServicePasswordFailed = 2
    VELVALORDataReadError = 3
    [Error] = 4
End Enum
End Namespace
