Imports DormeTo.Hydrology.Runoff.Enums

Namespace RunoffEventArgs
    ''' <summary>
    ''' Fornisce i dati relativi all'evento sollevato quando si è verificato un tentativo
    ''' di ricavare il profilo di intensità di una Curva Pioggia 
    ''' </summary>
    Public Class CurvaNonCalcolataEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Both fields are written only by the constructor and exposed read-only, so every handler
        ''' of the same event sees identical values.
        ''' </summary>
        Private _numDati As Integer
        Private _motivo As String

        ''' <summary>
        ''' Values are kept as passed, with no range or null check; a zero count or a Nothing reason
        ''' reaches handlers unchanged.
        ''' </summary>
        Public Sub New(ByVal numDati As Integer, ByVal motivo As String)
            _numDati = numDati
            _motivo = motivo
        End Sub

        ''' <summary>
        ''' Restituisce il numero di dati coinvolto nel calcolo
        ''' </summary>
        Public ReadOnly Property NumDati() As Integer
            Get
                Return _numDati
            End Get
        End Property

        ''' <summary>
        ''' Restituisce il motivo per il quale non è stato possibile ricavare il
        ''' profilo di intensità
        ''' </summary>
        Public ReadOnly Property Motivo() As String
            Get
                Return _motivo
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi alla curva pioggia per la quale sono stati ricavati 
    ''' i parametri di regressione
    ''' </summary>
    Public Class CurvaPioggiaCalcolataEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Fields are assigned only in the constructor; no member changes them afterwards.
        ''' </summary>
        Private _a As Double
        Private _n As Double
        Private _r As Double


        ''' <summary>
        ''' The three values are stored as given; nothing here checks their signs, ranges or whether
        ''' they are NaN.
        ''' </summary>
        Public Sub New(ByVal a As Double, ByVal n As Double, ByVal r As Double)
            ' Visual Basic ignores case, so inside New the parameters a, n and r hide the
            ' properties of the same name; these lines read the parameters.
            Me._a = a
            Me._n = n
            Me._r = r
        End Sub

        ''' <summary>
        ''' Restituisce il parametro a della curva pioggia
        ''' </summary>
        Public ReadOnly Property a() As Double
            Get
                Return _a
            End Get
        End Property

        ''' <summary>
        ''' Restituisce il parametro n della curva pioggia
        ''' </summary>
        Public ReadOnly Property n() As Double
            Get
                Return _n
            End Get
        End Property

        ''' <summary>
        ''' Restituisce il parametro R della curva pioggia
        ''' </summary>
        Public ReadOnly Property r() As Double
            Get
                Return _r
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'errore che ha causato il mancato calcolo dei parametri
    ''' di regressione di una curva pioggia
    ''' </summary>
    Public Class CurvaPioggiaErroreEventArgs
        Inherits EventArgs

        Private _messaggio As String

        ''' <summary>
        ''' The message is stored unchanged; a Nothing argument is not replaced by an empty string.
        ''' </summary>
        Public Sub New(ByVal msg As String)
            _messaggio = msg
        End Sub

        ''' <summary>
        ''' Restituisce il messaggio di errore
        ''' </summary>
        Public ReadOnly Property Messaggio() As String
            Get
                Return _messaggio
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'evento sollevato quando l'elaborazione viene modificata
    ''' </summary>
    Public Class ElaborazioneModificataEventArgs
        Inherits EventArgs

        Private _stato As TipoModificaElaborazione

        ''' <summary>
        ''' An enum variable can hold any integer, including values with no declared member, and
        ''' none is rejected here.
        ''' </summary>
        Public Sub New(ByVal stato As TipoModificaElaborazione)
            _stato = stato
        End Sub

        ''' <summary>
        ''' Restituisce il tipo di modifica dell'elaborazione
        ''' </summary>
        Public ReadOnly Property Stato() As TipoModificaElaborazione
            Get
                Return _stato
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'evento sollevato quando la serie di osservazioni viene
    ''' modificata
    ''' </summary>
    Public Class SerieModificataEventArgs
        Inherits EventArgs

        Private _stato As TipoModificaSerie

        ''' <summary>
        ''' As above, the value is stored without checking that it is a declared member of
        ''' TipoModificaSerie.
        ''' </summary>
        Public Sub New(ByVal stato As TipoModificaSerie)
            _stato = stato
        End Sub

        ''' <summary>
        ''' Restituisce il tipo di modifica della serie
        ''' </summary>
        Public ReadOnly Property Stato() As TipoModificaSerie
            Get
                Return _stato
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'evento sollevato quando lo stato della Stazione viene
    ''' modificata
    ''' </summary>
    Public Class StazioneModificataEventArgs
        Inherits EventArgs

        Private _stato As TipoModificaStazione
        Private _serieModificata As SerieOsservazioni

        ''' <summary>
        ''' Neither argument is validated; serieModificata may arrive as Nothing and is handed to
        ''' handlers exactly as received.
        ''' </summary>
        Public Sub New(ByVal stato As TipoModificaStazione, ByVal serieModificata As SerieOsservazioni)
            _stato = stato
            _serieModificata = serieModificata
        End Sub

        ''' <summary>
        ''' Restituisce lo stato della Stazione
        ''' </summary>
        Public ReadOnly Property Stato() As TipoModificaStazione
            Get
                Return _stato
            End Get
        End Property

        ''' <summary>
        ''' Restituisce la serie modificata
        ''' </summary>
        Public ReadOnly Property SerieModificata() As SerieOsservazioni
            Get
                Return _serieModificata
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'evento sollevato quando la modifica delle Curve Pioggia
    ''' ha aggiunto, rimosso o modificato almeno uno dei dati della Curva Pioggia
    ''' </summary>
    Public Class InsiemeCurvaPioggiaModificatoEventArgs
        Inherits EventArgs

        Private _tipo As OpModificaInsieme
        Private _numDati As Integer
        Private _dato As CurvaPioggia.Punto

        ''' <summary>
        ''' The count and the single point are stored independently; nothing checks that numDati
        ''' agrees with dato.
        ''' </summary>
        Public Sub New(ByVal tipo As OpModificaInsieme, ByVal numDati As Integer, ByVal dato As CurvaPioggia.Punto)
            _tipo = tipo
            _numDati = numDati
            _dato = dato
        End Sub

        ''' <summary>
        ''' Restituisce il tipo di operazione che ha causato la modifica dei dati di un insieme 
        '''  di Curve Pioggia
        ''' </summary>
        Public ReadOnly Property TipoOperazione() As OpModificaInsieme
            Get
                Return _tipo
            End Get
        End Property

        ''' <summary>
        ''' Restituisce il numero di dati che sono stati aggiunti, rimossi o modificati
        ''' </summary>
        Public ReadOnly Property NumDati() As Integer
            Get
                Return _numDati
            End Get
        End Property

        ''' <summary>
        ''' Restituisce il dato che è stato aggiunto o rimosso
        ''' </summary>
        Public ReadOnly Property Dato() As CurvaPioggia.Punto
            Get
                Return _dato
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'errore che ha causato il mancato calcolo del profilo di un
    ''' pluviogramma
    ''' </summary>
    Public Class PluviogrammaErroreEventArgs
        Inherits EventArgs

        Private _tipoErrore As ErroriPluviogramma
        Private _descrizione As String

        ''' <summary>
        ''' Handlers should branch on the error kind; the description is free text stored without
        ''' any check and may be Nothing.
        ''' </summary>
        Public Sub New(ByVal tipoErrore As ErroriPluviogramma, ByVal descrizione As String)
            _tipoErrore = tipoErrore
            _descrizione = descrizione
        End Sub

        ''' <summary>
        ''' Restituisce il tipo di errore
        ''' </summary>
        Public ReadOnly Property Errore() As ErroriPluviogramma
            Get
                Return Me._tipoErrore
            End Get
        End Property

        ''' <summary>
        ''' Restituisce una descrizione dell'errore avvenuto
        ''' </summary>
        Public ReadOnly Property Descrizione() As String
            Get
                Return Me._descrizione
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Fornisce i dati relativi all'errore che ha causato il mancato calcolo di un
    ''' idrogramma
    ''' </summary>
    Public Class IdrogrammaErroreEventArgs
        Inherits EventArgs

        Private _tipoErrore As ErroriIdrogramma
        Private _descrizione As String

        ''' <summary>
        ''' Same contract as PluviogrammaErroreEventArgs: the kind and the text are stored as given
        ''' and never changed afterwards.
        ''' </summary>
        Public Sub New(ByVal tipoErrore As ErroriIdrogramma, ByVal descrizione As String)
            _tipoErrore = tipoErrore
            _descrizione = descrizione
        End Sub

        ''' <summary>
        ''' Restituisce il tipo di errore
        ''' </summary>
        Public ReadOnly Property Errore() As ErroriIdrogramma
            Get
                Return Me._tipoErrore
            End Get
        End Property

        ''' <summary>
        ''' Restituisce una descrizione dell'errore avvenuto
        ''' </summary>
        Public ReadOnly Property Descrizione() As String
            Get
                Return Me._descrizione
            End Get
        End Property
    End Class

End Namespace
