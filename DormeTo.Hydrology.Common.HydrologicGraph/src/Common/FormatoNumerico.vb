' Turns axis values into display strings for a graph and checks numeric text typed into controls.
' The constructor picks fixed-point or exponential notation and a decimal count from the axis and
' scale kinds. The .NET format string is rebuilt from those fields on every call, so a change made
' through a property applies to the next value formatted. Each property setter raises RescaleGraph
' so the owner can redraw. The shared helpers parse and filter text-box input with the same '.'
' decimal separator that Provider uses.
Imports System.Globalization
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums

Namespace Common
Public Class FormatoNumerico

    ''' <summary>
    ''' Used by every numeric format call. Its group separator comes from the string table and its
    ''' decimal separator is the invariant '.', so output uses '.' whatever the machine culture.
    ''' </summary>
    Private _Provider As NumberFormatInfo = New NumberFormatInfo
    Private _Formato As FormatoNumero
    Private _NumDecimali As Integer
    Private _UsaRaggrCifre As Boolean

    Sub New(ByVal tipoAsse As Asse, ByVal tipoScala As ScalaAsse)
        With _Provider
            .NumberGroupSeparator = StringLookup.GetString(405)
            .NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        End With

        ' The decimal count starts from the stored setting, and only the Gumbel scale overrides
        ' it.
        _NumDecimali = SettingsAccess.Settings.AsseNumDecimali
        _UsaRaggrCifre = True

        If tipoScala = ScalaAsse.Lineare OrElse tipoScala = ScalaAsse.Gumbel Then
            If tipoScala = ScalaAsse.Gumbel Then
                ' On a Gumbel scale the Y axis gets 3 decimals and any other axis gets 0.
                NumDecimali = IIf(tipoAsse = Asse.Assey, 3, 0)
            End If
            _Formato = FormatoNumero.VirgolaFissa
        Else
            ' Every scale other than linear and Gumbel gets exponential notation.
            _Formato = FormatoNumero.Esponenziale
        End If
    End Sub

    Public ReadOnly Property Provider() As NumberFormatInfo
        Get
            Return _Provider
        End Get
    End Property
    Public Property Formato() As FormatoNumero
        Get
            Return _Formato
        End Get
        Set(ByVal value As FormatoNumero)
            _Formato = value
            ' Raised on every assignment, even when the value is unchanged.
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property
    Public Property NumDecimali() As Integer
        Get
            Return _NumDecimali
        End Get
        Set(ByVal value As Integer)
            _NumDecimali = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property
    Public Property UsaRaggrCifre() As Boolean
        Get
            Return _UsaRaggrCifre
        End Get
        Set(ByVal value As Boolean)
            _UsaRaggrCifre = value
            RaiseEvent RescaleGraph(Me, EventArgs.Empty)
        End Set
    End Property

    Public Event RescaleGraph(ByVal sender As Object, ByVal e As System.EventArgs)

    ''' <summary>
    ''' Builds a standard format string from a looked-up prefix chosen by notation and grouping,
    ''' followed by the decimal count as precision; with 2 decimals, "2" is appended. Grado falls to
    ''' Case Else here, but GetFormato handles it before this is reached.
    ''' </summary>
    Private Function _GetFormat() As String
        Select Case _Formato
            Case FormatoNumero.Esponenziale
                If Not _UsaRaggrCifre Then
                    Return StringLookup.GetString(409) & _NumDecimali.ToString
                Else
                    Return StringLookup.GetString(407) & _NumDecimali.ToString
                End If
            Case Else
                Return StringLookup.GetString(411) & _NumDecimali.ToString
        End Select
    End Function

    ''' <summary>
    ''' Always uses the prefix of the exponential-with-grouping case, whatever _Formato holds.
    ''' </summary>
    Private Function _GetFormatNoExp() As String
        Return StringLookup.GetString(407) & _NumDecimali.ToString
    End Function

    Public Function GetFormato(ByVal n As Double) As String
        Select Case _Formato
            Case FormatoNumero.Grado
                ' Degrees and minutes: 12.5 gives 12 and 30, and -12.25 gives -13 and 45 because
                ' Floor rounds down. Minutes are rounded half to even and 60 is carried into
                ' degrees, so 12.9999 gives 13 and 0.
                Dim gradi As Double = Math.Floor(n)
                Dim con1 As Double = Math.Round((n - gradi) * 60.0R)
                If con1 >= 60.0R Then gradi += 1.0R : con1 = 0.0R
                Return gradi.ToString & StringLookup.GetString(413) & con1.ToString(StringLookup.GetString(415))

            Case Else
                Return n.ToString(_GetFormat, _Provider)
        End Select
    End Function

    Public Function GetFormatoNoExp(ByVal n As Double) As String
        Select Case _Formato
            Case FormatoNumero.Grado
                ' Degrees have no separate form without an exponent, so the degree text is reused.
                Return GetFormato(n)

            Case Else
                Return n.ToString(_GetFormatNoExp, _Provider)
        End Select
    End Function

    ''' <summary>
    ''' A negative d throws ArgumentOutOfRangeException from the String constructor.
    ''' </summary>
    Friend Shared Function PadWithZeros(ByVal d As Integer) As String
        Return StringLookup.GetString(418) & New String("0"c, d)
    End Function

    ''' <summary>
    ''' On a FormatException the control gets an error icon on its left, padded by 2 pixels, and NaN
    ''' is returned, so callers must test Double.IsNaN. Other exception types are not caught.
    ''' </summary>
    Friend Shared Function ParseControlValue(ByVal x As Control, ByVal nfi As NumberFormatInfo, ByVal ErrorProvider As ErrorProvider) As Double
        Try
            Return Double.Parse(x.Text, nfi)
        Catch ex As FormatException
            ErrorProvider.SetError(x, StringLookup.GetString(421))
            ErrorProvider.SetIconPadding(x, 2)
            ErrorProvider.SetIconAlignment(x, ErrorIconAlignment.MiddleLeft)
            Return Double.NaN
        End Try

    End Function

    Friend Shared Sub FilterDecimalKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'consento solo l'inserimento di numeri  e di sopprimere elementi
        Dim CurrentNfi As String = StringLookup.GetString(442)

        ' Maps a looked-up key to '.' so the checks below see one separator, the same one Provider
        ' parses.
        If e.KeyChar = StringLookup.GetString(456) Then
            e.KeyChar = "."c
        End If
        ' Writing Chr(0) into KeyChar suppresses the keystroke; the allowed characters come from
        ' the string table.
        If CurrentNfi.IndexOf(e.KeyChar) = -1 Then
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = "."c Then
            ' A second '.' is rejected. The sender must be a TextBox here, or CType throws
            ' InvalidCastException.
            If CType(sender, TextBox).Text.IndexOf(e.KeyChar) <> -1 Then e.KeyChar = Chr(0)
        End If
    End Sub
    ''' <summary>
    ''' Same filtering as FilterDecimalKeyPress, but checked against a different allowed-character
    ''' set from the string table.
    ''' </summary>
    Friend Shared Sub FilterSignedDecimalKeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        'consento solo l'inserimento di numeri  e di sopprimere elementi
        Dim CurrentNfi As String = StringLookup.GetString(458)

        If e.KeyChar = StringLookup.GetString(456) Then
            e.KeyChar = "."c
        End If
        If CurrentNfi.IndexOf(e.KeyChar) = -1 Then
            e.KeyChar = Chr(0)
        ElseIf e.KeyChar = "."c Then
            If CType(sender, TextBox).Text.IndexOf(e.KeyChar) <> -1 Then e.KeyChar = Chr(0)
        End If
    End Sub
End Class
End Namespace
