' Values 1 and 2, which UpdatePredPrijemkaPolozka receives as TypPolozky.
Namespace Enums
Public Enum PredPrijemkaTypZapisu
    Dodano = 1
    Poskozeno = 2
End Enum
End Namespace
