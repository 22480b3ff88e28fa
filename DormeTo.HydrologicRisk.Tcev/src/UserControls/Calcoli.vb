Imports System.Globalization
Imports DormeTo.HydrologicRisk.Tcev.Enums

Namespace UserControls
    ''' <summary>
    ''' Calcolatrice della distribuzione corrente dell'oggetto Tcev: dal tempo di ritorno il
    ''' frattile (e per la TCEV il fattore di crescita), da un valore la probabilità di non
    ''' superamento e il tempo di ritorno. I numeri si scrivono con il punto decimale.
    ''' </summary>
    Public Class Calcoli

        Private _tcev As Tcev

        Public Sub SetTcev(ByVal t As Tcev)
            _tcev = t
            ' Il fattore di crescita esiste solo per la TCEV
            CrescitaLabel.Visible = (t.DistribuzioneCorrente = TipoDistribuzione.TCEV)
            CrescitaTextBox.Visible = CrescitaLabel.Visible
        End Sub

        Private Sub FrattileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FrattileButton.Click
            Dim ritorno As Double
            If Not Double.TryParse(RitornoTextBox.Text, NumberStyles.Float, CultureInfo.InvariantCulture, ritorno) Then Return
            If _tcev.DistribuzioneCorrente = TipoDistribuzione.TCEV Then
                FrattileTextBox.Text = Testo(_tcev.Frattile(ritorno))
                _tcev.CalcoloEta()
                CrescitaTextBox.Text = Testo(_tcev.FattoreCrescita(ritorno))
            Else
                FrattileTextBox.Text = Testo(_tcev.FrattileGumbel(ritorno))
            End If
        End Sub

        Private Sub ProbabilitaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ProbabilitaButton.Click
            Dim x As Double
            If Not Double.TryParse(ValoreTextBox.Text, NumberStyles.Float, CultureInfo.InvariantCulture, x) Then Return
            Dim f As Double = If(_tcev.DistribuzioneCorrente = TipoDistribuzione.TCEV, _tcev.CDF(x), _tcev.CDFGumbel(x))
            ProbabilitaTextBox.Text = f.ToString("0.000000", CultureInfo.InvariantCulture)
            TempoRitornoTextBox.Text = Testo(1 / (1 - f))
        End Sub

        Private Shared Function Testo(ByVal valore As Double) As String
            Return valore.ToString("0.###", CultureInfo.InvariantCulture)
        End Function
    End Class
End Namespace
