Namespace Enums
    ''' <summary>
    ''' Tipi di modifica che possono investire le curve pioggia
    ''' </summary>
    Public Enum TipoModificaInsiemeCurvaP
        ''' <summary>
        ''' Nessuna modifica evidenziata
        ''' </summary>
        Nessuna
        ''' <summary>
        ''' E' stata aggiunta una Curva Pioggia
        ''' </summary>
        Aggiunta
        ''' <summary>
        ''' E' stata rimossa una Curva Pioggia
        ''' </summary>
        Rimosso
        ''' <summary>
        ''' Almeno una Curva Pioggia ha subito delle modifiche
        ''' </summary>
        Modificata
        ''' <summary>
        ''' L'insieme predefinito delle curve pioggia è stato selezionato
        ''' </summary>
        Predefinita
    End Enum

    ''' <summary>
    ''' Tipi di modifica che possono investire le zone
    ''' </summary>
    Public Enum TipoModificaZona
        ''' <summary>
        ''' First member, so it has the value 0 and is what an unassigned variable of this type
        ''' holds; keep it first.
        ''' </summary>
        Nessuno
        ''' <summary>
        ''' Values follow declaration order, so inserting a member shifts the numeric value of every
        ''' member below it.
        ''' </summary>
        ParametriModificati
        SerieModificata
        SerieAggiunta
        SerieRimossa
    End Enum

End Namespace
