Namespace Enums

#Region "ENUMERATORS"

    ''' <summary>
    ''' Scale of the three axes (X, Y, Y2) that Grafico builds for each chart type. The second names
    ''' are the ones the chart users pass; each stands for the layout its chart draws.
    ''' </summary>
    Public Enum TipoGrafico
        ''' <summary>X, Y e Y2 lineari</summary>
        Lineare
        ''' <summary>X lineare, Y e Y2 su carta di Gumbel</summary>
        Gumbel
        ''' <summary>X logaritmica, Y e Y2 su carta di Gumbel</summary>
        LogX_Gumbel
        LogX
        LogY
        LogY2
        LogX_LogY
        LogX_LogY2
        LogY_LogY2
        LogX_LogY_LogY2
        ''' <summary>Idrogramma con pioggia su Y2 rovesciato</summary>
        Cartesiano = Lineare
        ''' <summary>Pluviogramma a istogramma</summary>
        Classico = Lineare
        ''' <summary>Serie delle osservazioni per indice</summary>
        Serie = Lineare
        ''' <summary>Curve di possibilità pluviometrica</summary>
        FigurePioggia = Lineare
        GraficoBase = Lineare
        ''' <summary>Funzione di ripartizione e campione su carta probabilistica</summary>
        Dispersione = Gumbel
        CurvaDiCrescita = Gumbel
    End Enum

    ''' <summary>
    ''' Colour mode of the series. The other names all draw in colour.
    ''' </summary>
    Public Enum ModoStampa
        Colore
        BiancoNero
        Standard = Colore
        Grafico = Colore
        Colori_A_Coppie = Colore
        DouoleLog = Colore
        Legend_Grid_X = Colore
        MigliorRisoluzione = Colore
        SuPrintDocument = Colore
    End Enum

    Public Enum TipoSerie
        Istogramma
        Punti
        Linee
        LineeConIndicatori
        Lineare = Linee
        Poligonale = Linee
        Curve = Linee
        CurvaDiCrescita = Linee
        Points = Punti
        Scatter = Punti
        Descreta = Punti
        DatiIyt = Punti
        PuntoLinea = LineeConIndicatori
    End Enum

    Public Enum ScalaAsse
        Lineare
        Logaritmica
        Gumbel
    End Enum

    Public Enum Asse
        Assex
        Assey
        Assey2
    End Enum

    Public Enum TipoSimbolo
        Cerchio
        Quadrato
    End Enum

    ''' <summary>
    ''' Corner of the plot area where the legend is first placed.
    ''' </summary>
    Public Enum StartPosLeg
        UpperRight
        LowerRight
        UpperLeft
        LowerLeft
        BottomRight = LowerRight
        BottomStartPos = LowerRight
        Destra = LowerRight
        InAltoSX = UpperLeft
        MinX = UpperLeft
        Max = UpperRight
        None = UpperRight
    End Enum

    Public Enum Direzione
        Up
        Down
        Left
        Right
        Center
    End Enum

    Public Enum FormatoNumero
        VirgolaFissa
        Esponenziale
        Grado
        Tempo
        Scientifico1 = Esponenziale
    End Enum

#End Region

End Namespace
