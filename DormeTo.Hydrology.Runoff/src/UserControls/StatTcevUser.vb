' A Windows Forms user control that shows and edits one TCEV statistic. SetData must run before
' the control loads, because the Load handler reads _stat. SetData binds the statistic, fills the
' series grid, the duration fields and the parameters, and subscribes to ParametriRicalcolati so
' that AggiornaDati refreshes the boxes, formula, toolbar, chart and status whenever parameters
' are recomputed. The estimator's StimaCompletata and StimaFallita events switch between the
' result tab and the progress tab. A single chart form is built at construction and reused, and is
' rebuilt only when the chart settings are reset.
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.RegioniTcev.Dialogs
Imports DormeTo.HydrologicRisk.Tcev.UserControls

Namespace UserControls
    Public Class StatTcevUser
        ''' <summary>
        ''' The statistic on display, set only by SetData; every handler uses it without a null
        ''' check.
        ''' </summary>
        Private _stat As StatisticaTcev

        ''' <summary>
        ''' Declared WithEvents, so assigning it in SetData attaches the StimaCompletata and
        ''' StimaFallita handlers below to that estimator.
        ''' </summary>
        Private WithEvents _calc As DormeTo.HydrologicRisk.Tcev.Tcev

        ''' <summary>
        ''' Used both to format parameters for display and to parse typed values in LeggiDouble, so
        ''' both directions share one format.
        ''' </summary>
        Private _nfi As Globalization.NumberFormatInfo

        ''' <summary>
        ''' The chart and the form that hosts it are always created together by CreaGrafico, and the
        ''' form is disposed with this control.
        ''' </summary>
        Private _grafico As Grafico
        Private _formGrafico As FormGrafico

        Public Sub New()
            ' Chiamata richiesta da Progettazione Windows Form.
            InitializeComponent()

            '  Add any initialization after the InitializeComponent() call.
            _nfi = New Globalization.NumberFormatInfo
            ' With no group separator, any format that groups digits writes 1234.5 as "1234.5"
            ' instead of "1,234.5".
            _nfi.NumberGroupSeparator = ""
            _nfi.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

            ' The chart form must exist from the start because AggiornaDati reads
            ' _formGrafico.Visible.
            CreaGrafico()
        End Sub

        Private Sub CreaGrafico()
            _formGrafico = New FormGrafico
            ' PrepareChart builds the chart inside the form's panel, and the same chart is handed
            ' to the form.
            _grafico = ElabStimaMista.PrepareChart(_formGrafico.PanelGrafico)
            _formGrafico.Graph = _grafico
        End Sub

        Private Sub StatTcevUser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
            Common.Helper.SetHelp(HelpProvider1)
            ' Only the three editable boxes get the decimal key filter, because T1, L2 and T2 are
            ' only ever filled by code.
            AddHandler TsTextBox.KeyPress, AddressOf Common.Helper.Decimal_TextBox_KeyPress
            AddHandler LsTextBox.KeyPress, AddressOf Common.Helper.Decimal_TextBox_KeyPress
            AddHandler L1TextBox.KeyPress, AddressOf Common.Helper.Decimal_TextBox_KeyPress
            ' These use the IsCalcolato state already set by SetData, so the chart and calculation
            ' buttons stay disabled until an estimate exists.
            GraficoToolStripButton.Enabled = _stat.IsCalcolato
            CalcoliToolStripButton.Enabled = _stat.IsCalcolato
        End Sub

        ''' <summary>
        ''' Provvede a impostare valori di default alla form
        ''' </summary>
        ''' <param name="stat">Statistica</param>
        ''' <remarks></remarks>
        Public Sub SetData(ByVal stat As StatisticaTcev)
            Dim avanz As Avanzamento
            Dim visibile As Boolean

            _stat = stat

            _calc = _stat.CalcTcev

            ' Subscribes to ParametriRicalcolati; the matching unsubscribe is in the Disposed
            ' handler.
            ImpostaGestore(False)

            LabelTitolo.Text = "" & CType(_stat.SerieDati, BaseObject).Nome & "" & CType(_stat.SerieDati.Parent, StazioneMisura).Nome

            ' The grid gets its own Serie built from the statistic's series and its data, and is
            ' then sorted ascending.
            ReadOnlySerieUser1.SerieDati = New DormeTo.Stat.Serie(_stat.SerieDati)
            ReadOnlySerieUser1.SerieDati.AddDato(_stat.SerieDati.Dati)
            ReadOnlySerieUser1.AggiornaDati()
            ReadOnlySerieUser1.SortAscending()

            DurataMinTextBox.Text = _stat.SerieDati.Durata.ToString("", _nfi)
            ' Durata is shown unchanged in the minutes box and divided by 60 for the hours box,
            ' e.g. 90 gives "1.5".
            DurataOreTextBox.Text = (_stat.SerieDati.Durata / 60).ToString("", _nfi)
            TipoElaborazioneLabel.Text = "" & _stat.Parent.TipoElaborazione

            LsTextBox.ReadOnly = _stat.Tipo = TipoStimaTcev.Livello_0
            TsTextBox.ReadOnly = _stat.Tipo = TipoStimaTcev.Livello_0
            L1TextBox.ReadOnly = Not (_stat.Tipo = TipoStimaTcev.Livello_2)

            ' A new progress control is docked into the second tab and bound to the statistic's
            ' estimator.
            avanz = New Avanzamento
            avanz.Dock = DockStyle.Fill
            TabPage2.Controls.Add(avanz)
            avanz.SetTcev(_stat.CalcTcev)

            AggiornaDati()

            TabControl1.SelectedTab = TabPage1
            LabelDescrParametri.Text = _stat.DescrReg

            ' Level 0 has no editable parameters, so every region and edit button and its
            ' separators are hidden.
            visibile = Not (_stat.Tipo = TipoStimaTcev.Livello_0)
            SelRegToolStripButton.Visible = visibile
            EditToolStripButton.Visible = visibile
            ConfirmToolStripButton.Visible = visibile
            CancelToolStripButton.Visible = visibile
            ToolStripSeparator1.Visible = visibile
            ToolStripSeparator2.Visible = visibile

            _stat.UndoReference.LinkToUndoMethod(_stat.ImpostazioniGrafico)

            ' Starts in view mode; this overrides the ReadOnly values set earlier from the level.
            AbilitaModifica(False)

        End Sub

        Private Sub AggiornaDati()

            ' Every parameter uses the number of decimals from the nbDecParProbab setting and the
            ' shared _nfi format.
            LsTextBox.Text = _stat.DatiDistribuzione.Ls.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            TsTextBox.Text = _stat.DatiDistribuzione.Ts.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            L1TextBox.Text = _stat.DatiDistribuzione.L1.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            T1TextBox.Text = _stat.DatiDistribuzione.T1.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            L2TextBox.Text = _stat.DatiDistribuzione.L2.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            T2TextBox.Text = _stat.DatiDistribuzione.T2.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
            ' Refresh repaints the panel through PanelFormula_Paint, which draws the formula from
            ' _calc.
            PanelFormula.Refresh()

            GraficoToolStripButton.Enabled = _stat.IsCalcolato
            CalcoliToolStripButton.Enabled = _stat.IsCalcolato

            ' An open chart window is replotted through the same click path as the toolbar button,
            ' or hidden if no result exists any more.
            If _formGrafico.Visible Then
                If GraficoToolStripButton.Enabled Then
                    GraficoToolStripButton.PerformButtonClick()
                Else
                    _formGrafico.Hide()
                End If
            End If

            ImpostaStato(_stat.Stato, _stat.IsCalcolato)
        End Sub

        Private Sub Stat_DatoCambiato(ByVal sender As System.Object, ByVal e As System.EventArgs)
            AggiornaDati()
        End Sub

        Private Sub ImpostaGestore(Optional ByVal scollega As Boolean = False)
            ' When scollega is True the handler is removed; otherwise it is added.
            If scollega Then RemoveHandler _stat.ParametriRicalcolati, AddressOf Stat_DatoCambiato Else AddHandler _stat.ParametriRicalcolati, AddressOf Stat_DatoCambiato
        End Sub

        Private Sub PanelFormula_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PanelFormula.Paint
            DormeTo.HydrologicRisk.Tcev.Formula.DrawTcev(e.Graphics, PanelFormula.Size, _calc)
        End Sub

        Private Sub StatTcevUser_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Disposed
            ' Unsubscribing drops the statistic's reference to this control before the owned chart
            ' form is disposed.
            ImpostaGestore(True)
            _formGrafico.Dispose()
        End Sub

        Private Sub _calc_StimaCompletata(ByVal sender As System.Object, ByVal e As DormeTo.HydrologicRisk.Tcev.TcevEventArgs.StimaCompletataEventArgs) Handles _calc.StimaCompletata
            TabControl1.SelectedTab = TabPage1
        End Sub

        Private Sub _calc_StimaFallita(ByVal sender As System.Object, ByVal e As DormeTo.HydrologicRisk.Tcev.TcevEventArgs.StimaFallitaEventArgs) Handles _calc.StimaFallita
            ' Switching to the progress tab shows the estimator's progress control.
            TabControl1.SelectedTab = TabPage2
        End Sub

        ''' <summary>
        ''' One handler serves three buttons; the chart button is a split button, so its ButtonClick
        ''' event is handled.
        ''' </summary>
        Private Sub Pulsanti_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RicalcolaToolStripButton.Click, CalcoliToolStripButton.Click, GraficoToolStripButton.ButtonClick
            If sender Is RicalcolaToolStripButton Then
                ' The progress tab is shown before Elabora starts; the completion or failure
                ' events then pick the final tab.
                TabControl1.SelectedTab = TabPage2
                _stat.Elabora()
            ElseIf sender Is CalcoliToolStripButton Then
                Dim fr = New CalcoliStat(_calc)
                fr.ShowDialog(Me)
                fr.Dispose()
            ElseIf sender Is GraficoToolStripButton Then
                ' The panel is hidden while Plot redraws the chart and is shown again after it
                ' finishes.
                _formGrafico.PanelGrafico.Hide()
                _stat.Plot(_grafico)
                _formGrafico.PanelGrafico.Show()
                If Not _formGrafico.Visible Then
                    ' The form is shown with this control as owner only the first time; later
                    ' clicks just replot it.
                    _formGrafico.Show(Me)
                End If
                _formGrafico.UpdateMenu()
            End If
        End Sub

        ''' <summary>
        ''' True enters edit mode. For example, at Level 1 with True, Confirm and Cancel are
        ''' enabled, Ls and Ts become writable, L1 stays read-only, and Recalculate, Chart and
        ''' Calculations are disabled.
        ''' </summary>
        Private Sub AbilitaModifica(ByVal BolEnable As Boolean)

            SelRegToolStripButton.Enabled = BolEnable = False

            RicalcolaToolStripButton.Enabled = BolEnable = False
            CalcoliToolStripButton.Enabled = BolEnable = False AndAlso _stat.IsCalcolato
            GraficoToolStripButton.Enabled = BolEnable = False AndAlso _stat.IsCalcolato

            ConfirmToolStripButton.Enabled = BolEnable = True AndAlso _stat.Tipo <> TipoStimaTcev.Livello_0
            CancelToolStripButton.Enabled = BolEnable = True AndAlso _stat.Tipo <> TipoStimaTcev.Livello_0
            EditToolStripButton.Enabled = BolEnable = False AndAlso _stat.Tipo <> TipoStimaTcev.Livello_0

            LsTextBox.ReadOnly = BolEnable = False

            TsTextBox.ReadOnly = BolEnable = False

            ' L1 is writable only in edit mode at a level other than 0 and 1.
            L1TextBox.ReadOnly = Not (BolEnable = True AndAlso _stat.Tipo <> TipoStimaTcev.Livello_0 AndAlso _stat.Tipo <> TipoStimaTcev.Livello_1)
        End Sub

        Private Sub ConfermaAnnulla_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmToolStripButton.Click, CancelToolStripButton.Click
            If sender Is ConfirmToolStripButton Then
                ' Only Levels 1 and 2 write typed values to the statistic; at any other level
                ' Confirm only refreshes the description and leaves edit mode.
                If _stat.Tipo = TipoStimaTcev.Livello_1 Then
                    ' Typed values are read through Common.Helper.LeggiDouble, which gets ErrorProvider1 to
                    ' mark the text boxes.
                    _stat.SetLiv1(Common.Helper.LeggiDouble(LsTextBox, _nfi, ErrorProvider1), Common.Helper.LeggiDouble(TsTextBox, _nfi, ErrorProvider1), "Ls=", False)
                ElseIf _stat.Tipo = TipoStimaTcev.Livello_2 Then
                    _stat.SetLiv2(Common.Helper.LeggiDouble(LsTextBox, _nfi, ErrorProvider1), Common.Helper.LeggiDouble(TsTextBox, _nfi, ErrorProvider1), Common.Helper.LeggiDouble(L1TextBox, _nfi, ErrorProvider1), "Ls=", False)
                End If
                ' The description is reread because SetLiv1 and SetLiv2 receive a description
                ' prefix along with the values.
                LabelDescrParametri.Text = _stat.DescrReg
            Else
                ' Cancel shows the statistic's stored parameters again.
                AggiornaDati()
            End If
            ' Both Confirm and Cancel end in view mode.
            AbilitaModifica(False)
        End Sub

        Private Sub EditToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click

            AbilitaModifica(True)
        End Sub

        Private Sub SelRegToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelRegToolStripButton.Click
            Dim numPar As DormeTo.Hydrology.RegioniTcev.Enums.NumParametriReg
            Dim ls As Double
            Dim ts As Double
            Dim bol As Boolean

            ' The selection dialog is offered only when regionalization data are present;
            ' otherwise the user is asked whether to open the manager.
            bol = DormeTo.Hydrology.RegioniTcev.Regioni.DatiPresenti

            If bol Then
                ' Level 1 asks the dialog for two parameters, and Levels 2 and 3 ask for three.
                If _stat.Tipo = TipoStimaTcev.Livello_1 Then
                    numPar = DormeTo.Hydrology.RegioniTcev.Enums.NumParametriReg.DueParametri
                ElseIf _stat.Tipo = TipoStimaTcev.Livello_2 Or _stat.Tipo = TipoStimaTcev.Livello_3 Then
                    numPar = DormeTo.Hydrology.RegioniTcev.Enums.NumParametriReg.TreParametri
                End If

                Dim dg As New Selezione(numPar, _stat.SerieDati.Durata)
                dg.ShowDialog(Me)

                If dg.DialogResult = DialogResult.OK Then
                    ls = dg.RetLs
                    ts = dg.RetTs
                    LsTextBox.Text = ls.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
                    TsTextBox.Text = ts.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
                    ' The progress tab is shown before the new values are passed to the statistic.
                    TabControl1.SelectedTab = TabPage2

                    If _stat.Tipo = TipoStimaTcev.Livello_1 Then
                        _stat.SetLiv1(ls, ts, "Ls=" & dg.RetZonaNome & " Ts=" & dg.RetDescrDurata, True)
                    ElseIf _stat.Tipo = TipoStimaTcev.Livello_2 Then
                        Dim l1 As Double = dg.RetL1
                        L1TextBox.Text = l1.ToString(Common.Helper.StringaFormato(My.Settings.nbDecParProbab), _nfi)
                        ' The description combines the zone and sub-zone names with the duration
                        ' description.
                        _stat.SetLiv2(ls, ts, l1, "Ls=" & dg.RetZonaNome & "" & dg.RetSottozonaNome & " Ts=" & dg.RetDescrDurata, True)
                    End If

                    LabelDescrParametri.Text = _stat.DescrReg
                End If
                ' The dialog is disposed whether or not OK was chosen.
                dg.Dispose()
            Else
                Dim risposta = MessageBox.Show("Non sono presenti regionalizzazioni." & Environment.NewLine & "Eseguire selezione dei parametri dal database?", "Regionalizzazione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If risposta = DialogResult.Yes Then
                    Dim rgn As New RgnManager
                    ' Nothing from the manager is applied here, so the user has to press the
                    ' region button again to pick parameters.
                    rgn.ShowDialog(Me)
                    rgn.Dispose()
                End If
            End If
        End Sub

        ''' <summary>
        ''' The status text comes from the statistic, and the icon depends on whether an estimate
        ''' exists.
        ''' </summary>
        Private Sub ImpostaStato(ByVal testo As String, ByVal calcolato As Boolean)
            ToolStripStatusLabel1.Text = testo
            If calcolato Then
                ToolStripStatusLabel1.Image = My.Resources.beh
            Else
                ToolStripStatusLabel1.Image = My.Resources.bei
            End If
        End Sub

        Private Sub RipristinaImpostazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
            ' The settings are reset and reapplied before the chart form is rebuilt, so the new
            ' chart starts from the reset settings.
            _stat.ImpostazioniGrafico.Reset()
            _stat.SetImpostazioniGrafico()
            ' Disposing the old form closes it if it is open, and the new one stays hidden until
            ' the chart button is used.
            _formGrafico.Dispose()
            CreaGrafico()
            If My.Settings.MostraAvvisoRipristinoGrafico Then
                Dim f As New ConfermaImpGrafico
                f.ShowDialog(Me)
                f.Dispose()
            End If
        End Sub

        Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
            ' Opens the help topic whose keyword the HelpProvider holds for this control.
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
        End Sub
    End Class
End Namespace
