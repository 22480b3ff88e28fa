' Edits one SCSCN object in a Windows Forms control: the text boxes and up-down fields write the
' name, area, Tlag, IA, CN and DT straight back into the object, and a rainfall input can be
' picked from Pluviogrammi or dragged onto the toolbar box. Assigning ScsCN calls Visualizza,
' which registers three handlers on the object, fills the fields and asks the object to compute
' its hydrograph. Results arrive through VisualizzaIdrogramma, which fills the table and summary
' boxes and refreshes the chart window if it is open, while scs_IdrogrammaError clears them and
' hides that window. The chart window and its graph are built in the constructor and rebuilt when
' the chart settings are reset. When the control is disposed, the handlers are removed and the
' window is disposed.
Imports DormeTo.Hydrology.Runoff.Metodi
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Math
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports System.Globalization

Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ScsUser
    Inherits System.Windows.Forms.UserControl
    Implements ICtrl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer


#Region "Variabili"
    ''' <summary>
    ''' Set in the constructor before InizializzaGrafico runs, and Nothing until then.
    ''' </summary>
    Private numFormatInfo As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Graph drawn by disegnaGrafico; it is created on _formGrafico's panel and replaced together
    ''' with that form by InizializzaGrafico.
    ''' </summary>
    Private _graph As Grafico
    ''' <summary>
    ''' Chart window for this control's hydrograph. It is reused across calculations, hidden rather
    ''' than disposed on errors, and disposed only on reset or when the control is disposed.
    ''' </summary>
    Private _formGrafico As FormGrafico
#End Region

#Region "Eventhandler ChangeRef"
    ''' <summary>
    ''' Raised by SelezionaPluviogramma and AnnullaSelezionePluviogramma with the new rainfall input
    ''' as sender, which is Nothing after a clear.
    ''' </summary>
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

    ''' <summary>
    ''' sono presenti collegamenti nella scheda di calcolo
    ''' </summary>
    ''' <remarks></remarks>
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

#End Region


    ''' <summary>
    ''' Builds the designer controls, then a number format with the invariant decimal separator, and
    ''' finally the chart window, in that order.
    ''' </summary>
    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        Me.numFormatInfo = New System.Globalization.NumberFormatInfo()
        ' Only the invariant decimal separator is copied in, so numbers formatted with numFormatInfo do
        ' not depend on the user's regional settings.
        Me.numFormatInfo.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' An empty group separator keeps thousands separators out of formatted numbers, so a value
        ' written with numFormatInfo reads back as a single number.
        numFormatInfo.NumberGroupSeparator = ""
        ' Runs after InitializeComponent and after numFormatInfo is set, so InizializzaGrafico can use both the
        ' designer-created controls and the number format.
        InizializzaGrafico()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the designer components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


    ''' <summary>
    ''' Assigning a value replaces the edited object and immediately runs Visualizza, which
    ''' registers handlers, refills every field and recomputes. Assigning Nothing makes Visualizza
    ''' return without touching the form.
    ''' </summary>
    Public Property ScsCN() As SCSCN
        Get
            Return (_scs)
        End Get
        Set(ByVal Value As SCSCN)
            _scs = Value
            Visualizza()
        End Set
    End Property

    ''' <summary>
    ''' Collection offered by the selection dialog in SelezionaPluviogramma. It must be set before
    ''' the select button is used.
    ''' </summary>
    Public Property Pluviogrammi As BaseObjectCollection(Of Interfaces.IPluviogramma)

    ''' <summary>
    ''' Exposes the rainfall name box so the host can reach it, for example to work with its drag
    ''' and drop.
    ''' </summary>
    Public ReadOnly Property ToolStripTextBoxPluviogrammaCalcolo As System.Windows.Forms.ToolStripTextBox
        Get
            Return ToolStripTextBoxPluviogramma
        End Get
    End Property

    ''' <summary>
    ''' Backing field of ScsCN. Most handlers below read it directly and so require an object to
    ''' have been assigned.
    ''' </summary>
    Private WithEvents _scs As SCSCN

    ''' <summary>
    ''' Creates a new chart window and a graph bound to its panel, and links the two. Called from
    ''' the constructor and again by btnRipristinaGrafico_Click after the previous window is
    ''' disposed.
    ''' </summary>
    Private Sub InizializzaGrafico()
        _formGrafico = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico
        _graph = RunoffBase.CreaGrafico(_formGrafico.PanelGrafico)
        _formGrafico.Graph = _graph
    End Sub

    ''' <summary>
    ''' The chart window is not among the designer components, so it is disposed here explicitly.
    ''' The handlers registered by Visualizza are taken off the SCSCN object first.
    ''' </summary>
    Private Sub ScsUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ImpostaGestori(True)
        _formGrafico.Dispose()
    End Sub

    ''' <summary>
    ''' Key filters: Area and Tlag accept decimals, IA and CN accept integers, and Dt accepts
    ''' positive integers only.
    ''' </summary>
    Private Sub ScsUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(HelpProvider1)
        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler TextBoxArea.KeyPress, AddressOf Helper.Double_TextBox_KeyPress
        AddHandler TextBoxTlag.KeyPress, AddressOf Helper.Double_TextBox_KeyPress
        AddHandler NumericUpDownIA.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler NumericUpDownCN.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler NumericUpDownDt.KeyPress, AddressOf Helper.PositiveInteger_TextBox_KeyPress
        ' The rainfall box cannot be typed into but accepts drops.
        AddHandler ToolStripTextBoxPluviogramma.KeyPress, AddressOf Helper.NoEdit_TextBox_KeyPress
        ToolStripTextBoxPluviogramma.AllowDrop = True
        ' Syncs the rainfall box and the toolbar buttons with the current input. The call passes
        ' _scs as sender, and the handler casts that sender to SCSCN.
        SCSCN_InputPluviogrammaChanged(_scs, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Draws the title bar text from the object's NomeGenerico onto PictureBox1, and draws nothing
    ''' while no object is assigned.
    ''' </summary>
    Private Sub ScsUser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Not _scs Is Nothing Then
            Helper.DrawWindowTitle(e.Graphics, _scs.NomeGenerico)
        End If
    End Sub

    ''' <summary>
    ''' Visualizza le finestre di dialogo 
    ''' </summary>
    Private Sub Visualizza()
        ' Handlers are registered before the fields are filled. Writing to TextBoxArea,
        ' TextBoxTlag, TextBoxNome and the up-down Values fires their change handlers, which write
        ' the same values back into ScsCN.
        If ScsCN Is Nothing Then Exit Sub

        ImpostaGestori(False)
        TextBoxNome.Text = ScsCN.Nome
        If ScsCN.InputPioggia IsNot Nothing Then
            ToolStripTextBoxPluviogramma.Text = ScsCN.InputPioggia.Nome
        Else
            ToolStripTextBoxPluviogramma.Text = My.Resources.NoPluviogramma
        End If
        If Not Double.IsNaN(ScsCN.Area) Then
            ' NaN area or Tlag is shown as an empty box. Any other value is formatted with the
            ' decimal count from My.Settings and the invariant separator.
            TextBoxArea.Text = ScsCN.Area.ToString(Helper.StringaFormato(My.Settings.nbDecSuperfici), numFormatInfo)
        Else
            TextBoxArea.Text = ""
        End If
        If Not Double.IsNaN(ScsCN.Tlag) Then
            TextBoxTlag.Text = ScsCN.Tlag.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), numFormatInfo)
        Else
            TextBoxTlag.Text = ""
        End If
        NumericUpDownIA.Value = ScsCN.IA
        NumericUpDownCN.Value = ScsCN.CN
        ' NumericUpDown rejects a Value above its Maximum, so DT is first clamped onto the object
        ' itself. For example, with a Maximum of 60 and a DT of 90, DT becomes 60 before it is
        ' displayed.
        If Decimal.Compare(New Decimal(ScsCN.DT), NumericUpDownDt.Maximum) > 0 Then
            ScsCN.DT = NumericUpDownDt.Maximum
        End If
        NumericUpDownDt.Value = ScsCN.DT

        ' idrogramma
        Me.DescrUser1.Element = ScsCN
        ' Computation runs after all inputs are shown. Its outcome reaches VisualizzaIdrogramma or
        ' scs_IdrogrammaError through the delegates registered above.
        ScsCN.CalcolaIdrogramma()
        ScsCN.UndoReference.LinkToUndoMethod(ScsCN.ImpostazioniGrafico)

    End Sub

    ''' <summary>
    ''' The flag is passed as the index of each of SCSCN's three handler properties together with
    ''' the same three methods. Visualizza passes False and ScsUser_Disposed passes True.
    ''' </summary>
    Private Sub ImpostaGestori(ByVal rimuovi As Boolean)
        If ScsCN Is Nothing Then Exit Sub
        ScsCN.IdrogrammaErrore(rimuovi) = New Runoff.Delegates.IdrogrammaErroreDelegate(AddressOf scs_IdrogrammaError)
        ScsCN.IdrogrammaCalcolato(rimuovi) = New Runoff.Delegates.GenericEventDelegate(AddressOf VisualizzaIdrogramma)
        ScsCN.PluviogrammaModificato(rimuovi) = New Runoff.Delegates.GenericEventDelegate(AddressOf SCSCN_InputPluviogrammaChanged)

    End Sub

    ''' <summary>
    ''' Visualizza i valori dell'idrogramma di piena.
    ''' </summary>
    Private Sub VisualizzaIdrogramma(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender must be an SCSCN, otherwise the cast throws. The list is cleared first, so
        ' each call rebuilds every row.
        Dim temp As SCSCN = CType(sender, SCSCN)
        Dim row As ListViewItem
        Dim r As Integer
        Dim Rigasub As ListViewItem.ListViewSubItem
        With ListViewIdrogramma.Items
            .Clear()
            With temp
                For r = 0 To .Portata.Count - 1
                    row = New ListViewItem((r + 1).ToString())
                    ' First column is the 1-based row number. The second is r times DT divided by
                    ' 60; for example, with DT 300 the row for r = 2 shows 10.
                    Rigasub = New ListViewItem.ListViewSubItem(row, ((r * .DT) / 60).ToString(Helper.StringaFormato(My.Settings.nbDecTempi), numFormatInfo))
                    row.SubItems.Add(Rigasub)
                    ' Rainfall columns are filled only while r is inside PioggiaCalcolo.
                    ' PioggiaPersaCalcolo and PioggiaNettaCalcolo are indexed with the same r, so
                    ' they must be at least as long. For example, with 10 discharge values and 6
                    ' rainfall values, rows 7 to 10 show zeros in these three columns.
                    If r <= .PioggiaCalcolo.Count - 1 Then
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaCalcolo(r).ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaPersaCalcolo(r).ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaNettaCalcolo(r).ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                    Else
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))
                        row.SubItems.Add(Rigasub)
                    End If

                    ' Discharge is the last column and has a value for every row, because the loop
                    ' runs over Portata.
                    Rigasub = New ListViewItem.ListViewSubItem(row, ((.Portata(r).ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo))))
                    row.SubItems.Add(Rigasub)

                    ListViewIdrogramma.Items.Add(row)
                Next r
                ' Each summary value uses the decimal count that My.Settings keeps for its kind:
                ' discharge, volume, time, rainfall depth or coefficient.
                TextBoxQMax.Text = ScsCN.QMax.ToString(Helper.StringaFormato(My.Settings.nbDecPortate), numFormatInfo)
                TextBoxVolumeDeflusso.Text = ScsCN.VolumeDeflusso.ToString(Helper.StringaFormato(My.Settings.nbDecVolumi), numFormatInfo)
                TextBoxCoeffUdom.Text = ScsCN.CoeffUdom.ToString(Helper.StringaFormato(My.Settings.nbDecCoeffUdometrico), numFormatInfo)
                TextBoxTempoPicco.Text = ScsCN.TempoPicco.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), numFormatInfo)
                TextBoxAltezzaAfflusso.Text = ScsCN.AltezzaAfflusso.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), numFormatInfo)
                TextBoxCoeffDeflusso.Text = ScsCN.CoeffDeflusso.ToString(Helper.StringaFormato(My.Settings.nbDecCoeffDeflusso), numFormatInfo)
                ' Re-enables the chart button, which scs_IdrogrammaError disables.
                GraficoToolStripButton.Enabled = True
                TextBoxVolumeAfflusso.Text = ScsCN.VolumeAfflusso.ToString(Helper.StringaFormato(My.Settings.nbDecVolumi), numFormatInfo)
                TextBoxDurata.Text = ScsCN.Durata.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), numFormatInfo)
                TextBoxAltezzaDeflusso.Text = ScsCN.AltezzaDeflusso.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), numFormatInfo)
                ' _formGrafico must already exist here. When the chart window is open, it is
                ' redrawn with the new results.
                If _formGrafico.Visible Then GraficoToolStripButton.PerformButtonClick()

                ' Marks a successful computation in the status bar, replacing any error text left
                ' by scs_IdrogrammaError.
                With ToolStripStatusLabel1
                    .Image = My.Resources.beh
                    .Text = "Pluviogram"
                End With
            End With

        End With
    End Sub

    ''' <summary>
    ''' Also run by VisualizzaIdrogramma through PerformButtonClick while the window is open, so a
    ''' new result is redrawn into the same graph.
    ''' </summary>
    Private Sub disegnaGrafico(sender As Object, e As System.EventArgs) Handles GraficoToolStripButton.ButtonClick

        ' The panel is hidden while DisegnaIdrogramma draws into _graph and shown again
        ' afterwards, so it repaints with the finished drawing.
        Me._formGrafico.PanelGrafico.Hide()
        Me._scs.DisegnaIdrogramma(Me._graph)
        Me._formGrafico.PanelGrafico.Show()
        If Me._formGrafico.Visible = False Then
            ' The window is shown with this control as owner only when it is not already visible.
            ' Later calls just refresh its content and menu.
            Me._formGrafico.Show(Me)
        End If
        Me._formGrafico.UpdateMenu()

    End Sub

    ''' <summary>
    ''' Clears every result field and the table but leaves the input fields as they are, so the user
    ''' can correct them.
    ''' </summary>
    Private Sub scs_IdrogrammaError(sender As Object, e As IdrogrammaErroreEventArgs) 
        ListViewIdrogramma.Items.Clear()
        Me.TextBoxQMax.Text = ""
        Me.TextBoxTempoPicco.Text = ""
        Me.TextBoxDurata.Text = ""
        Me.TextBoxVolumeDeflusso.Text = ""
        Me.TextBoxVolumeAfflusso.Text = ""
        Me.TextBoxAltezzaDeflusso.Text = ""
        Me.TextBoxAltezzaAfflusso.Text = ""
        Me.TextBoxCoeffDeflusso.Text = ""
        Me.TextBoxCoeffUdom.Text = ""

        Me.ToolStripStatusLabel1.Image = My.Resources.bei

        ' Status text is the error value followed by " : " and its description.
        Me.ToolStripStatusLabel1.Text = e.Errore.ToString() & " : " & e.Descrizione

        ' The chart button is disabled and an open chart window is hidden, not disposed, so no
        ' chart of a failed calculation stays on screen and the window can be reused after the
        ' next success.
        Me.GraficoToolStripButton.Enabled = False
        If Me._formGrafico.Visible = True Then
            Me._formGrafico.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Called from ScsUser_Load and, through the delegate registered in ImpostaGestori, whenever
    ''' the object's rainfall input changes. The sender must be an SCSCN.
    ''' </summary>
    Private Sub SCSCN_InputPluviogrammaChanged(sender As Object, e As EventArgs)

        Dim visible As Boolean = (CType(sender, SCSCN).InputPioggia IsNot Nothing)

        If visible Then
            Me.ToolStripTextBoxPluviogramma.Text = CType(sender, SCSCN).InputPioggia.Nome
        Else
            Me.ToolStripTextBoxPluviogramma.Text = ""
        End If

        Me.ToolStripButtonGoRef.Enabled = visible
        ' AndAlso keeps IsPluviogrammaCalcolato from being read when there is no input. The
        ' rainfall chart button is enabled only for an input that has been calculated.
        Me.ToolStripButtonGrafico.Enabled = visible AndAlso CType(sender, SCSCN).InputPioggia.IsPluviogrammaCalcolato

        Me.ToolStripButtonAnnullaSelezione.Enabled = visible

        ' With no input there is nothing to link, so the undo step below is skipped.
        If Not visible Then GoTo none

        ' Only an input that implements IPlottable has chart settings; those settings are linked
        ' to the object's undo reference.
        If (TypeOf CType(sender, SCSCN).InputPioggia Is IPlottable) Then
            Me._scs.UndoReference.LinkToUndoMethod(CType(CType(sender, SCSCN).InputPioggia, IPlottable).ImpostazioniGrafico)
        End If

none:
    End Sub

    ''' <summary>
    ''' One handler serves all eleven decimals buttons. The first chain picks the decimals category
    ''' and the current value of the matching field; the second chain reformats that field.
    ''' </summary>
    Private Sub scs_UpdateValue(sender As System.Object, e As System.EventArgs) Handles DecAreaButton.Click, DecVolumeDeflussoButton.Click, DecQMaxButton.Click, DecAltezzaAfflussoButton.Click, DecAltezzaDeflussoButton.Click, DecVolumeAfflussoButton.Click, DecCoeffUdomButton.Click, DecCoeffDeflussoButton.Click, DecTlagButton.Click, DecTempoPiccoButton.Click, DecDurataButton.Click

        Dim frm As Decimali = Nothing

        If sender Is Me.DecAreaButton Then
            ' Tipo decides which category the dialog edits: Superficie for the area, Tempo for
            ' Tlag, peak time and duration, Portata, Volume, AltezzaPioggia and the two
            ' coefficients for the rest.
            frm = New Decimali(TipoCifreDecimali.Superficie, Helper.LeggiDouble(Me.TextBoxArea, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecTlagButton Then
            ' TextBoxTlag holds the lag time (see AreaTlag_TextChanged), so it uses the time decimals.
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.TextBoxTlag, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecQMaxButton Then

            frm = New Decimali(TipoCifreDecimali.Portata, Helper.LeggiDouble(Me.TextBoxQMax, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)

        ElseIf sender Is Me.DecVolumeDeflussoButton Then

            frm = New Decimali(TipoCifreDecimali.Volume, Helper.LeggiDouble(Me.TextBoxVolumeDeflusso, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecVolumeAfflussoButton Then

            frm = New Decimali(TipoCifreDecimali.Volume, Helper.LeggiDouble(Me.TextBoxVolumeAfflusso, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecAltezzaDeflussoButton Then

            frm = New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(Me.TextBoxAltezzaDeflusso, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecAltezzaAfflussoButton Then
            frm = New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(Me.TextBoxAltezzaAfflusso, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecCoeffDeflussoButton Then
            frm = New Decimali(TipoCifreDecimali.CoefficienteDeflusso, Helper.LeggiDouble(Me.TextBoxCoeffDeflusso, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecCoeffUdomButton Then
            frm = New Decimali(TipoCifreDecimali.CoefficienteUdometrico, Helper.LeggiDouble(Me.TextBoxCoeffUdom, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecTempoPiccoButton Then
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.TextBoxTempoPicco, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.DecDurataButton Then
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.TextBoxDurata, Me.numFormatInfo, Me.ErrorProvider1), Me.numFormatInfo)
        End If

        ' A sender that is not one of the buttons leaves frm as Nothing, and nothing is done.
        If frm Is Nothing Then Exit Sub

        Dim risultato As DialogResult = frm.ShowDialog(Me)
        ' A form shown with ShowDialog is not disposed when it closes, so it is disposed here once
        ' its result has been read.
        frm.Dispose()

        If (risultato <> Windows.Forms.DialogResult.OK) Then Exit Sub

        ' After OK, the same field is read again and rewritten with the decimal count stored in
        ' My.Settings for its category.
        If sender Is Me.DecAreaButton Then

            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxArea, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            ' Rewriting TextBoxArea fires AreaTlag_TextChanged, which stores the rounded value in
            ' the object. For example, 12.3456 with two area decimals becomes "12.35", and Area
            ' becomes 12.35.
            Me.TextBoxArea.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecSuperfici), Me.numFormatInfo)

        ElseIf sender Is Me.DecTlagButton Then


            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxTlag, Me.numFormatInfo, Me.ErrorProvider1)
            ' A NaN from LeggiDouble leaves the field exactly as typed. The same check guards
            ' every branch below.
            If Double.IsNaN(tu) Then Exit Sub

            ' Like the area, this rewrite passes the rounded Tlag to the object through
            ' AreaTlag_TextChanged.
            Me.TextBoxTlag.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), Me.numFormatInfo)


        ElseIf sender Is Me.DecQMaxButton Then

            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxQMax, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            ' Result fields are only reformatted here; the object's values are not changed, and
            ' the next calculation rewrites these fields with the new decimal count.
            Me.TextBoxQMax.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecPortate), Me.numFormatInfo)

        ElseIf sender Is Me.DecVolumeDeflussoButton Then

            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxVolumeDeflusso, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.TextBoxVolumeDeflusso.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecVolumi), Me.numFormatInfo)
        ElseIf sender Is Me.DecVolumeAfflussoButton Then
            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxVolumeAfflusso, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.TextBoxVolumeAfflusso.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecVolumi), Me.numFormatInfo)

        ElseIf sender Is Me.DecAltezzaDeflussoButton Then
            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxAltezzaDeflusso, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.TextBoxAltezzaDeflusso.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), Me.numFormatInfo)

        ElseIf sender Is Me.DecAltezzaAfflussoButton Then
            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxAltezzaAfflusso, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.TextBoxAltezzaAfflusso.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), Me.numFormatInfo)
        ElseIf sender Is Me.DecCoeffDeflussoButton Then
            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxCoeffDeflusso, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.TextBoxCoeffDeflusso.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecCoeffDeflusso), Me.numFormatInfo)
        ElseIf sender Is Me.DecCoeffUdomButton Then

            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxCoeffUdom, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.TextBoxCoeffUdom.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecCoeffUdometrico), Me.numFormatInfo)
        ElseIf sender Is Me.DecTempoPiccoButton Then
            Dim tu As Double = Helper.LeggiDouble(Me.TextBoxTempoPicco, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.TextBoxTempoPicco.Text = tu.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), Me.numFormatInfo)
        ElseIf sender Is Me.DecDurataButton Then

            Dim f As Double = Helper.LeggiDouble(Me.TextBoxDurata, Me.numFormatInfo, Me.ErrorProvider1)
            If Double.IsNaN(f) Then Exit Sub
            Me.TextBoxDurata.Text = f.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), Me.numFormatInfo)

        End If

    End Sub

    Private Sub NomeMetodoCN_textchanged(sender As Object, e As System.EventArgs) Handles TextBoxNome.TextChanged
        ' Each keystroke renames the object through its BaseObject Nome, including the write made
        ' by Visualizza when it loads the name.
        CType(Me._scs, BaseObject).Nome = Me.TextBoxNome.Text
    End Sub

    ''' <summary>
    ''' Set the name 
    ''' </summary>
    Public Overloads Sub SetName(value As String) Implements ICtrl.SetName
        ' Reloads the name box from the object's current Nome. This fires
        ' NomeMetodoCN_textchanged, which writes the same name back.
        Me.TextBoxNome.Text = Me._scs.Nome
    End Sub

    Private Sub SelezionaPluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSelezione.Click
        ' The dialog gets the Pluviogrammi collection and the current input. Closing it without a
        ' selection leaves the input, the box and the listeners unchanged.
        Dim slp As New SelezioneOggetti(Me.Pluviogrammi, Me._scs.InputPioggia)
        With slp
            slp.ShowDialog(Me)
            If (slp.Selezione IsNot Nothing) Then
                Me.ToolStripTextBoxPluviogramma.Text = slp.Selezione.Nome
                ' Setting InputPioggia can also reach SCSCN_InputPluviogrammaChanged through the
                ' registered delegate. ChangeRef then tells the host about the new reference.
                Me._scs.InputPioggia = slp.Selezione
                RaiseEvent ChangeRef(Me._scs.InputPioggia, EventArgs.Empty)
            End If

        End With
        ' Disposed explicitly because a form shown with ShowDialog is not disposed when it closes.
        slp.Dispose()
    End Sub

    Private Sub AnnullaSelezionePluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonAnnullaSelezione.Click
        ' Clears the input and raises ChangeRef with Nothing as sender.
        Me._scs.InputPioggia = Nothing
        RaiseEvent ChangeRef(Me._scs.InputPioggia, EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' Opens a new, separate chart window for the rainfall input on each click, independent of
    ''' _formGrafico. It does nothing unless an input exists and has been calculated.
    ''' </summary>
    Private Sub MostraGraficoPluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonGrafico.Click

        Dim p As IPluviogramma = Me._scs.InputPioggia
        If p Is Nothing Then Exit Sub
        If Not Me._scs.InputPioggia.IsPluviogrammaCalcolato Then Exit Sub
        Dim frm As New FormGrafico
        frm.Graph = PluvBase.CreaGrafico(frm.PanelGrafico)
        Me._scs.InputPioggia.DisegnaPluviogramma(frm.Graph)

        frm.Show(Me)

    End Sub

    Private Sub InDragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles ToolStripTextBoxPluviogramma.DragEnter
        ' Only a List(Of Object) payload is considered, and only its first element is checked. The
        ' drop is offered as Copy when that element is an IPluviogramma; otherwise the effect is
        ' None.
        Dim canDragAndDrop As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If Not canDragAndDrop Then Exit Sub
        Dim lst As List(Of Object) = e.Data.GetData(GetType(List(Of Object)))
        Dim pg As IPluviogramma = TryCast(lst(0), IPluviogramma)
        If Not pg Is Nothing Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub AreaTlag_TextChanged(sender As Object, e As System.EventArgs) Handles TextBoxArea.TextChanged, TextBoxTlag.TextChanged
        Dim d As Double

        ' Errors from the previous edit are cleared first, so only the field being parsed now can
        ' set a new error mark.
        Me.ErrorProvider1.Clear()

        If sender Is Me.TextBoxArea Then

            d = Helper.LeggiDouble(Me.TextBoxArea, Me.numFormatInfo, Me.ErrorProvider1)
            ' The parsed value goes into the object on every change, including while the text is
            ' still being typed.
            Me._scs.Area = d

        Else

            Dim tlag As Double = Helper.LeggiDouble(Me.TextBoxTlag, Me.numFormatInfo, Me.ErrorProvider1)
            Me._scs.Tlag = tlag

        End If

    End Sub


	Private Sub ParametroScs_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles NumericUpDownIA.ValueChanged, NumericUpDownCN.ValueChanged, NumericUpDownDt.ValueChanged
		' ValueChanged can fire while no object is assigned; returning early keeps those changes
		' from reaching _scs.
		If _scs Is Nothing Then Return
		If sender Is NumericUpDownIA Then
			_scs.IA = CDbl(NumericUpDownIA.Value)
		ElseIf sender Is NumericUpDownCN Then
			_scs.CN = CDbl(NumericUpDownCN.Value)
		ElseIf sender Is NumericUpDownDt Then
			' DT is converted with CInt, which rounds any fractional up-down value to the nearest
			' integer, with halves going to the even one.
			_scs.DT = CInt(NumericUpDownDt.Value)
		End If
	End Sub

	Private Sub btnPioggia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonGoRef.Click
		If _scs.InputPioggia IsNot Nothing Then
			' Passes the rainfall input as sender so the host can open its calculation sheet.
			' Nothing is raised when there is no input.
			RaiseEvent RefLinkInvoke(_scs.InputPioggia, EventArgs.Empty)
		End If
	End Sub

	Private Sub btnRipristinaGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
		' Resets the object's chart settings and initializes them again, then replaces the chart
		' window and graph with new ones. The new window stays hidden until the chart button is
		' used.
		_scs.ImpostazioniGrafico.Reset()
		_scs.InizializzaImpostazioniGrafico()
		_formGrafico.Dispose()
		Me.InizializzaGrafico()
		' The confirmation dialog is shown only while the MostraAvvisoRipristinoGrafico setting is
		' on.
		If My.Settings.MostraAvvisoRipristinoGrafico Then
			Dim frm As New ConfermaImpGrafico()
			frm.ShowDialog(Me)
			frm.Dispose()
		End If
	End Sub

	Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles HelpToolStripButton.Click
		' Opens the help file configured in HelpProvider1 at the topic keyword assigned to this
		' control.
		Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
	End Sub
End Class
End Namespace
