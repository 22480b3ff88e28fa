Namespace UserControls
    ''' <summary>
    ''' Stato della stima di un oggetto Tcev: in corso, completata, oppure non riuscita con il
    ''' motivo che porta StimaFallita.
    ''' </summary>
    Public Class Avanzamento

        Private WithEvents _tcev As Tcev

        Public Sub SetTcev(ByVal t As Tcev)
            _tcev = t
        End Sub

        Private Sub _tcev_StimaAvviata(ByVal sender As Object, ByVal e As EventArgs) Handles _tcev.StimaAvviata
            StatoLabel.Text = "Stima in corso..."
            ' La stima è sincrona: il testo si ridisegna prima che cominci
            StatoLabel.Refresh()
        End Sub

        Private Sub _tcev_StimaCompletata(ByVal sender As Object, ByVal e As TcevEventArgs.StimaCompletataEventArgs) Handles _tcev.StimaCompletata
            StatoLabel.Text = "Stima completata"
        End Sub

        Private Sub _tcev_StimaFallita(ByVal sender As Object, ByVal e As TcevEventArgs.StimaFallitaEventArgs) Handles _tcev.StimaFallita
            StatoLabel.Text = "Stima non riuscita: " & e.Motivo
        End Sub

        Private Sub Avanzamento_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Disposed
            ' Scollega i gestori dall'oggetto Tcev, che vive più a lungo del controllo
            _tcev = Nothing
        End Sub
    End Class
End Namespace
