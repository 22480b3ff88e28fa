' Binds one TCEV statistic object to a WinForms editor for its parameters Ls, Ts and L1 and its
' mean, draws the formula, and opens a separate graph window. SetData must run before the control
' loads, because Load and every handler read statTcev3. SetData subscribes to
' ParametriRicalcolati, so each recalculation goes through CalcoloCompletato to AggiornaTextBox,
' which refreshes boxes, buttons, graph and status; Disposed unsubscribes. Change_Status_Control
' switches between view mode and edit mode, and Confirm or Cancel always return to view mode.
Imports DormeTo.Hydrology.Runoff.Common

Namespace UserControls
Public Class StatTcev3User

#Region "Variables"
    Private statTcev3 As StatisticaTcevLiv3
    Private WithEvents _calc As DormeTo.HydrologicRisk.Tcev.Tcev
    ''' <summary>
    ''' Formatting uses an empty group separator and the invariant decimal separator, so 1234.5
    ''' shows as "1234.5" in any culture; LeggiDouble parses with the same object so the round trip
    ''' matches.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    Private grafico As DormeTo.Hydrology.Common.HydrologicGraph.Grafico
    Private formGrafico As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico
    ''' <summary>
    ''' Raised with the statistic object as sender, not this control.
    ''' </summary>
    Public Event SerieRimossa(ByVal sender As Object, ByVal e As EventArgs)
#End Region

#Region "Costruttori"
    Public Sub New()
        InitializeComponent()
        Me.nfi = New System.Globalization.NumberFormatInfo
        Me.nfi.NumberGroupSeparator = ""
        Me.nfi.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        InizializzaGrafico()
    End Sub

#End Region

#Region "Metodi private"
    ''' <summary>
    ''' Builds the graph form and the graph drawn on its panel as one pair; RipristinaImpostazioni
    ''' disposes the form and calls this again to replace both.
    ''' </summary>
    Private Sub InizializzaGrafico()
        formGrafico = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico
        grafico = ElabTcev_Liv3.CreaGrafico(formGrafico.PanelGrafico)
        formGrafico.Graph = grafico
    End Sub

    Private Sub StatTcev3User_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(HelpProvider1)
        ' Only these four boxes get the numeric key filter, since the T1, L2 and T2 boxes are only
        ' written by AggiornaTextBox.
        AddHandler TsTextBox.KeyPress, AddressOf Helper.FiltroNumerico
        AddHandler LsTextBox.KeyPress, AddressOf Helper.FiltroNumerico
        AddHandler L1TextBox.KeyPress, AddressOf Helper.FiltroNumerico
        AddHandler MediaTextBox.KeyPress, AddressOf Helper.FiltroNumerico
        ' Reads statTcev3, so loading before SetData would throw a NullReferenceException.
        GraficoToolStripButton.Enabled = statTcev3.IsCalcolato
        CalcoliToolStripButton.Enabled = statTcev3.IsCalcolato
    End Sub

    Private Sub gr_Paint(ByVal sender As Object, ByVal e As PaintEventArgs) Handles PanelFormula.Paint
        ' Redrawn from _calc on every paint; AggiornaTextBox calls PanelFormula.Refresh to force
        ' this after a recalculation.
        DormeTo.HydrologicRisk.Tcev.Formula.DrawTcev(e.Graphics, PanelFormula.Size, _calc)
    End Sub

    Private Sub StatTcev3User_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Removes the ParametriRicalcolati handler so a later recalculation no longer calls
        ' AggiornaTextBox on this disposed control.
        Calculate(True)
        formGrafico.Dispose()
    End Sub

    Private Sub AggiornaTextBox()
        LsTextBox.Text = statTcev3.DatiDistribuzione.Ls.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        TsTextBox.Text = statTcev3.DatiDistribuzione.Ts.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        L1TextBox.Text = statTcev3.DatiDistribuzione.L1.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        T1TextBox.Text = statTcev3.DatiDistribuzione.T1.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        L2TextBox.Text = statTcev3.DatiDistribuzione.L2.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        T2TextBox.Text = statTcev3.DatiDistribuzione.T2.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        PanelFormula.Refresh()
        GraficoToolStripButton.Enabled = statTcev3.IsCalcolato
        CalcoliToolStripButton.Enabled = statTcev3.IsCalcolato
        ' An open graph window is kept in step: it is replotted through the same click handler
        ' when results exist, and hidden when they do not.
        If formGrafico.Visible Then
            If GraficoToolStripButton.Enabled Then
                GraficoToolStripButton.PerformButtonClick()
            Else
                formGrafico.Hide()
            End If
        End If
        AggiornaStato(statTcev3.Stato, statTcev3.IsCalcolato)
    End Sub

    Private Sub CalcoloCompletato(ByVal sender As Object, ByVal e As System.EventArgs)
        AggiornaTextBox()
    End Sub

    ''' <summary>
    ''' The status icon shows whether the statistic holds calculated results.
    ''' </summary>
    Private Sub AggiornaStato(ByVal stato As String, ByVal calcolato As Boolean)
        ToolStripStatusLabel1.Text = stato
        If calcolato Then
            ToolStripStatusLabel1.Image = My.Resources.Resources.beh
        Else
            ToolStripStatusLabel1.Image = My.Resources.Resources.bei
        End If
    End Sub
