Imports System.Globalization

Namespace Common

    ''' <summary>
    ''' Funzioni comuni agli editor degli oggetti e alle finestre di dialogo: lettura dei numeri
    ''' dalle caselle di testo, filtri dei tasti, guida e titolo delle finestre.
    ''' </summary>
    Partial Public Module Helper

#Region " Lettura dei numeri "
        ''' <summary>
        ''' Legge il numero scritto nella casella con il formato indicato. Un testo vuoto o non
        ''' numerico dà NaN e segna la casella sull'ErrorProvider; un numero valido toglie il segno.
        ''' </summary>
        Public Function LeggiDouble(ByVal casella As Control, ByVal formato As NumberFormatInfo, ByVal errori As ErrorProvider) As Double
            Dim valore As Double
            If Double.TryParse(casella.Text, NumberStyles.Float, formato, valore) Then
                errori.SetError(casella, String.Empty)
                Return valore
            End If
            errori.SetError(casella, Double.NaN.ToString(formato))
            Return Double.NaN
        End Function

        Public Function ReadDataFromControl(ByVal casella As Control, ByVal formato As NumberFormatInfo, ByVal errori As ErrorProvider) As Double
            Return LeggiDouble(casella, formato, errori)
        End Function

        Public Function StringToDouble(ByVal casella As Control, ByVal formato As NumberFormatInfo, ByVal errori As ErrorProvider) As Double
            Return LeggiDouble(casella, formato, errori)
        End Function

        Public Function GetNumberFromTextBox(ByVal casella As Control, ByVal formato As NumberFormatInfo, ByVal errori As ErrorProvider) As Double
            Return LeggiDouble(casella, formato, errori)
        End Function

        Public Function GetDouble(ByVal casella As Control, ByVal formato As NumberFormatInfo, ByVal errori As ErrorProvider) As Double
            Return LeggiDouble(casella, formato, errori)
        End Function
#End Region

#Region " Guida e titolo "
        ''' <summary>
        ''' Collega il provider al file della guida che sta accanto al programma.
        ''' </summary>
        Public Sub SetHelp(ByVal provider As HelpProvider)
            provider.HelpNamespace = IO.Path.Combine(Application.StartupPath, My.Settings.helpFile)
        End Sub

        ''' <summary>
        ''' Scrive il titolo nella barra in testa a un editor o a una finestra.
        ''' </summary>
        Public Sub DrawWindowTitle(ByVal g As Graphics, ByVal titolo As String)
            Using carattere As New Font(SystemFonts.DialogFont.FontFamily, 12, FontStyle.Bold)
                g.DrawString(titolo, carattere, Brushes.DarkBlue, 8, 8)
            End Using
        End Sub
#End Region

#Region " Filtri dei tasti "
        ''' <summary>
        ''' Numero decimale: cifre, separatore decimale e segno meno.
        ''' </summary>
        Public Sub Decimal_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse ".-".IndexOf(e.KeyChar) >= 0)
        End Sub

        Public Sub Double_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub RealNumber_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub Numeric_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub NumericKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub FiltroNumerico(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub ValoriNumericiPuntoDecimale_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub NumericUpDown_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Decimal_TextBox_KeyPress(sender, e)
        End Sub

        ''' <summary>
        ''' Numero intero positivo: solo cifre.
        ''' </summary>
        Public Sub Integer_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
        End Sub

        Public Sub IntNumber_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Integer_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub PositiveInteger_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Integer_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub OnlyNumber(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            Integer_TextBox_KeyPress(sender, e)
        End Sub

        ''' <summary>
        ''' Nome di un oggetto: gli stessi caratteri che l'albero del programma accetta nei nomi.
        ''' </summary>
        Public Sub StringName_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = Not (Char.IsLetterOrDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) OrElse "-_/<> ".IndexOf(e.KeyChar) >= 0)
        End Sub

        Public Sub FileName_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            StringName_TextBox_KeyPress(sender, e)
        End Sub

        ''' <summary>
        ''' Casella in sola lettura, che si riempie solo trascinandovi un oggetto: nessun tasto passa.
        ''' </summary>
        Public Sub NoEdit_TextBox_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = True
        End Sub

        Public Sub KeyPress_ToolStripTextBox(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            NoEdit_TextBox_KeyPress(sender, e)
        End Sub

        Public Sub Numbers_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            NoEdit_TextBox_KeyPress(sender, e)
        End Sub
#End Region

    End Module

End Namespace
