Namespace Enums

    ''' <summary>
    ''' Tipo dell'oggetto (BaseObject.TipoOggetto). I nomi usati dal programma (DormeTo.Hydrology.RunoffLab) sono alias
    ''' con lo stesso valore.
    ''' </summary>
    Public Enum TipoOggetto
        StazioneMisura
        Serie
        ElabGumbel
        ElabTcev_Liv0
        ElabTcev_Liv1
        ElabTcev_Liv2
        ElabTcev_Liv3
        CurvaPioggia
        CurvaPioggiaDaElaborazione
        CurvaPioggiaDiretta
        CombinazioneCurve
        Pluviogramma_Sintetico
        Pluviogramma_Osservato
        Idrogramma_SCS
        Stazione = StazioneMisura
        ElaborazioneGumbel = ElabGumbel
        ElaborazioneTcev = ElabTcev_Liv0
        ElaborazioneTcev2 = ElabTcev_Liv1
        ElaborazioneTcev3 = ElabTcev_Liv2
        ElaborazioneTcev4 = ElabTcev_Liv3
        CurvaPioggiaCalc = CurvaPioggiaDaElaborazione
        CurvaPioggiaPunti = CurvaPioggia
        CurvePioggiaComb = CombinazioneCurve
        PluviogrammaSintetico = Pluviogramma_Sintetico
        PluviogrammaOsservato = Pluviogramma_Osservato
        IdrogrammaScs = Idrogramma_SCS
    End Enum

    ''' <summary>
    ''' Categoria (insieme del progetto) a cui appartiene un oggetto. Nessuno vale 0.
    ''' </summary>
    Public Enum CategoriaOggetto
        Nessuno = 0
        StazioneMisura
        Serie
        Elaborazione
        CurvaPioggia
        Pluviogramma
        Idrogramma
        Stazioni = StazioneMisura
        Pluviometro = StazioneMisura
        Acquisizione = StazioneMisura
        ins_stazioni = StazioneMisura
        Osservazioni = Serie
        ins_elaborazioni = Elaborazione
        CurvePioggia = CurvaPioggia
        ins_curve = CurvaPioggia
        IetoGramma = Pluviogramma
        ins_pluviogrammi = Pluviogramma
        ins_idrogrammi = Idrogramma
    End Enum

    ''' <summary>
    ''' Livello della stima TCEV.
    ''' </summary>
    Public Enum TipoStimaTcev
        Livello_0
        Livello_1
        Livello_2
        Livello_3
        Liv1 = Livello_1
        Liv2 = Livello_2
    End Enum

    ''' <summary>
    ''' Tipi di modifica notificati da un'elaborazione (ElaborazioneModificata).
    ''' </summary>
    Public Enum TipoModificaElaborazione
        Nessuna
        AggiuntaElaborazione
        RimossaElaborazione
        ModificataElaborazione
        RicalcolataElaborazione
        SostituzioneStazione
        StazioneNonValida
    End Enum

    ''' <summary>
    ''' Tipi di modifica notificati da una stazione di misura (StazioneModificata).
    ''' </summary>
    Public Enum TipoModificaStazione
        Nessuna
        SerieAggiunta
        SerieEliminata
        SerieModificata
        RimossaSerie = SerieEliminata
        SerieAggiuntaRimossa = SerieEliminata
    End Enum

    ''' <summary>
    ''' Tipi di modifica notificati da una serie di osservazioni (SerieModificata).
    ''' </summary>
    Public Enum TipoModificaSerie
        Nessuna
        DurataModificata
        DatiModificati
        Azzerata
        DatoImmesso
        DatoModificato
        DatoRimosso
        GruppoDatiImmessi
        GruppoDatiModificati
        DatiOrdinati
    End Enum

    ''' <summary>
    ''' Operazione che ha modificato l'insieme dei punti di una curva pioggia.
    ''' </summary>
    Public Enum OpModificaInsieme
        Aggiunta
        Eliminazione
    End Enum

    ''' <summary>
    ''' Errori nel calcolo di un pluviogramma.
    ''' </summary>
    Public Enum ErroriPluviogramma
        CurvaPioggiaNonAssegnata
        ParametriCurvaPioggiaNonDefiniti
        ParametroNonDefinito
        ParametroFuoriDaiLimiti
        SerieOsservazioni
    End Enum

    ''' <summary>
    ''' Errori nel calcolo di un idrogramma.
    ''' </summary>
    Public Enum ErroriIdrogramma
        PluviogrammaNonAssegnato
        PluviogrammaNonCalcolato
        ParametroNonDefinito
    End Enum

    ''' <summary>
    ''' Posizione del picco del pluviogramma sintetico. I valori 0..4 sono quelli
    ''' dell'impostazione default_tipoPluviogramma.
    ''' </summary>
    Public Enum PosizionePicco
        Centrale = 0
        Iniziale = 1
        Finale = 2
        PosizionePicco = 3
        Chicago = 4
        Casuale = 5
    End Enum

    ''' <summary>
    ''' Direzione del secondo valore attorno al picco: il valore è usato come moltiplicatore.
    ''' </summary>
    Public Enum Direzione
        Destra = 1
        Sinistra = -1
    End Enum

    ''' <summary>
    ''' Grandezze di cui si impostano le cifre decimali (Dialogs/Decimali).
    ''' </summary>
    Public Enum TipoCifreDecimali
        AltezzaPioggia
        Tempo
        CurvaA
        CurvaN
        CurvaR
        Superficie
        Portata
        Volume
        CoefficienteDeflusso
        CoefficienteUdometrico
    End Enum

    ''' <summary>
    ''' Famiglie di impostazioni dei grafici (UserControls/OpzGrafico).
    ''' </summary>
    Public Enum TipoGrafico
        SerieOsservazioni
        Probabilistico
        CurvaPioggia
        Pluviogramma
        Idrogramma
        StazioneMisura = SerieOsservazioni
        CartogrammaProbabilistico = Probabilistico
    End Enum

End Namespace
