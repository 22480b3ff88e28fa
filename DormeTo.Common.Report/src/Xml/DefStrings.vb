Namespace Xml

    ''' <summary>
    ''' Testi del rapporto cercati per identificativo. La tabella dei testi non è nel progetto:
    ''' ogni ricerca restituisce String.Empty.
    ''' </summary>
    Friend Module DefStrings

        Friend Function GetDefString(ByVal id As Integer) As String
            Return String.Empty
        End Function

    End Module

End Namespace
