Imports System.Globalization

''' <summary>
''' Disegna la formula della distribuzione con i valori correnti dei parametri; con parametri
''' NaN la formula resta senza numeri. Il carattere si riduce finché il testo entra nell'area.
''' </summary>
Public Class Formula

#Region "Shared Methods"
    ''' <summary>
    ''' The four TCEV parameters replace the symbols only when none is NaN. The invariant culture
    ''' keeps a decimal point whatever the system locale, and 0.#### drops trailing zeros, so 2.5
    ''' prints as 2.5 and 1/3 as 0.3333.
    ''' </summary>
    Public Shared Sub DrawTcev(ByVal g As Graphics, ByVal s As Size, ByVal t As Tcev)
        Dim testo As String = "F(x) = exp[-Λ1·exp(-x/θ1) - Λ2·exp(-x/θ2)]"
        If ConNumeri(t.L1, t.T1, t.L2, t.T2) Then
            testo = String.Format(CultureInfo.InvariantCulture, "F(x) = exp[-{0:0.####}·exp(-x/{1:0.####}) - {2:0.####}·exp(-x/{3:0.####})]", t.L1, t.T1, t.L2, t.T2)
        End If
        Disegna(g, s, testo)
    End Sub

    Public Shared Sub DrawGumbel(ByVal g As Graphics, ByVal s As Size, ByVal t As Tcev)
        Dim testo As String = "F(x) = exp[-exp(-α·(x - ε))]"
        If ConNumeri(t.Alfa, t.Epsilon) Then
            testo = String.Format(CultureInfo.InvariantCulture, "F(x) = exp[-exp(-{0:0.####}·(x - {1:0.####}))]", t.Alfa, t.Epsilon)
        End If
        Disegna(g, s, testo)
    End Sub

    ''' <summary>
    ''' Curva di crescita K = x/(θ1·η): F(K) = exp[-Λ1·exp(-η·K) - Λ2·exp(-η·K/θ*)], con η del
    ''' CalcoloEta precedente.
    ''' </summary>
    Public Shared Sub DrawCurvaCrescita(ByVal g As Graphics, ByVal s As Size, ByVal t As Tcev)
        Dim testo As String = "F(K) = exp[-Λ1·exp(-η·K) - Λ2·exp(-η·K/θ*)]"
        If ConNumeri(t.L1, t.L2, t.Eta, t.Ts) Then
            ' The second exponent shows the coefficient as η divided by θ*, so each term reads as
            ' a number times K. For example, Eta 2 and Ts 4 print exp(-0.5·K).
            testo = String.Format(CultureInfo.InvariantCulture, "F(K) = exp[-{0:0.####}·exp(-{2:0.####}·K) - {1:0.####}·exp(-{3:0.####}·K)]", t.L1, t.L2, t.Eta, t.Eta / t.Ts)
        End If
        Disegna(g, s, testo)
    End Sub
#End Region

#Region "Private Methods"
    ''' <summary>
    ''' Infinities are not NaN, so they count as numbers here.
    ''' </summary>
    Private Shared Function ConNumeri(ByVal ParamArray valori() As Double) As Boolean
        Return Not valori.Any(Function(v) Double.IsNaN(v))
    End Function

    Private Shared Sub Disegna(ByVal g As Graphics, ByVal s As Size, ByVal testo As String)
        Dim dimensione As Single = 12
        Dim carattere As New Font(FontFamily.GenericSansSerif, dimensione)
        ' The font shrinks by half a point from 12 until the text fits the width less 4 px. It
        ' stops at 4 points, and the text is drawn at that size whatever its width.
        Do While g.MeasureString(testo, carattere).Width > s.Width - 4 AndAlso dimensione > 4
            carattere.Dispose()
            dimensione -= 0.5F
            carattere = New Font(FontFamily.GenericSansSerif, dimensione)
        Loop
        Dim altezza As Single = g.MeasureString(testo, carattere).Height
        ' The text sits 2 px from the left and is centred vertically. For example, a 60 px area
        ' with 20 px text gives y = 20.
        g.DrawString(testo, carattere, Brushes.Black, 2, (s.Height - altezza) / 2)
        carattere.Dispose()
    End Sub
#End Region

End Class
