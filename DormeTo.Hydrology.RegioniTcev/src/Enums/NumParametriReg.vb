Namespace Enums
    ''' <summary>
    ''' Numero di parametri regionali richiesti alla Selezione (Ls, Ts e, con tre parametri, L1)
    ''' </summary>
    Public Enum NumParametriReg
        Due
        Tre_parametri
        DueParametri = Due
        TreParametri = Tre_parametri
    End Enum
End Namespace
