' Status codes 1 to 4, which UpdateExpeditionBaleniStatus receives in its PripravaStatus
' parameter.
Namespace Enums
Public Enum ExpeditionBaleniStatus
    Nezabaleno = 1
    Nevyuzito = 2
    BaleniInProgress = 3
    BaleniCompleted = 4
End Enum
End Namespace
