' Draws a rainfall-curve label: "a =" with its value in mm/ora on the baseline, then n raised like
' an exponent. Before drawing, DisegnaCurvaPioggia calls impostaFont, which rebuilds the shared
' font fields and shrinks them until the estimated label width fits the target size.
' CurvaPioggiaToImage runs that draw twice, first on a hidden panel and then on a bitmap. The
' fonts are shared state, so the drawing code uses whatever sizes the most recent impostaFont call
' left.
Imports System.Drawing.Imaging
Imports System.CodeDom.Compiler
Imports DormeTo.Hydrology.Runoff.Interfaces

Namespace Common

    Public Class GraphFormula

#Region "Shared Declarations"

        ''' <summary>
        ''' A black brush, created once by the shared constructor, paints every string.
        ''' </summary>
        Private Shared BrushFont As SolidBrush
        Private Shared PenLine As Pen
        ''' <summary>
        ''' impostaFont replaces these fonts on every call; drawing reads only FontSubTitleCurva and
        ''' FontLabelCurva1.
        ''' </summary>
        Private Shared FontSubTitleCurva, FontTitleCurva, FontLabelCurva1, FontLabelCurva, FontTitle, FontText As _
            Font

#End Region

#Region "Shared Constructors"

        Shared Sub New()
            BrushFont = New SolidBrush(Color.Black)
            PenLine = New Pen(Color.Black, 1)
        End Sub


#End Region


#Region "Shared Methods"


        Public Shared Sub DisegnaCurvaPioggia(ByVal g As Graphics, ByVal s As Size, ByVal curva As ICurvaPioggia)
            impostaFont(g, s, curva)
            Dim HeightFont As Single = FontSubTitleCurva.Size
            Dim HeightFontA As Single = FontLabelCurva1.Size
            Dim initial = 2
            Dim X = initial
            ' Y is the baseline: half the height plus half the title font size, so at height 200
            ' with 12 pt, Y = 106. Text is drawn at Y minus its measured height so it ends on that
            ' baseline.
            Dim Y As Integer = CInt(s.Height / 2 + HeightFont / 2)
            ' n is lifted above the baseline by the title size plus 1.4 times the label size: 106
            ' - 12 - 12.6 gives 81.
            Dim SY As Integer = CInt(Y - HeightFont - 1.4 * HeightFontA)
            Dim SizeF = g.MeasureString("a =", FontSubTitleCurva)
            g.DrawString("a =", FontSubTitleCurva, BrushFont, X, Y - SizeF.Height)
            ' Subtracting 4 pulls the value closer to "a =".
            X += CInt(SizeF.Width) - 4

            ' A NaN coefficient is shown as "NC" instead of a number.
            If Not Double.IsNaN(curva.a) Then
                SizeF = g.MeasureString(curva.a.ToString("F3") + " mm/ora", FontSubTitleCurva)
                g.DrawString(curva.a.ToString("F3") + " mm/ora", FontSubTitleCurva, BrushFont, X, Y - SizeF.Height)
                X += CInt(SizeF.Width)
            Else
                SizeF = g.MeasureString("NC", FontSubTitleCurva)
                g.DrawString("NC", FontSubTitleCurva, BrushFont, X, Y - SizeF.Height)
                X += CInt(SizeF.Width)
            End If

            If Not Double.IsNaN(curva.n) Then
                SizeF = g.MeasureString(curva.n.ToString("F3"), FontLabelCurva1)
                g.DrawString(curva.n.ToString("F3"), FontLabelCurva1, BrushFont, X, SY)
                ' These width factors (0.85 and 0.75) match the ones impostaFont uses in its fit
                ' estimate.
                X += CInt(SizeF.Width * 0.85)
            Else
                SizeF = g.MeasureString("n =", FontLabelCurva1)
                g.DrawString("n =", FontLabelCurva1, BrushFont, X, SY)
                X += CInt(SizeF.Width * 0.75)
            End If
        End Sub

        ''' <summary>
        ''' Draws once on a hidden 1000x200 panel so the fonts are sized. It then draws again into
        ''' a bitmap of the panel's size: libgdiplus (Mono) cannot record a metafile, so the EMF
        ''' of the panel's device context is not used.
        ''' </summary>
        Public Shared Function CurvaPioggiaToImage(ByVal curva As ICurvaPioggia) As Bitmap
            Dim viewTemp As Panel
            Dim g As Graphics
            Dim img As Bitmap
            Dim gr As Graphics

            viewTemp = New Panel
            viewTemp.Size = New Size(1000, 200)

            gr = viewTemp.CreateGraphics()
            DisegnaCurvaPioggia(gr, viewTemp.Size, curva)

            img = New Bitmap(viewTemp.Width, viewTemp.Height)
            g = Graphics.FromImage(img)
            ' A new bitmap starts transparent, so it is filled white before the text is drawn.
            g.Clear(Color.White)

            ' This call reruns impostaFont against the bitmap's Graphics, so the fonts are
            ' recomputed for this surface.
            DisegnaCurvaPioggia(g, viewTemp.Size, curva)

            g.Dispose()
            g = Nothing
            gr = Nothing
            Return img
        End Function

        Private Shared Sub impostaFont(ByVal g As Graphics, ByVal s As Size, ByVal curva As ICurvaPioggia)
            Dim sizeText As SizeF
            ' Sizes start at 12 pt for titles and 9 pt for labels, and both drop by 0.1 pt on each
            ' failed pass.
            Dim sizeTextT As Single = 12
            Dim sizeTextL As Single = 9
            Dim SizeStepLabel As Single = -0.1F
            Dim sizeStepText As Single
            Dim xCur As Integer

            sizeStepText = SizeStepLabel
            Do
                ' xCur follows the same left-to-right path as the drawing code, starting at the
                ' same 2-pixel offset.
                xCur = 2
                FontSubTitleCurva = New Font(FontFamily.GenericSansSerif, sizeTextT, FontStyle.Regular)
                FontTitleCurva = New Font(FontFamily.GenericSansSerif, sizeTextT, FontStyle.Italic)
                FontLabelCurva1 = New Font(FontFamily.GenericSansSerif, sizeTextL, FontStyle.Regular)
                FontLabelCurva = New Font(FontFamily.GenericSansSerif, sizeTextL, FontStyle.Italic)
                FontTitle = New Font("Arial", sizeTextT, FontStyle.Regular)
                FontText = New Font("Arial", sizeTextL, FontStyle.Regular)
                sizeText = g.MeasureString("a =", FontSubTitleCurva)
                xCur = xCur + (CInt(sizeText.Width) - 4)

                If Not Double.IsNaN(curva.a) Then
                    sizeText = g.MeasureString(curva.a.ToString("F3") + " mm/ora", FontSubTitleCurva)
                    xCur = xCur + CInt(sizeText.Width)
                Else
                    sizeText = g.MeasureString("NC", FontTitle)
                    xCur = xCur + CInt(sizeText.Width)
                End If
                If Not Double.IsNaN(curva.n) Then
                    sizeText = g.MeasureString("n =" + curva.n.ToString("F3"), FontLabelCurva1)
                    xCur = xCur + CInt(sizeText.Width * 0.85)
                Else
                    sizeText = g.MeasureString("n =", FontLabelCurva1)
                    xCur = xCur + CInt(sizeText.Width * 0.75)
                End If
                ' A 10-pixel margin is added before the estimate is compared with the available
                ' width.
                xCur = xCur + 10

                ' If the estimate is too wide, for example 1030 against 1000, both sizes shrink to
                ' 11.9 and 8.9 and the label is measured again. If the sizes ever reach zero, the
                ' Font constructor throws.
                If xCur > s.Width Then
                    sizeTextT += sizeStepText
                    sizeTextL += sizeStepText
                End If
            Loop While xCur > s.Width
        End Sub


#End Region
    End Class


End Namespace
