' Values 1 and 2, passed as TypDokladu to the SetDoklad...Barva contract operations.
Namespace Enums
Public Enum DokladyBarva
    Prijemka = 1
    Expedice = 2
End Enum
End Namespace
