' Fixed hexadecimal values that the three SetDoklad...Barva contract operations accept as Barva.
Namespace Enums
Public Enum Barva
    Cerna = &H0
    Zluta = &H80FFFF
    Cervena = &HFF
    ZelenaTmava = &H8000
    Fialova = &HFF0080
End Enum
End Namespace
