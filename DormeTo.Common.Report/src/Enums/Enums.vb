Namespace Enums

#Region "ENUMERATORS"

    ''' <summary>
    ''' Orientamento della pagina A4 del rapporto.
    ''' </summary>
    Public Enum Orientamento
        Portrait
        Landscape
    End Enum

    ''' <summary>
    ''' Allineamento di paragrafi, celle e immagini.
    ''' </summary>
    Public Enum TextAlignment
        Left
        Center
        Right
        Justified
        ' Altro nome usato dai chiamanti
        Justify = Justified
    End Enum

    ''' <summary>
    ''' Stile del carattere. I valori sono quelli degli stili dei Font di iTextSharp.
    ''' </summary>
    Public Enum StileCarattere
        Normale = 0
        Grassetto = 1
        Corsivo = 2
        GrassettoCorsivo = 3
        Sottolineato = 4
        ' Altri nomi usati dai chiamanti per gli stessi valori
        Standard = Normale
        Normal = Normale
        Regular = Normale
        Bold = Grassetto
        Italic = Corsivo
    End Enum

    ''' <summary>
    ''' Stile di un paragrafo: titoli, sottotitoli, corpo del testo, didascalia e testo piccolo
    ''' (vedi Helper.GetStyle).
    ''' </summary>
    Public Enum StileTesto
        ' Titoli
        Titolo
        Titolo1
        Heading
        Titolo2
        Stile3
        Titolo3
        Titolo4
        ' Sottotitoli
        subHeading
        SubTitolo1
        Sottotitolo2
        Sottotitolo3
        Stile4
        NormalBoldTitolo
        ' Corpo del testo
        Normale
        Paragrafo_Normale
        corpo_testo
        ParRegular
        Stile5
        ' Didascalia
        Didascalia
        ' Testo piccolo
        normalsmall
        Dettaglio
        ' Altri nomi usati dai chiamanti
        Normal = Normale
        Titolo_3 = Titolo3
    End Enum

    ''' <summary>
    ''' Famiglia del carattere.
    ''' </summary>
    Public Enum FontType
        Helvetica
        Times
        Courier
        Symbol
    End Enum

    ''' <summary>
    ''' Testo a pedice o ad apice.
    ''' </summary>
    Public Enum TextRise
        Subscript
        Super
        ' Altri nomi usati dai chiamanti
        [Sub] = Subscript
        Pedice = Subscript
        InfSubscript = Subscript
    End Enum

#End Region
End Namespace
