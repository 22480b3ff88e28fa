Friend Class KeyPressFilter

    Friend Shared Function CreateZeroPrefix(ByVal count As Integer) As String
        ' count 3 gives Intern(0) & "000"; a negative count throws.
        Return StringTable.Intern(0) & New String("0"c, count)
    End Function

    'Controlli di input sulle textbox per immettere numeri 
    Friend Shared Sub AllowOnlyNumeric(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim isInt As String = StringTable.Intern(3)
        If (e.KeyChar.ToString() = StringTable.Intern(17)) Then
            e.KeyChar = "."c
        End If
        If (isInt.IndexOf(e.KeyChar) = -1) Then
            ' ChrW(0) replaces the key, so no character is inserted.
            e.KeyChar = ChrW(0)
        Else
            If (e.KeyChar = "."c) Then
                ' This searches the whole text, so the box keeps at most one '.'.
                If (CType(sender, System.Windows.Forms.TextBox).Text.IndexOf(e.KeyChar) <> -1) Then
                    e.KeyChar = ChrW(0)
                End If
            End If
        End If
    End Sub

    'Controlli di input sulle matrici per immettere numeri
    Friend Shared Sub AllowOnlyDecimal(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim l0 As Integer
        Dim l1 As Integer
        Dim I As Integer

        With CType(sender, System.Windows.Forms.TextBox)
            Dim isVal As String = StringTable.Intern(19)
            ' Translate the key first so the replaced character is tested against the allowed set.
            If (e.KeyChar.ToString() = StringTable.Intern(17)) Then
                e.KeyChar = "."c
            End If
            I = .SelectionStart
            l0 = I - 1
            l1 = I
            ' The caret is strictly inside the text, so scan both ways to the nearest Cr to find
            ' the current line; at the start of the text the else branch checks the first line,
            ' at the end the last line.
            If (l0 >= 0) AndAlso (l1 <= (.Text.Length - 1)) Then
                ' Cerca l'indice del carattere fine riga iniziale (l0)
                Do
                    If (.Text.Chars(l0) = ControlChars.Cr) Then
                        Exit Do
                    ElseIf (l0 = 0) Then
                        Exit Do
                    Else
                        l0 -= 1
                    End If
                Loop
                ' Cerca l'indice del carattere fine riga finale (l1)
                Do
                    If (.Text.Chars(l1) = ControlChars.Cr) Then
                        Exit Do
                    ElseIf (l1 = (.Text.Length - 1)) Then
                        Exit Do
                    Else
                        l1 += 1
                    End If
                Loop

                ' Costruisce la stringa della riga corrente
                Dim riga As String = CType(sender, System.Windows.Forms.TextBox).Text.Substring(l0, l1 - l0 + 1)
                If isVal.IndexOf(e.KeyChar) = -1 Then
                    e.KeyChar = ChrW(0)
                ElseIf e.KeyChar = "."c Then
                    ' A '.' is refused only when the current line already holds one.
                    If riga.IndexOf(e.KeyChar) <> -1 Then
                        e.KeyChar = ChrW(0)
                    End If
                End If
            Else
                ' Cerca l'indice del carattere fine riga antecedente (I)
                I = CType(sender, System.Windows.Forms.TextBox).Text.LastIndexOf(ControlChars.Cr)
                Dim riga As String = CType(sender, System.Windows.Forms.TextBox).Text.Substring(I + 1)
                If (l0 < 0) Then
                    I = .Text.IndexOf(ControlChars.Cr)
                    If (I <> -1) Then
                        riga = .Text.Substring(0, I)
                    End If
                End If
                If isVal.IndexOf(e.KeyChar) <> -1 Then
                    If e.KeyChar = "."c Then
                        If riga.IndexOf(e.KeyChar) <> -1 Then
                            e.KeyChar = ChrW(0)
                        End If
                    End If
                Else
                    e.KeyChar = ChrW(0)
                End If
            End If
        End With
    End Sub

End Class

Friend Class DoubleComparer : Implements System.Collections.Generic.IComparer(Of Double)

    Private crescente As Boolean

    Public Sub New(ByVal crescente As Boolean)
        Me.crescente = crescente
    End Sub

    Public Function Compare(ByVal x As Double, ByVal y As Double) As Integer Implements System.Collections.Generic.IComparer(Of Double).Compare
        ' crescente True sorts ascending and False descending; NaN fails both tests and compares
        ' equal to everything.
        If crescente Then
            If x > y Then Return 1
            If x < y Then Return -1
            Return 0
        Else
            If x > y Then Return -1
            If x < y Then Return 1
            Return 0
        End If
    End Function

End Class
