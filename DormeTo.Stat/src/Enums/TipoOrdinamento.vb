Namespace Enums

#Region "Types"

#Region "Enums"


    ''' <summary>
    ''' Indica la tipologia di ordinamento da effettuare.
    ''' </summary>
    Public Enum TipoOrdinamento
        ''' <summary>
        ''' As value 0, Crescente is the default for uninitialised variables.
        ''' </summary>
        Crescente = 0
        Decrescente = 1
    End Enum

#End Region
#End Region

End Namespace
