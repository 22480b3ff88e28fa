Namespace TcevEventArgs
    ''' <summary>
    ''' Sollevato quando la stima non si può fare; Motivo ne dice la ragione.
    ''' </summary>
    Public Class StimaFallitaEventArgs
        Inherits EventArgs

        Private _motivo As String

        Public Sub New(ByVal motivo As String)
            _motivo = motivo
        End Sub

        Public ReadOnly Property Motivo As String
            Get
                Return _motivo
            End Get
        End Property
    End Class
End Namespace
