''' <summary>
''' Contenuto degli appunti per taglia, copia e incolla di progetti ed elementi: l'operazione e gli
''' oggetti. Si copia negli appunti per serializzazione, per cui gli oggetti letti dagli appunti sono
''' copie: ElencoProgetti ritrova gli originali per ID.
''' </summary>
<Serializable()> _
Friend Class PasteArgs

    Friend Enum OpType
        Taglia
        Copia
        Cut = Taglia
        Copy = Copia
    End Enum

    Private ReadOnly _operazione As OpType
    Private ReadOnly _oggetti As List(Of Object)

    Friend Sub New(ByVal operazione As OpType, ByVal oggetti As List(Of Object))
        _operazione = operazione
        _oggetti = oggetti
    End Sub

    Friend ReadOnly Property Operazione() As OpType
        Get
            Return _operazione
        End Get
    End Property

    Friend ReadOnly Property Oggetti() As List(Of Object)
        Get
            Return _oggetti
        End Get
    End Property

End Class
