' Result codes start at 1, so an enum left at its default of 0 matches no member.
Namespace Enums
Public Enum StatusInfo
    OK = 1
    WebServicePasswordFailed = 2
    NotFound = 3
    [Error] = 4
End Enum
End Namespace
