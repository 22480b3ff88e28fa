Namespace Enums
#Region "Types"
#Region "Enums"
    ''' <summary>
    ''' Tipologia di modifica avvenuta al campione.
    ''' </summary>
    Public Enum TipoStatoSerie
        ''' <summary>
        ''' As value 0, Azzerata is the default when no state has been assigned.
        ''' </summary>
        Azzerata = 0
        DatoImmesso = 1
        GruppoDatiImmessi = 2
        DatoRimosso = 3
        DatoModificato = 4
        GruppoDatiModificati = 5
        DatiCaricati = 6
        DatiSalvati = 7
        DatiOrdinati = 8
        Editing = 9
        Modificata = 10
        ' Altri nomi usati dai chiamanti per gli stessi stati
        SvuotamentoSerieCompleto = Azzerata
        DatoEliminato = DatoRimosso
        GruppoDatiAggiunti = GruppoDatiImmessi
    End Enum

#End Region
#End Region
End Namespace
