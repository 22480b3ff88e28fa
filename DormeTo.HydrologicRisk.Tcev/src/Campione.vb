''' <summary>
''' Campione dei massimi annuali su cui si stimano i parametri.
''' </summary>
Public Class Campione

    Private _dati As New List(Of Double)

    Public ReadOnly Property Dati As List(Of Double)
        Get
            Return _dati
        End Get
    End Property

    Public Sub AddDato(ByVal valore As Double)
        _dati.Add(valore)
    End Sub

    ''' <summary>
    ''' Media aritmetica; NaN per un campione vuoto.
    ''' </summary>
    Friend ReadOnly Property Media As Double
        Get
            Return _dati.Sum() / _dati.Count
        End Get
    End Property

    ''' <summary>
    ''' Scarto quadratico medio con n - 1 al denominatore.
    ''' </summary>
    Friend ReadOnly Property ScartoQuadratico As Double
        Get
            Dim m As Double = Media
            Return Math.Sqrt(_dati.Sum(Function(x) (x - m) * (x - m)) / (_dati.Count - 1))
        End Get
    End Property
End Class
