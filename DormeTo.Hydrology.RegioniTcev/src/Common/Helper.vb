Imports System.Globalization

Namespace Common
    ''' <summary>
    ''' Filtri di tastiera e lettura dei numeri delle finestre dei parametri regionali
    ''' </summary>
    Friend NotInheritable Class Helper

#Region " Filtri di tastiera "
        ''' <summary>
        ''' Numero decimale: solo cifre, tasti di controllo e un solo punto decimale.
        ''' </summary>
        Friend Shared Sub Key_Press(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            If Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar) Then Return
            If e.KeyChar = "."c AndAlso CType(sender, Control).Text.IndexOf("."c) = -1 Then Return
            e.Handled = True
        End Sub

        ''' <summary>
        ''' Numero intero: solo cifre e tasti di controllo.
        ''' </summary>
        Friend Shared Sub IntegerKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
            e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
        End Sub
#End Region

#Region " Numeri "
        ''' <summary>
        ''' Legge il numero della casella; se non e' valido la segna nell'ErrorProvider e restituisce NaN.
        ''' </summary>
        Friend Shared Function VALIDA(ByVal box As TextBox, ByVal nfi As NumberFormatInfo, ByVal errore As ErrorProvider) As Double
            Dim valore As Double
            If Double.TryParse(box.Text, NumberStyles.Float, nfi, valore) AndAlso IsNumeroValido(valore) Then
                errore.SetError(box, String.Empty)
                Return valore
            End If
            errore.SetError(box, Double.NaN.ToString(nfi))
            Return Double.NaN
        End Function

        ''' <summary>
        ''' True se il valore e' un numero valido (ne' NaN ne' infinito)
        ''' </summary>
        Friend Shared Function IsNumeroValido(ByVal valore As Double) As Boolean
            Return Not IsNaN_Or_Infinity(valore)
        End Function

        Friend Shared Function IsNaN_Or_Infinity(ByVal valore As Double) As Boolean
            Return Double.IsNaN(valore) OrElse Double.IsInfinity(valore)
        End Function

        ''' <summary>
        ''' Formato numerico con n decimali
        ''' </summary>
        Friend Shared Function StringaFormato(ByVal n As Integer) As String
            Return "F" & n.ToString(CultureInfo.InvariantCulture)
        End Function
#End Region

    End Class
End Namespace
