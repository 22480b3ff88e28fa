' A user control for viewing and editing a FormatoNumerico object in place. Assigning Formato
' loads the object's values into the controls through RefreshControls. The event handlers then
' write each user change back into that same object. Handlers are detached while values are
' loaded, so loading never writes back into the object.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.Enums

Namespace UserControls
Public Class UsrFormatoNum

#Region " NESTED MEMBERS "

    ''' <summary>
    ''' The object being edited; the handlers change its members directly rather than replacing it.
    ''' </summary>
    Private mFormato As FormatoNumerico

#End Region

#Region " NESTED PROPERTIES "

    Public Property Formato As FormatoNumerico
        Get
            Return mFormato
        End Get
        Set(value As FormatoNumerico)
            mFormato = value
            ' Every assignment reloads the controls, so setting a new object immediately shows its
            ' values.
            RefreshControls()
        End Set
    End Property

#End Region


#Region " NESTED METHODS "

    Private Sub RefreshControls()
        ' Detaching first stops the assignments below from firing handlers that would write back
        ' into the object. It also keeps repeated calls from attaching the same handler twice.
        RemoveHandler DecimalsUpDown.ValueChanged, AddressOf DecimalsUpDown_ValueChanged
        RemoveHandler VirgolaRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        RemoveHandler TempoRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        RemoveHandler EsponenzialeRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        RemoveHandler RaggrCifreCheck.CheckedChanged, AddressOf RaggrCifreCheck_CheckedChanged

        ' With Nothing the method returns with handlers still detached, so user edits go nowhere.
        If Me.Formato Is Nothing Then Return

        ' A NumericUpDown throws if NumDecimali lies outside its Minimum–Maximum range.
        DecimalsUpDown.Value = Me.Formato.NumDecimali

        Select Case Me.Formato.Formato
            Case FormatoNumero.VirgolaFissa
                VirgolaRadio.Checked = True
            Case FormatoNumero.Esponenziale
                EsponenzialeRadio.Checked = True
            Case FormatoNumero.Tempo
                TempoRadio.Checked = True
        End Select

        RaggrCifreCheck.Checked = Me.Formato.UsaRaggrCifre
        RaggrCifreCheck.Enabled = (Me.Formato.Formato = FormatoNumero.VirgolaFissa)
        DecimalsUpDown.Enabled = (Me.Formato.Formato <> FormatoNumero.Tempo)

        AddHandler DecimalsUpDown.ValueChanged, AddressOf DecimalsUpDown_ValueChanged
        AddHandler VirgolaRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        ' All three radios share one handler, which reads the format from whichever radio is
        ' checked.
        AddHandler TempoRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        AddHandler EsponenzialeRadio.CheckedChanged, AddressOf VirgolaRadio_CheckedChanged
        AddHandler RaggrCifreCheck.CheckedChanged, AddressOf RaggrCifreCheck_CheckedChanged
    End Sub

    Private Sub DecimalsUpDown_ValueChanged(sender As System.Object, e As System.EventArgs)
        Me.Formato.NumDecimali = CInt(DecimalsUpDown.Value)
    End Sub

    Private Sub VirgolaRadio_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If VirgolaRadio.Checked Then
            Me.Formato.Formato = FormatoNumero.VirgolaFissa
        ElseIf EsponenzialeRadio.Checked Then
            Me.Formato.Formato = FormatoNumero.Esponenziale
        Else
            ' Any state where neither VirgolaFissa nor Esponenziale is checked counts as Tempo.
            Me.Formato.Formato = FormatoNumero.Tempo
        End If

        'Abilitiamo il raggruppamento cifre solo se formato a Virgola 
        RaggrCifreCheck.Enabled = (Me.Formato.Formato = FormatoNumero.VirgolaFissa)

        'Il numero di cifre decimali è fissato nel caso di Tempo
        DecimalsUpDown.Enabled = (Me.Formato.Formato <> FormatoNumero.Tempo)
    End Sub

    Private Sub RaggrCifreCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Grouping is stored even when the checkbox is disabled for a non-fixed format.
        Me.Formato.UsaRaggrCifre = RaggrCifreCheck.Checked
    End Sub


#End Region

End Class
End Namespace
