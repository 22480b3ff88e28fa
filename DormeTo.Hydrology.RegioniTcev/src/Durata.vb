''' <summary>
''' Durata in minuti, come voce della lista delle durate
''' </summary>
Friend Class Durata
    Private ReadOnly _value As Integer

    Public Sub New(ByVal minuti As Integer)
        _value = minuti
    End Sub

    Public ReadOnly Property Value As Integer
        Get
            Return _value
        End Get
    End Property

    Public Overrides Function ToString() As String
        Return _value.ToString
    End Function
End Class
