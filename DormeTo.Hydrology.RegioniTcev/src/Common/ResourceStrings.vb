Namespace Common
    ''' <summary>
    ''' Testi della libreria per identificativo: nessuna tabella, testo vuoto.
    ''' </summary>
    Friend NotInheritable Class ResourceStrings
        Friend Shared Function ir(ByVal id As Integer) As String
            Return String.Empty
        End Function
    End Class
End Namespace