#End Region

#Region "Metodi pubblici"
    Public Sub SetData(ByVal stat As StatisticaTcevLiv3)
        Me.statTcev3 = stat
        ' _calc must be set before the first paint or recalculation, since the formula panel and
        ' the calculations dialog both read it.
        _calc = Me.statTcev3.CalcTcev
        Calculate(False)
        DurataMinTextBox.Text = Me.statTcev3.Durata.ToString("0", nfi)
        ' Duration is held in minutes; 90 shows as "90" here and as "1.5" hours.
        DurataOreTextBox.Text = (Me.statTcev3.Durata / 60).ToString("0.0", nfi)
        TipoElaborazioneLabel.Text = String.Concat("Modello dati massimi per ", statTcev3.Parent.TipoElaborazione)
        MediaTextBox.Text = statTcev3.DatiDistribuzione.Media.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
        LsTextBox.ReadOnly = False
        TsTextBox.ReadOnly = False
        L1TextBox.ReadOnly = False
        AggiornaTextBox()
        LabelDescrParametri.Text = statTcev3.DescrReg
        ' Links the statistic's undo reference to its graph settings each time a statistic is
        ' bound.
        statTcev3.UndoReference.LinkToUndoMethod(Me.statTcev3.ImpostazioniGrafico)
        ' Always ends in view mode, which makes the Ls, Ts and L1 boxes read-only again.
        Change_Status_Control(False)
    End Sub

    Private Sub Calculate(Optional ByVal value As Boolean = False)
        ' ParametriRicalcolati of statTcev3 calls CalcoloCompletato. SetData
        ' passes False and Disposed passes True.
        If value Then RemoveHandler statTcev3.ParametriRicalcolati, AddressOf CalcoloCompletato Else AddHandler statTcev3.ParametriRicalcolati, AddressOf CalcoloCompletato
    End Sub
#End Region

