' Shows a Gumbel statistic for one data series: it fills labels and text boxes from the series and
' its alpha and epsilon parameters, paints the formula in a panel, and opens either a calculation
' dialog or a separate chart form. SetData must run before the control loads, because the Load
' handler reads _Stat. SetData registers LoadData with the statistic, so each recalculation
' refreshes the parameter fields, rebuilds tcev0 and re-enables or disables the toolbar. The chart
' form is created in the constructor and recreated when chart settings are restored; disposing the
' control registers again with True and disposes the form.
Imports System.Globalization
Imports DormeTo.HydrologicRisk.Tcev
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common.Helper

Namespace UserControls
Public Class StatGumbelUser
    Dim _Stat As StatisticaGumbel
    Dim nf As NumberFormatInfo
    Dim tcev0 As Tcev
    Dim _grafico As DormeTo.Hydrology.Common.HydrologicGraph.Grafico
    Dim frmgrafico As FormGrafico

    Public Sub New()
        InitializeComponent()
        ' With no group separator and the invariant decimal separator, a duration of 1500
        ' formatted with "N0" prints as "1500" rather than "1,500" or "1.500".
        nf = New NumberFormatInfo
        nf.NumberGroupSeparator = ""
        nf.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        InizializzaGrafico()
    End Sub

    Private Sub StatGumbelUser_Load(ByVal Sender As System.Object, ByVal e As System.EventArgs) _
        Handles Me.Load
        SetHelp(HelpProvider1)
        GraficoToolStripButton.Enabled = _Stat.IsCalcolato
        CalcoliToolStripButton.Enabled = _Stat.IsCalcolato
    End Sub

    Sub SetData(ByVal stat As StatisticaGumbel)
        _Stat = stat
        AggiornaGrafico()
        LabelTitolo.Text = My.Settings.StazioneMisura & CType(_Stat.SerieDati, BaseObject).Nome _
                        & My.Settings.Del & CType(_Stat.SerieDati.Parent, StazioneMisura).Nome
        ' The grid gets its own Serie built from the statistic's series, with the same data added,
        ' so it can be sorted ascending for display.
        ReadOnlySerieUser1.SerieDati = New DormeTo.Stat.Serie(_Stat.SerieDati)
        ReadOnlySerieUser1.SerieDati.AddDato(_Stat.SerieDati.Dati)
        ReadOnlySerieUser1.AggiornaDati()
        ReadOnlySerieUser1.SortAscending()
        DurataMinTextBox.Text = _Stat.SerieDati.Durata.ToString("N0", nf)
        ' The duration is divided by 60 for the hours box, so 90 shows as "1.50".
        DurataOreTextBox.Text = (_Stat.SerieDati.Durata / 60).ToString("N2", nf)
        TipoElaborazioneLabel.Text = My.Settings.TipoElab & _Stat.Parent.TipoElaborazione


        StringaEnableModifica()
        _Stat.UndoReference.LinkToUndoMethod(_Stat.ImpostazioniGrafico)
    End Sub

    Private Sub StringaEnableModifica()
        AlfaTextBox.Text = _Stat.DatiDistribuzione.Alfa.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), nf)
        EpsilonTextBox.Text = _Stat.DatiDistribuzione.Epsilon.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), nf)

        ' tcev0 is rebuilt from the current parameters because both the formula painter and the
        ' calculation dialog read it.
        tcev0 = New Tcev
        tcev0.SetParametriGumbel(_Stat.DatiDistribuzione.Alfa, _Stat.DatiDistribuzione.Epsilon)

        PanelFormula.Refresh()

        GraficoToolStripButton.Enabled = _Stat.IsCalcolato
        CalcoliToolStripButton.Enabled = _Stat.IsCalcolato

        ' An open chart is hidden if the statistic is no longer calculated; otherwise it is
        ' replotted by raising the chart button's click.
        If frmgrafico.Visible Then
            If Not GraficoToolStripButton.Enabled Then
                frmgrafico.Hide()
            Else
                GraficoToolStripButton.PerformButtonClick()
            End If
        End If

    End Sub

    Private Sub LoadData(ByVal sender As Object, ByVal e As System.EventArgs)
        StringaEnableModifica()
    End Sub

    Private Sub AggiornaGrafico(Optional ByVal isUndo As Boolean = False)
        ' Assigning LoadData here is what links recalculations of the statistic back to this
        ' control.
        _Stat.ParametriRicalcolati(isUndo) = New Delegates.GenericEventDelegate(AddressOf LoadData)
    End Sub

    Private Sub PaintFormulaGumbel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) _
        Handles PanelFormula.Paint
        Formula.DrawGumbel(e.Graphics, PanelFormula.Size, tcev0)
    End Sub


    Private Sub Undo(ByVal sender As System.Object, ByVal e As System.EventArgs) _
        Handles Me.Disposed
        AggiornaGrafico(True)
        frmgrafico.Dispose()
    End Sub

    Private Sub Calcolo(ByVal Sender As System.Object, ByVal E As System.EventArgs) _
                               Handles CalcoliToolStripButton.Click
        Dim calc As New Dialogs.CalcoliStat(tcev0)
        calc.ShowDialog(Me)
        calc.Dispose()
    End Sub
    Private Sub Grafico(ByVal Sender As System.Object, ByVal E As System.EventArgs) _
                            Handles GraficoToolStripButton.ButtonClick
        ' The panel stays hidden while Plot redraws the chart, then is shown again.
        frmgrafico.PanelGrafico.Hide()
        _Stat.Plot(_grafico)
        frmgrafico.PanelGrafico.Show()
        If Not frmgrafico.Visible Then
            frmgrafico.Show(Me)
        End If
        frmgrafico.UpdateMenu()
    End Sub
    Private Sub SetImpostazioni(ByVal sender As System.Object, ByVal e As System.EventArgs) _
                            Handles RipristinaImpostazioniToolStripMenuItem.Click

        _Stat.ImpostazioniGrafico.Reset()
        _Stat.InizializzaImpostazioni()
        ' The old chart form is disposed and a fresh one is built, so an open chart window closes.
        frmgrafico.Dispose()
        InizializzaGrafico()

        ' The confirmation dialog appears only when this setting is on.
        If My.Settings.MostraAvvisoRipristinoGrafico Then
            Dim c As New ConfermaImpGrafico
            c.ShowDialog(Me)
            c.Dispose()
        End If
    End Sub
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As EventArgs) _
                            Handles HelpToolStripButton.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub

    Private Sub InizializzaGrafico()
        frmgrafico = New FormGrafico
        ' The chart is bound to the new form's panel, and the same chart object is kept in
        ' _grafico for Plot and given to the form.
        _grafico = ElabStimaMista.PrepareChart(frmgrafico.PanelGrafico)
        frmgrafico.Graph = _grafico

    End Sub


End Class
End Namespace
