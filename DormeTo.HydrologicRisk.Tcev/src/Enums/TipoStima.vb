Namespace Enums
    ''' <summary>
    ''' Metodo di stima dei parametri della distribuzione di Gumbel. Il valore è salvato nei progetti e
    ''' nelle impostazioni: i nomi che condividono un valore sono lo stesso metodo.
    ''' </summary>
    Public Enum TipoStima
        Moment = 0
        MassimaVerosimiglianza = 1
        MV = MassimaVerosimiglianza
        MaxVerosimility = MassimaVerosimiglianza
        ParametriGumbelPuntuali = 2
    End Enum
End Namespace
