' Declares the contracts that the runoff project's objects implement. IBaseObject merges naming,
' type and category, and undo recording (IRecordable) with identity, copy, match and report;
' stations, series, analyses, rain curves, hyetographs and hydrographs each inherit it and add
' their own data. Data passes between them by reference: a station exposes its series, an analysis
' returns rain-curve points for a given period, and a hydrograph reads the hyetograph assigned to
' it. Events are exposed as handler properties that take a remove flag, so subscribing and
' unsubscribing go through the same member.
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Enums

Namespace Interfaces

    ''' <summary>
    ''' Oggetto con nome e descrizione modificabile dall'utente.
    ''' </summary>
    Public Interface IDescription
        Property Descrizione As String
        ReadOnly Property NomeOggetto As String
    End Interface

    ''' <summary>
    ''' Tipo, categoria e nomi descrittivi di un oggetto del progetto.
    ''' </summary>
    Public Interface IOggettoGeneric
        ReadOnly Property TipoOggetto As TipoOggetto
        ReadOnly Property CategoriaOggetto As CategoriaOggetto
        ReadOnly Property NomeGenerico As String
        ReadOnly Property NomeCompleto As String
    End Interface

    ''' <summary>
    ''' Oggetto del progetto: identità, nome, copia, confronto, report e undo.
    ''' </summary>
    Public Interface IBaseObject
        Inherits IDescription, IOggettoGeneric, IRecordable
        ''' <summary>
        ''' Read-only through the interface, so only the implementing class can set it.
        ''' </summary>
        ReadOnly Property ID As Guid
        Property Nome As String
        Property Parent As Object
        ReadOnly Property IsCalcolato As Boolean
        ReadOnly Property LabelObject As String
        ''' <summary>
        ''' Assegnare aggiunge il gestore; con remove = True lo toglie.
        ''' </summary>
        Property NomeChanged(Optional remove As Boolean = False) As GenericEventDelegate
        Function Copy() As IBaseObject
        Sub Dispose()
        ''' <summary>
        ''' Takes an IBaseObject, so objects of different concrete types can be compared through it.
        ''' </summary>
        Function Match(ByVal el As IBaseObject) As Boolean
        Sub CreateReport(ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean)
    End Interface

    ''' <summary>
    ''' Collezione del progetto in cui gli elementi si aggiungono con nome univoco e si spostano.
    ''' </summary>
    Public Interface ICollMovable(Of T)
        Property Parent As Object
        ReadOnly Property Nome As String
        Sub Add(ByVal value As T)
        ''' <summary>
        ''' Takes the target index and returns a Boolean, leaving the caller to decide what to do
        ''' when it is False.
        ''' </summary>
        Function Move(ByVal value As T, ByVal newIndex As Integer) As Boolean
    End Interface

    ''' <summary>
    ''' Oggetto che si disegna in un grafico.
    ''' </summary>
    Public Interface IPlottable
        ReadOnly Property Nome As String
        ReadOnly Property ImpostazioniGrafico As Impostazioni
        ''' <summary>
        ''' Draws onto a Grafico passed in by the caller rather than onto one it creates itself.
        ''' </summary>
        Sub Plot(ByVal g As Grafico)
    End Interface

    ''' <summary>
    ''' Curva di possibilità pluviometrica h = a·t^n.
    ''' </summary>
    Public Interface ICurvaPioggia
        Inherits IBaseObject
        ReadOnly Property a As Double
        ReadOnly Property n As Double
        ''' <summary>
        ''' CurvaPonderata.PuntiCurvaPesati reads points only when this is True; otherwise it
        ''' returns an empty list.
        ''' </summary>
        ReadOnly Property CurvaCalcolata As Boolean
        ''' <summary>
        ''' Declared here as well because ICurvaPioggia does not inherit IPlottable.
        ''' </summary>
        ReadOnly Property ImpostazioniGrafico As Impostazioni
        ''' <summary>
        ''' Under the h = a·t^n form given above, a = 20 and n = 0.5 give 40 at t = 4.
        ''' CurvaPonderata calls it at each point's Durata and scales the result by Peso / 100.
        ''' </summary>
        Function AltezzaPioggia(ByVal t As Double) As Double
        Sub DisegnaCurva(ByVal g As Grafico)
        Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Property CurvaPioggiaCalcolata(Optional remove As Boolean = False) As CurvaPioggiaCalcolataDelegate
        Property CurvaPioggiaNoncalcolata(Optional remove As Boolean = False) As CurvaPioggiaNonCalcolataDelegate
        Property CurvaPioggiaInsiemeModificato(Optional remove As Boolean = False) As CurvaPioggiaInsiemeModificatoDelegate
        Property CurvaPioggiaErrore(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate
        Property CurvaPioggiaAzzerata(Optional remove As Boolean = False) As GenericEventDelegate
        ''' <summary>
        ''' Reuses the error delegate type, so its handlers have the same signature as those for
        ''' CurvaPioggiaErrore.
        ''' </summary>
        Property CurvaPioggiaPuntoNonAggiunto(Optional remove As Boolean = False) As CurvaPioggiaErroreDelegate
    End Interface

    ''' <summary>
    ''' Serie di osservazioni (massimi annuali) a una durata.
    ''' </summary>
    Public Interface ISerie
        Inherits IBaseObject
        ReadOnly Property Dati As List(Of Double)
        Property Durata As Integer
        ReadOnly Property IsSerieValida As Boolean
        Sub DisegnaSerie(ByVal g As Grafico)
        ''' <summary>
        ''' Visual Basic requires a Default property to have a required parameter, so remove is
        ''' mandatory here, unlike the Optional flag on the other handler properties. Callers can
        ''' write obj(False) = handler to subscribe.
        ''' </summary>
        Default Property SerieModificata(ByVal remove As Boolean) As SerieModificataDelegate
    End Interface

    ''' <summary>
    ''' Stazione di misura con le sue serie di osservazioni.
    ''' </summary>
    Public Interface IStazioneMisura
        Inherits IBaseObject
        Property CodiceStazione As String
        Property Bacino As String
        Property Comune As String
        Property Quota As Single
        Property Latitudine As String
        Property Longitudine As String
        ''' <summary>
        ''' The station's series, typed as ISerie and held in the project's BaseObjectCollection.
        ''' </summary>
        ReadOnly Property SerieDati As BaseObjectCollection(Of ISerie)
        ReadOnly Property SerieValide As Integer
        ReadOnly Property DurateRipetute As Boolean
        ReadOnly Property IsStazioneValida As Boolean
        ''' <summary>
        ''' Takes the concrete SerieOsservazioni rather than ISerie, so any other ISerie
        ''' implementation cannot be passed here.
        ''' </summary>
        Sub RemoveSerie(ByVal s As SerieOsservazioni)
        Sub RemoveAll()
        Function GetMatchSerie(ByVal s As ISerie) As ISerie
        Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Default Property StazioneModificata(ByVal remove As Boolean) As StazioneModificataDelegate
    End Interface

    ''' <summary>
    ''' Elaborazione statistica delle serie di una stazione.
    ''' </summary>
    Public Interface IElaborazione
        Inherits IBaseObject
        ReadOnly Property TipoElaborazione As String
        ''' <summary>
        ''' Non-generic, so callers must cast each item they read.
        ''' </summary>
        ReadOnly Property SerieElaborazioni As IEnumerable
        ReadOnly Property DurateRipetute As Boolean
        ReadOnly Property ElaborazioniValide As Integer
        ReadOnly Property ElaborazioneStatisticaValida As Boolean
        ReadOnly Property StatoElaborazione As String
        ReadOnly Property DescrElaborazioniPresenti As String
        ReadOnly Property DescrElaborazioniValide As String
        ''' <summary>
        ''' Returns the same CurvaPioggia.Punto type that rain curves use for their points.
        ''' </summary>
        Function PuntiCurva(ByVal periodo As Double) As List(Of CurvaPioggia.Punto)
        Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Default Property ElaborazioneModificata(ByVal remove As Boolean) As ElaborazioneModificataDelegate
    End Interface

    ''' <summary>
    ''' Pluviogramma (sintetico od osservato).
    ''' </summary>
    Public Interface IPluviogramma
        Inherits IBaseObject
        ReadOnly Property Pluviogramma As List(Of Double)
        ReadOnly Property PuntiPluviogramma As Integer
        Property Intervallo As Integer
        Property Durata As Double
        ReadOnly Property AltezzaTotale As Double
        ReadOnly Property IsPluviogrammaCalcolato As Boolean
        Sub DisegnaPluviogramma(ByVal g As Grafico)
        Sub GenerateReport(ByVal rep As DormeTo.Common.Report.Report, ByVal includiDip As Boolean, ByVal addGraph As Boolean, ByVal theoryRef As Boolean, ByVal isMainReport As Boolean)
        Property PluviogrammaCalcolato(Optional remove As Boolean = False) As GenericEventDelegate
        ''' <summary>
        ''' Default property like the others, so its remove argument cannot be omitted.
        ''' </summary>
        Default Property PluviogrammaErrore(ByVal remove As Boolean) As PluviogrammaErroreDelegate
    End Interface

    ''' <summary>
    ''' Idrogramma di deflusso calcolato da un pluviogramma.
    ''' </summary>
    Public Interface IIdrogramma
        Inherits IBaseObject
        ''' <summary>
        ''' The hyetograph the hydrograph is computed from. ErroriIdrogramma has cases for when it
        ''' is not assigned and for when it is not computed.
        ''' </summary>
        Property InputPioggia As IPluviogramma
        Property Area As Double
        Property DT As Integer
        ReadOnly Property Durata As Double
        ReadOnly Property Pioggia As List(Of Double)
        ReadOnly Property PioggiaNetta As List(Of Double)
        ReadOnly Property PioggiaPersa As List(Of Double)
        ''' <summary>
        ''' Declared alongside Pioggia, PioggiaNetta and PioggiaPersa as a separate list, so the two
        ''' sets of values are exposed independently.
        ''' </summary>
        ReadOnly Property PioggiaCalcolo As List(Of Double)
        ReadOnly Property PioggiaNettaCalcolo As List(Of Double)
        ReadOnly Property PioggiaPersaCalcolo As List(Of Double)
        ReadOnly Property AltezzaAfflusso As Double
        ReadOnly Property VolumeAfflusso As Double
        ReadOnly Property AltezzaAfflussoNetto As Double
        ReadOnly Property AltezzaPerdita As Double
        ReadOnly Property VolumeDeflusso As Double
        ReadOnly Property AltezzaDeflusso As Double
        ReadOnly Property CoeffDeflusso As Double
        ReadOnly Property QMax As Double
        ReadOnly Property CoeffUdom As Double
        ''' <summary>
        ''' An integer step index, whereas TempoPicco is a Double.
        ''' </summary>
        ReadOnly Property IntervalloPicco As Integer
        ReadOnly Property TempoPicco As Double
        ReadOnly Property Portata As List(Of Double)
        ReadOnly Property IsIdrogrammaCalcolato As Boolean
        ReadOnly Property ImpostazioniGrafico As Impostazioni
        Sub DisegnaIdrogramma(ByVal G As Grafico)
        Property IdrogrammaErrore(Optional remove As Boolean = False) As IdrogrammaErroreDelegate
        ''' <summary>
        ''' Uses the general GenericEventDelegate rather than a dedicated type, unlike
        ''' IdrogrammaErrore.
        ''' </summary>
        Property IdrogrammaCalcolato(Optional remove As Boolean = False) As GenericEventDelegate
    End Interface

End Namespace
