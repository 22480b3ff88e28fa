' Event data that carries one TipoStatoSerie value, set when constructed and readable by event
' handlers.
Imports DormeTo.Stat.Enums

Namespace StatEventArgs
    Public Class StatoSerieEventArgs
        Inherits EventArgs

        ''' <summary>
        ''' Assigned only in the constructor, so the value stays fixed for the object's lifetime.
        ''' </summary>
        Private _Stato As TipoStatoSerie
        Sub New(ByVal stato As TipoStatoSerie)
            _Stato = stato
        End Sub
        Public ReadOnly Property Stato() As TipoStatoSerie
            Get
                Return _Stato
            End Get
        End Property

    End Class

End Namespace
