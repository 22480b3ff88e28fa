Namespace TcevEventArgs
    ''' <summary>
    ''' Sollevato al termine di una stima riuscita; i parametri si leggono dall'oggetto Tcev.
    ''' </summary>
    Public Class StimaCompletataEventArgs
        Inherits EventArgs
    End Class
End Namespace
