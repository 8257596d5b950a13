Namespace Obredex.Enums
    Public Enum Uygulama
        Eta_Plus = 1
    End Enum
End Namespace
