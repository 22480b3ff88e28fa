Imports DormeTo.Hydrology.Runoff.Interfaces

Namespace RunoffEventArgs

    ''' <summary>
    ''' Classe per la gestione degli eventi per la classe Progetto
    ''' </summary>
    Friend Class ProjectEventArgs
        Inherits EventArgs


        ''' <summary>
        ''' Progetto da passare tramite l'evento
        ''' </summary>
        Private ReadOnly _progetto As Project

        ''' <summary>
        ''' Proprietà
        ''' </summary>
        Friend ReadOnly Property Progetto() As Project
            Get
                ' The field is ReadOnly, so every handler of one event sees the same project.
                Return _progetto
            End Get
        End Property

        ''' <summary>
        ''' Costruttore
        ''' </summary>
        Friend Sub New(p As Project)
            ' Nothing is accepted here and handed back unchanged by Progetto, so handlers receive
            ' whatever the raiser passed.
            _progetto = p
        End Sub

    End Class

    ''' <summary>
    ''' Classe che descrive gli argomenti degli eventi scatenati da modifiche sugli elementi di una collection
    ''' </summary>
    Friend Class InsiemeModificatoEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Elemento da passare tramite l'evento
        ''' </summary>
        Private _elemento As IBaseObject

        ''' <summary>
        ''' Proprietà che specifica se è stato inserito un singolo elemento (nel caso 
        ''' di aggiunta) oppure un insieme di elementi (nel caso di cancellazione totale)
        ''' </summary>
        Private _inserimentoSingolo As Boolean

        ''' <summary>
        ''' Proprietà
        ''' </summary>
        Friend ReadOnly Property Elemento() As IBaseObject
            Get
                ' Only the constructor assigns these private fields.
                Return _elemento
            End Get
        End Property

        ''' <summary>
        ''' Proprietà
        ''' </summary>
        Friend ReadOnly Property InserimentoSingolo() As Boolean
            Get
                Return _inserimentoSingolo
            End Get
        End Property

        ''' <summary>
        ''' Costruttore
        ''' </summary>
        Public Sub New(e As IBaseObject, insSingolo As Boolean)
            _elemento = e
            ' The flag tells handlers whether Elemento is one inserted item or stands for a set of
            ' elements, as when the whole collection is cleared.
            _inserimentoSingolo = insSingolo
        End Sub

    End Class

End Namespace
