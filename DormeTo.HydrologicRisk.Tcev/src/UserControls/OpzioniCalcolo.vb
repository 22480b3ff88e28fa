Imports System.Globalization

Namespace UserControls
    ''' <summary>
    ''' Pagina "Opzioni di calcolo": limite delle iterazioni e tolleranza relativa del risolutore di
    ''' massima verosimiglianza. Ogni modifica si salva subito nelle impostazioni della libreria.
    ''' </summary>
    Public Class OpzioniCalcolo

        Private Sub OpzioniCalcolo_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
            SetOpzioni()
            ' I gestori si collegano dopo SetOpzioni, così la lettura dei valori salvati non li
            ' salva di nuovo.
            AddHandler MaxIterazioniNumericUpDown.ValueChanged, AddressOf MaxIterazioniNumericUpDown_ValueChanged
            AddHandler TolleranzaTextBox.TextChanged, AddressOf TolleranzaTextBox_TextChanged
        End Sub

        Private Sub SetOpzioni()
            MaxIterazioniNumericUpDown.Value = My.Settings.MaxIterazioni
            TolleranzaTextBox.Text = My.Settings.Tolleranza.ToString(CultureInfo.InvariantCulture)
        End Sub

        Private Sub MaxIterazioniNumericUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            My.Settings.MaxIterazioni = Convert.ToInt32(MaxIterazioniNumericUpDown.Value)
            My.Settings.Save()
        End Sub

        Private Sub TolleranzaTextBox_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)
            Dim valore As Double
            ' Si salva solo un numero positivo; il testo incompleto mentre si scrive non cambia nulla.
            If Double.TryParse(TolleranzaTextBox.Text, NumberStyles.Float, CultureInfo.InvariantCulture, valore) AndAlso valore > 0 Then
                My.Settings.Tolleranza = valore
                My.Settings.Save()
            End If
        End Sub

        Private Sub RipristinaButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaButton.Click
            My.Settings.Reset()
            SetOpzioni()
        End Sub
    End Class
End Namespace
