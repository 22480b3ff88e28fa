#Region " Imports "

Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff.Common

Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces

#End Region ' Imports

Namespace UserControls
Partial Public Class PluvUser
    Inherits UserControl
    Implements ICtrl
#Region " Fields "

    Private formatoNumeri As Globalization.NumberFormatInfo
    Private elencoPiogge As BaseObjectCollection(Of ICurvaPioggia)

    Private graficoPluviogramma As Grafico
    Private formPluviogramma As FormGrafico

#End Region ' Fields

#Region " Events "

#End Region ' Events

    Private Sub btnDecimali_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDecimali.Click
        Dim dlgDecimali As Decimali
        ' The dialog starts from the depth currently in the text box, read with the control's
        ' number format.
        Dim nuovoDlg As New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(txtAltezzaPioggia, formatoNumeri, ErrorProviderDati), formatoNumeri)

        dlgDecimali = nuovoDlg

        If dlgDecimali IsNot Nothing Then
            If dlgDecimali.ShowDialog(Me) = DialogResult.OK Then
                ' The text box is read again after OK and rewritten with the configured number of
                ' rain depth decimals; an unreadable value (NaN) leaves the text as typed.
                Dim valore As Double = Helper.LeggiDouble(txtAltezzaPioggia, formatoNumeri, ErrorProviderDati)
                If Not Double.IsNaN(valore) Then
                    txtAltezzaPioggia.Text = valore.ToString(Helper.StringaFormato(Globali.Opzioni.nbDecPiogge), formatoNumeri)
                End If
            End If
        End If
    End Sub

    Private Sub btnPluviogramma_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPluviogramma.ButtonClick
        ' The panel stays hidden while the chart is redrawn and is shown again once drawing ends.
        formPluviogramma.PanelGrafico.Hide()

        ElementoPioggia.DisegnaPluviogramma(graficoPluviogramma)

        formPluviogramma.PanelGrafico.Show()

        ' An already visible chart form is reused; it is only shown when hidden.
        Select Case True
            Case formPluviogramma.Visible
            Case Else
                formPluviogramma.Show(Me)
        End Select

        formPluviogramma.UpdateMenu()
    End Sub

    Private Sub txtNome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNome.TextChanged
        ElementoPioggia.Nome = txtNome.Text
    End Sub

    ''' <summary>
    ''' The text comes from the element's name, so the TextChanged handler writes the same name
    ''' back.
    ''' </summary>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        txtNome.Text = ElementoPioggia.Nome
    End Sub

    Private Sub txtCurvaPioggia_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtCurvaPioggia.DragEnter, pnlCurvaPioggia.Paint
        Dim presente As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If presente Then
            Dim dati As List(Of Object) = DirectCast(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            ' Only the first item of the dragged list decides the effect; data of another type
            ' leaves the effect unchanged.
            Dim curva As ICurvaPioggia = TryCast(dati(0), ICurvaPioggia)
            If curva IsNot Nothing Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub

    Private Sub btnSelezionaCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSelezionaCurva.Click
        Dim selezione As SelezioneOggetti
        selezione = New SelezioneOggetti(elencoPiogge, ElementoPioggia.Pioggia)
        Dim risultato As DialogResult = selezione.ShowDialog(Me)
        ' Only a non-null selection replaces the curve, updates the text box and raises ChangeRef.
        If selezione.Selezione IsNot Nothing Then
            txtCurvaPioggia.Text = selezione.Selezione.Nome
            ElementoPioggia.Pioggia = selezione.Selezione
            RaiseEvent ChangeRef(ElementoPioggia.Pioggia, EventArgs.Empty)
        End If

    End Sub

    Private Sub btnRimuoviCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRimuoviCurva.Click
        ElementoPioggia.Pioggia = Nothing
        ' ChangeRef is raised with Nothing as sender after clearing.
        RaiseEvent ChangeRef(ElementoPioggia.Pioggia, EventArgs.Empty)
    End Sub

    Private Sub btnGraficoCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGraficoCurva.Click
        Dim graficoCurva As Grafico
        ' A chart opens only for a set, already calculated curve; each click opens a new form.
        If ElementoPioggia.Pioggia IsNot Nothing Then
            If ElementoPioggia.Pioggia.CurvaCalcolata Then
                Dim frm As New FormGrafico
                Dim curvaDiretta As CurvaPioggiaDiretta = TryCast(ElementoPioggia.Pioggia, CurvaPioggiaDiretta)
                If curvaDiretta IsNot Nothing Then
                    graficoCurva = CurvaPioggiaDiretta.CreaGrafico(frm.PanelGrafico)
                Else
                    graficoCurva = CurvaPioggia.CreaGrafico(frm.PanelGrafico)
                End If
                frm.Graph = graficoCurva
                ElementoPioggia.Pioggia.DisegnaCurva(graficoCurva)
                frm.Show(Me)
            End If
        End If

    End Sub

    Private Sub btnApriCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApriCurva.Click

        If ElementoPioggia.Pioggia IsNot Nothing Then
            RaiseEvent RefLinkInvoke(ElementoPioggia.Pioggia, EventArgs.Empty)
        End If

    End Sub

    Private Sub btnRipristinaGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristinaGrafico.Click
        Dim Conf As ConfermaImpGrafico
        ' Reset, recalculation and control refresh run in this order so the controls show the
        ' recalculated values.
        ElementoPioggia.ImpostazioniGrafico.Reset()
        ElementoPioggia.Ricalcola()
        AggiornaControlli()
        If Globali.Opzioni.MostraAvvisoRipristinoGrafico = True Then
            Conf = New ConfermaImpGrafico
            Conf.ShowDialog(Me)
        End If
    End Sub

#Region "Help"
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, HelpProviderPluv.HelpNamespace, HelpNavigator.Topic, HelpProviderPluv.GetHelpKeyword(Me))
    End Sub

#End Region 'Help

End Class
End Namespace