#Region "Gestione Grafico"

    ''' <summary>
    ''' One handler serves three buttons and picks the action by comparing sender.
    ''' </summary>
    Private Sub PlotExecute(ByVal sender As Object, ByVal e As EventArgs) Handles RicalcolaToolStripButton.Click, CalcoliToolStripButton.Click, GraficoToolStripButton.ButtonClick
        If sender Is RicalcolaToolStripButton Then
            statTcev3.StimaLiv3()
        ElseIf sender Is CalcoliToolStripButton Then
            Dim dialogCalc As New DormeTo.Hydrology.Runoff.Dialogs.CalcoliStat(_calc)
            dialogCalc.ShowDialog(Me)
            dialogCalc.Dispose()
        ElseIf sender Is GraficoToolStripButton Then
            ' The panel stays hidden while Plot writes into grafico and is shown once plotting is
            ' done; the window is opened only if it is not already visible.
            formGrafico.PanelGrafico.Hide()
            statTcev3.Plot(grafico)
            formGrafico.PanelGrafico.Show()
            If Not formGrafico.Visible Then
                formGrafico.Show(Me)
            End If
            formGrafico.UpdateMenu()
        End If
    End Sub

    ''' <summary>
    ''' True means edit mode. Confirm, Cancel and Edit stay disabled for Livello_0, and Calcoli and
    ''' Grafico also need calculated results. For Livello_1 in edit mode, Ls and Ts are writable but
    ''' L1 stays read-only; only types other than Livello_0 and Livello_1 can edit L1.
    ''' </summary>
    Private Sub Change_Status_Control(ByVal statoEditText As Boolean)
        Me.SelRegToolStripButton.Enabled = Not statoEditText

        Me.RicalcolaToolStripButton.Enabled = Not statoEditText

        Me.CalcoliToolStripButton.Enabled = Not statoEditText AndAlso statTcev3.IsCalcolato

        Me.GraficoToolStripButton.Enabled = Not statoEditText AndAlso statTcev3.IsCalcolato

        Me.ConfirmToolStripButton.Enabled = statoEditText AndAlso statTcev3.Tipo <> DormeTo.Hydrology.Runoff.Enums.TipoStimaTcev.Livello_0

        Me.CancelToolStripButton.Enabled = statoEditText AndAlso statTcev3.Tipo <> DormeTo.Hydrology.Runoff.Enums.TipoStimaTcev.Livello_0

        Me.EditToolStripButton.Enabled = Not statoEditText AndAlso statTcev3.Tipo <> DormeTo.Hydrology.Runoff.Enums.TipoStimaTcev.Livello_0

        Me.LsTextBox.ReadOnly = Not (statoEditText)

        Me.TsTextBox.ReadOnly = Not (statoEditText)

        L1TextBox.ReadOnly = Not (statoEditText AndAlso statTcev3.Tipo <> DormeTo.Hydrology.Runoff.Enums.TipoStimaTcev.Livello_0 AndAlso statTcev3.Tipo <> DormeTo.Hydrology.Runoff.Enums.TipoStimaTcev.Livello_1)

    End Sub

    Private Sub editToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfirmToolStripButton.Click, CancelToolStripButton.Click
        If sender Is ConfirmToolStripButton Then
            ' Confirm stores all four box values, including the mean. Cancel calls no SetLiv3 and
            ' shows the stored parameters again.
            Me.statTcev3.SetLiv3(Helper.LeggiDouble(Me.LsTextBox, nfi, Me.ErrorProvider1), _
            Helper.LeggiDouble(Me.TsTextBox, nfi, Me.ErrorProvider1), Helper.LeggiDouble(Me.L1TextBox, nfi, Me.ErrorProvider1), _
            Helper.LeggiDouble(Me.MediaTextBox, nfi, Me.ErrorProvider1), "statisticaManuale", False)
            ' The description label is re-read after SetLiv3 so it shows the description the
            ' statistic now holds.
            LabelDescrParametri.Text = Me.statTcev3.DescrReg
        Else
            AggiornaTextBox()
        End If
        Change_Status_Control(False)
    End Sub

    Private Sub EditCommand(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EditToolStripButton.Click
        Change_Status_Control(True)
    End Sub

    Private Sub SelRegToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelRegToolStripButton.Click
        Dim L1, Ls, Media, Ts As Double
        ' Regional parameters can only be chosen when calibration data exists; otherwise the user
        ' is offered the calibration manager instead.
        If DormeTo.Hydrology.RegioniTcev.Regioni.DatiPresenti Then
            Dim d As New DormeTo.Hydrology.RegioniTcev.Dialogs.Selezione(DormeTo.Hydrology.RegioniTcev.Enums.NumParametriReg.TreParametri, statTcev3.Durata)
            d.ShowDialog(Me)
            If d.DialogResult = System.Windows.Forms.DialogResult.OK Then
                Ls = d.RetLs
                Ts = d.RetTs
                L1 = d.RetL1
                L1TextBox.Text = L1.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
                ' The mean is not part of the regional choice, so the current box value is parsed
                ' and any error is shown through ErrorProvider1.
                Media = Helper.LeggiDouble(MediaTextBox, nfi, ErrorProvider1)
                LsTextBox.Text = Ls.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
                ' Unlike Confirm, this passes a description built from zone, subzone and duration,
                ' with True as the last argument.
                Me.statTcev3.SetLiv3(Ls, Ts, L1, Media, "Zona: " & d.RetZonaNome & " - SottoZona: " & d.RetSottozonaNome & " - Durata: " & d.RetDescrDurata, True)
                TsTextBox.Text = Ts.ToString(Helper.StringaFormato(My.Settings.nbDecParProbab), nfi)
                LabelDescrParametri.Text = statTcev3.DescrReg
            End If
            ' The dialog is disposed whether or not OK was chosen.
            d.Dispose()
        Else
            Dim n As System.Windows.Forms.DialogResult
            n = System.Windows.Forms.MessageBox.Show("Non ci sono Dati delle Taratura" + Environment.NewLine + "Si vuole eseguire tarature ora?", "Attenzione", MessageBoxButtons.YesNo, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
            If n = System.Windows.Forms.DialogResult.Yes Then
                ' After the manager closes no selection follows; the user must press the button
                ' again to pick parameters.
                Dim d As New DormeTo.Hydrology.RegioniTcev.Dialogs.RgnManager
                d.ShowDialog(Me)
                d.Dispose()
            End If
        End If
    End Sub

    Private Sub MediaTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MediaTextBox.TextChanged
        ' Clearing first leaves only the current parse error visible, since the mean is stored on
        ' every text change.
        ErrorProvider1.Clear()
        statTcev3.SetMedia(Helper.LeggiDouble(MediaTextBox, nfi, ErrorProvider1))
    End Sub

    Private Sub DeleteCommand(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteToolStripButton.Click
        ' The owner of this control decides what removing the series means; nothing is removed
        ' here.
        RaiseEvent SerieRimossa(statTcev3, EventArgs.Empty)
    End Sub

    Private Sub RipristinaImpostazioni(ByVal sender As Object, ByVal e As System.EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
        ' Settings are reset and defaults applied before the graph is rebuilt, so the new graph
        ' form starts from them.
        statTcev3.ImpostazioniGrafico.Reset()
        statTcev3.ImpostaDefaultGrafico()
        ' Disposing closes any open graph window; it is not shown again until Grafico is clicked.
        formGrafico.Dispose()
        InizializzaGrafico()
        Dim dialogo As ConfermaImpGrafico
        ' The notice is skipped when the user setting turns it off.
        If My.Settings.MostraAvvisoRipristinoGrafico Then
            dialogo = New ConfermaImpGrafico
            dialogo.ShowDialog(Me)
            dialogo.Dispose()
        End If
    End Sub

    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Opens the help topic registered for this control through HelpProvider1, the provider
        ' that Load passes to Helper.SetHelp.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub

#End Region

End Class
End Namespace
