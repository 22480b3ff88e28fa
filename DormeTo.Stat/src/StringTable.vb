''' <summary>
''' Tabella dei testi interni del controllo (nomi, etichette, formati): la consultazione per
''' indice restituisce sempre String.Empty, i testi non fanno parte del progetto.
''' </summary>
Friend NotInheritable Class StringTable

    Private Sub New()
    End Sub

    Friend Shared Function Intern(ByVal id As Integer) As String
        Return String.Empty
    End Function

End Class
