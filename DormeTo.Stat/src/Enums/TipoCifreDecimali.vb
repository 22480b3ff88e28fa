Namespace Enums

#Region "Types"

#Region "Enums"

    ''' <summary>
    ''' Indica le cifre decimali da considerare 
    ''' per la formattazione dei valori interessati.
    ''' </summary>
    Public Enum TipoCifreDecimali
        ''' <summary>
        ''' Explicit values run without gaps from 0 to 6, one per formatted quantity.
        ''' </summary>
        DatoSerie = 0
        Minimo = 1
        Massimo = 2
        Media = 3
        DevStd = 4
        CoeffVariazione = 5
        Asimmetria = 6
    End Enum

#End Region
#End Region

End Namespace
