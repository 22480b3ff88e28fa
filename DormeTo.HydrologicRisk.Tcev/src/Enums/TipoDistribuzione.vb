Namespace Enums
    ''' <summary>
    ''' Distribuzione stimata o impostata per ultima in un oggetto Tcev.
    ''' </summary>
    Public Enum TipoDistribuzione
        TCEV = 0
        Gumbel = 1
    End Enum
End Namespace
