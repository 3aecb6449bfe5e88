' Status codes 1 to 4, which UpdateExpeditionPripravaStatus receives as PripravaStatus.
Namespace Enums
Public Enum ExpeditionPripravaStatus
    ExpeditionNotPrinted = 1
    ExpeditionPrinted = 2
    ExpeditionInProgress = 3
    ExpeditionCompleted = 4
End Enum
End Namespace
