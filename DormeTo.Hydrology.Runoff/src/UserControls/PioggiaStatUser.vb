' Edits a single CurvaPioggiaStat assigned through Curva. The setter detaches the control's
' callbacks from the old object, then ScriviTestoUser attaches them to the new one, fills the
' fields and calls CreaCurva, so the outcome comes back through CurvaCalcolata,
' CurvaPioggiaErrore, CurvaPioggiaNonCalcolata or CurvaPioggiaStat_Azzerata, which update the
' status strip, the a/n/r boxes and the point list. The name and return-period boxes write
' straight into the object, and AggiornaTr keeps the return-period radio buttons in step with the
' text. A single FormGrafico holds the curve chart; each series menu item opens its own separate
' chart window.
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Common.Undo
Imports DormeTo.Common.Undo.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Namespace UserControls
Public Class PioggiaStatUser
    Inherits UserControl
    Implements ICtrl

    ''' <summary>
    ''' Number format shared by every parse and ToString here: no group separator and the invariant
    ''' decimal point, so 1234.5 always shows as "1234.5" whatever the user's culture.
    ''' </summary>
    Private nfi As Globalization.NumberFormatInfo
    ''' <summary>
    ''' Candidate elaborations handed to the SelezioneOggetti dialog; it is read only there.
    ''' </summary>
    Private listaelaborazioni As BaseObjectCollection(Of Interfaces.IElaborazione)
    ''' <summary>
    ''' Dichiaro il Grafico
    ''' </summary>
    Private graficoCurva As Grafico
    ''' <summary>
    ''' Chart window for the curve, built in CreaFormGrafico; graficoCurva is drawn inside its panel
    ''' and is replaced whenever the form is recreated.
    ''' </summary>
    Private formGrafico As FormGrafico
    ''' <summary>
    ''' The edited object, Nothing until Curva is set. Most handlers use it without a Nothing check,
    ''' so a curve must be assigned before the user interacts with the control.
    ''' </summary>
    Private curvaPioggiaField As CurvaPioggiaStat
    ''' <summary>
    ''' Raised with the new linked elaboration, which may be Nothing, after the user picks or clears
    ''' one.
    ''' </summary>
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke
    ''' <summary>
    ''' The setter order matters: callbacks are released from the outgoing curve before the field
    ''' changes, then ScriviTestoUser wires the incoming one. Assigning Nothing only detaches; the
    ''' displayed fields keep their old content.
    ''' </summary>
    Public Property Curva As CurvaPioggiaStat
        Get
            Return curvaPioggiaField
        End Get
        Set(ByVal value As CurvaPioggiaStat)
            SetCurvaPioggiaCalcolatoProperty(True)
            curvaPioggiaField = value

            ScriviTestoUser()

        End Set
    End Property
    Public Property Elaborazioni As BaseObjectCollection(Of Interfaces.IElaborazione)
        Get
            Return listaelaborazioni
        End Get
        Set(ByVal value As BaseObjectCollection(Of Interfaces.IElaborazione))
            listaelaborazioni = value
        End Set
    End Property
    ''' <summary>
    ''' Exposes the toolbar box showing the linked elaboration's name; Load sets AllowDrop on it and
    ''' DragEnter checks what is dropped.
    ''' </summary>
    Public ReadOnly Property ToolStripTextBoxElaborazioneCalcolo As ToolStripTextBox
        Get
            Return Me.ToolStripTextBoxElaborazione
        End Get
    End Property
    Public Sub New()
        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()
        nfi = New Globalization.NumberFormatInfo
        nfi.NumberGroupSeparator = ""
        nfi.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' Created here rather than in Load so formGrafico exists before Load reads its Visible
        ' flag.
        CreaFormGrafico()
    End Sub
    Private Sub CreaFormGrafico()
        formGrafico = New FormGrafico
        ' The returned Grafico lives in the form's panel and is the one DisegnaCurva redraws on
        ' every chart button click.
        graficoCurva = CurvaPioggia.CurvaPioggiaToImage(formGrafico.PanelGrafico)
        formGrafico.Graph = graficoCurva
    End Sub
    Private Sub PioggiaStatUser_Load(ByVal sender As Object,
                                     ByVal e As System.EventArgs) Handles MyBase.Load

        Helper.SetHelp(HelpProvider1)

        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler TempoRitornoTextBox.KeyPress, AddressOf DormeTo.Hydrology.Runoff.Common.Helper.ValoriNumericiPuntoDecimale_KeyPress
        ToolStripTextBoxElaborazione.AllowDrop = True
        ' The chart button is usable only when a curve is assigned and already computed.
        GraficoToolStripButton.Enabled = Not curvaPioggiaField Is Nothing AndAlso curvaPioggiaField.CurvaCalcolata
        ' When the control loads again with the chart already open, the chart is either redrawn or
        ' hidden so it never shows a stale curve.
        If formGrafico.Visible Then
            If GraficoToolStripButton.Enabled Then
                GraficoToolStripButton.PerformButtonClick()
            Else
                formGrafico.Hide()
            End If
        End If
        ' CurvaModificata casts its sender to CurvaPioggiaStat and reads ElabPioggia, so this call
        ' needs a curve already assigned.
        CurvaModificata(curvaPioggiaField, EventArgs.Empty)

    End Sub
    Private Sub PioggiaStatUser_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        If curvaPioggiaField IsNot Nothing Then
            Helper.DrawWindowTitle(e.Graphics, curvaPioggiaField.NomeGenerico)
        End If


    End Sub

#Region "Curva e Grafico"
    ''' <summary>
    ''' Callbacks are attached before CreaCurva so the results it reports reach this control; the
    ''' undo link at the end ties the curve's chart settings to its UndoReference.
    ''' </summary>
    Private Sub ScriviTestoUser()
        Dim l As CurvaPioggiaStat = curvaPioggiaField
        If l IsNot Nothing Then
            SetCurvaPioggiaCalcolatoProperty(False)
            Me.TextBoxNome.Text = curvaPioggiaField.Nome
            Me.DescrUser1.Element = curvaPioggiaField
            curvaPioggiaField.CreaCurva()
            If curvaPioggiaField.ElabPioggia IsNot Nothing Then
                Me.ToolStripTextBoxElaborazione.Text = curvaPioggiaField.ElabPioggia.Nome
            Else
                Me.ToolStripTextBoxElaborazione.Text = k.aud(24159)
            End If
            ' An unset return period (NaN) shows as an empty box instead of "NaN".
            If Double.IsNaN(curvaPioggiaField.TempoDiRitorno) Then
                Me.TempoRitornoTextBox.Text = ""
            Else
                Me.TempoRitornoTextBox.Text = curvaPioggiaField.TempoDiRitorno.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), nfi)
            End If
            curvaPioggiaField.UndoReference.LinkToUndoMethod(CType(curvaPioggiaField.ImpostazioniGrafico, IRecordable))
        End If
    End Sub

    ''' <summary>
    ''' Registers or releases the five callbacks as a set. The value True is used on the outgoing
    ''' curve and in Disposed, False on a newly assigned one.
    ''' </summary>
    Private Sub SetCurvaPioggiaCalcolatoProperty(ByVal value As Boolean)
        Dim l As CurvaPioggiaStat = curvaPioggiaField
        If l IsNot Nothing Then
            With l
                .CurvaPioggiaCalcolata(value) = New CurvaPioggiaCalcolataDelegate(AddressOf CurvaCalcolata)
                .CurvaPioggiaNoncalcolata(value) = New CurvaPioggiaNonCalcolataDelegate(AddressOf CurvaPioggiaNonCalcolata)
                .CurvaPioggiaErrore(value) = New CurvaPioggiaErroreDelegate(AddressOf CurvaPioggiaErrore)
                .CurvaPioggiaAzzerata(value) = New GenericEventDelegate(AddressOf CurvaPioggiaStat_Azzerata)
            End With
            l.ElabModificata(value) = New GenericEventDelegate(AddressOf CurvaModificata)
        End If
    End Sub
    ''' <summary>
    ''' Runs on every keystroke, renaming the object immediately; SetName goes through this path
    ''' too.
    ''' </summary>
    Private Sub CurvaPioggiaStat_NomeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        CType(curvaPioggiaField, BaseObject).Nome = Me.TextBoxNome.Text
    End Sub
    ''' <summary>
    ''' Each text change is parsed at once; ErrorProvider1 is cleared first so only the latest parse
    ''' can flag the box. AggiornaTr then checks the matching radio button, if any.
    ''' </summary>
    Private Sub CurvaPioggiaStat_TempoRitornoErroreValore(ByVal sender As Object, ByVal e As System.EventArgs) Handles TempoRitornoTextBox.TextChanged
        Me.ErrorProvider1.Clear()
        curvaPioggiaField.TempoDiRitorno = Helper.StringToDouble(Me.TempoRitornoTextBox, nfi, Me.ErrorProvider1)
        AggiornaTr(curvaPioggiaField.TempoDiRitorno)
    End Sub
    ''' <summary>
    ''' One list row per curve point: index, duration with nbDecTempi decimals, duration times 60
    ''' with no decimals, and height with nbDecPiogge decimals; a duration of 0.5 gives "0.5" and
    ''' "30".
    ''' </summary>
    Private Sub ScriviParamUser()
        Dim item As ListViewItem
        Dim subItem As ListViewItem.ListViewSubItem
        Dim indice As Integer
        Me.ListView1.Items.Clear()
        For Each punto As CurvaPioggia.Punto In curvaPioggiaField.PuntiCurva
            indice = curvaPioggiaField.PuntiCurva.IndexOf(punto)
            item = New ListViewItem(indice.ToString)
            item.Tag = punto
            subItem = New ListViewItem.ListViewSubItem(item, punto.Durata.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), nfi))
            item.SubItems.Add(subItem)
            subItem = New ListViewItem.ListViewSubItem(item, (punto.Durata * 60).ToString(Helper.StringaFormato(0), nfi))
            item.SubItems.Add(subItem)
            subItem = New ListViewItem.ListViewSubItem(item, punto.Altezza.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), nfi))
            item.SubItems.Add(subItem)
            Me.ListView1.Items.Add(item)
        Next
        ' Recomputed here because CurvaCalcolata checks the button's state right after this call.
        Me.GraficoToolStripButton.Enabled = Not curvaPioggiaField Is Nothing AndAlso curvaPioggiaField.CurvaCalcolata
    End Sub

#End Region
    ''' <summary>
    ''' Releasing the callbacks keeps the curve from calling into a disposed control; the chart form
    ''' is owned by this control and disposed with it.
    ''' </summary>
    Private Sub PioggiaStatUser_Disposed(ByVal sender As Object, _
                                    ByVal e As System.EventArgs) Handles MyBase.Disposed
        SetCurvaPioggiaCalcolatoProperty(True)
        formGrafico.Dispose()
    End Sub

#Region "Curva Statistica"
    ''' <summary>
    ''' Goes through TextBoxNome so its TextChanged handler also renames the curve.
    ''' </summary>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        Me.TextBoxNome.Text = value
    End Sub
#Region "Testo User"
    ''' <summary>
    ''' Empties the computed outputs while leaving the name, return period and linked elaboration
    ''' untouched.
    ''' </summary>
    Private Sub PulisciTestoUser()
        Me.TextBoxA.Text = ""
        Me.TextBoxN.Text = ""
        Me.TextBoxR.Text = ""
        Me.ListView1.Items.Clear()
        Me.GraficoToolStripButton.Enabled = Not curvaPioggiaField Is Nothing AndAlso curvaPioggiaField.CurvaCalcolata
    End Sub

#End Region
    ''' <summary>
    ''' Callback for when the curve is reset: error icon, fixed message, outputs cleared.
    ''' </summary>
    Private Sub CurvaPioggiaStat_Azzerata(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.ToolStripStatusLabel1.Image = My.Resources.bei
        Me.ToolStripStatusLabel1.Text = k.aud(22934)
        PulisciTestoUser()
    End Sub
    ''' <summary>
    ''' Callback for a successful computation: the status text joins the formatted a and n, the
    ''' boxes get a, n and r with their configured decimal counts, and the point list is rebuilt.
    ''' </summary>
    Private Sub CurvaCalcolata _
                                    (ByVal sender As Object, _
                                    ByVal e As CurvaPioggiaCalcolataEventArgs)

        Me.ToolStripStatusLabel1.Image = My.Resources.beh

        Me.ToolStripStatusLabel1.Text = k.aud(22954) & e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi) &
            k.aud(22987) & e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)

        Me.TextBoxA.Text = e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
        Me.TextBoxN.Text = e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)

        Me.TextBoxR.Text = e.r.ToString(Helper.StringaFormato(My.Settings.nbDecR), nfi)
        ScriviParamUser()

        ' After ScriviParamUser has refreshed the button state, an open chart is redrawn, or
        ' hidden if the curve is no longer drawable.
        If formGrafico.Visible Then
            If GraficoToolStripButton.Enabled Then
                GraficoToolStripButton.PerformButtonClick()
            Else
                formGrafico.Hide()
            End If
        End If
    End Sub
    Private Sub CurvaPioggiaErrore(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)
        Me.ToolStripStatusLabel1.Image = My.Resources.bei
        Me.ToolStripStatusLabel1.Text = e.Messaggio
        PulisciTestoUser()
    End Sub
    ''' <summary>
    ''' Only the status strip changes here; the previous outputs stay visible, with the reason and
    ''' the NumDati count in the message.
    ''' </summary>
    Private Sub CurvaPioggiaNonCalcolata(ByVal sender As Object, ByVal e As CurvaNonCalcolataEventArgs)
        Me.ToolStripStatusLabel1.Image = My.Resources.bei
        Me.ToolStripStatusLabel1.Text = e.Motivo & k.aud(24201) & e.NumDati.ToString
    End Sub
    ''' <summary>
    ''' Refreshes everything tied to the linked elaboration. Without one, the three reference
    ''' buttons are disabled and the dropdown keeps its old items; with one, the dropdown is rebuilt
    ''' from scratch.
    ''' </summary>
    Private Sub CurvaModificata(ByVal sender As Object, ByVal e As EventArgs)
        Dim selection As Boolean = Not CType(sender, CurvaPioggiaStat).ElabPioggia Is Nothing
        Me.ToolStripTextBoxElaborazione.Text = If(selection = False, k.aud(24221), CType(sender, CurvaPioggiaStat).ElabPioggia.Nome)

        ToolStripButtonGoRef.Enabled = selection
        ToolStripDropDownButtonGrafico.Enabled = selection
        ToolStripButtonAnnullaSelezione.Enabled = selection
        If selection = True Then
            Me.ToolStripDropDownButtonGrafico.DropDownItems.Clear()
            ' One menu item per series; each item's Tag holds the series so OnList_Click can plot
            ' it.
            For Each ela As IPlottable In CType(sender, CurvaPioggiaStat).ElabPioggia.SerieElaborazioni
                Dim menuItemGumbel As New ToolStripMenuItem
                menuItemGumbel.Size = New System.Drawing.Size(152, 22)
                menuItemGumbel.Text = ela.Nome
                menuItemGumbel.Tag = ela
                ' Lets chart-setting changes on each series be undone through the curve's undo
                ' reference.
                curvaPioggiaField.UndoReference.LinkToUndoMethod(CType(ela.ImpostazioniGrafico, IRecordable))
                ' Items start disabled; only StatisticaGumbel, StatisticaTcev or
                ' StatisticaTcevLiv3 series that report IsCalcolato are enabled, and any other
                ' series type stays disabled.
                Dim accept As Boolean = False
                If TypeOf (ela) Is StatisticaGumbel Then
                    accept = CType(ela, StatisticaGumbel).IsCalcolato
                ElseIf TypeOf (ela) Is StatisticaTcev Then
                    accept = CType(ela, StatisticaTcev).IsCalcolato
                ElseIf TypeOf (ela) Is StatisticaTcevLiv3 Then
                    accept = CType(ela, StatisticaTcevLiv3).IsCalcolato
                End If
                menuItemGumbel.Enabled = accept
                Me.ToolStripDropDownButtonGrafico.DropDownItems.Add(menuItemGumbel)
                AddHandler menuItemGumbel.Click, New System.EventHandler(AddressOf OnList_Click)
            Next
        End If
    End Sub
    ''' <summary>
    ''' A drop is accepted as a copy only for a List(Of Object) whose first entry is an
    ''' IElaborazione; when that format is absent, the effect is left unchanged.
    ''' </summary>
    Private Sub PioggiaStatUser_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles ToolStripTextBoxElaborazione.DragEnter
        If e.Data.GetDataPresent(GetType(List(Of Object))) Then
            Dim col As List(Of Object)
            col = CType(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
            Dim e1 As DormeTo.Hydrology.Runoff.Interfaces.IElaborazione = TryCast(col(0), DormeTo.Hydrology.Runoff.Interfaces.IElaborazione)
            If e1 IsNot Nothing Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.None
            End If
        End If
    End Sub
    Private Sub ToolStripButtonSelezione_Click(ByVal sender As Object, _
                                              ByVal e As System.EventArgs) Handles ToolStripButtonSelezione.Click
        ' The dialog opens with the current link preselected. Its result code is ignored; a
        ' non-Nothing Selezione alone decides whether the link changes and ChangeRef is raised.
        Dim SelOggetto As New SelezioneOggetti(listaelaborazioni, curvaPioggiaField.ElabPioggia)
        Dim ris As DialogResult = SelOggetto.ShowDialog(Me)
        Dim ela As IBaseObject = SelOggetto.Selezione
        If ela IsNot Nothing Then
            ToolStripTextBoxElaborazione.Text = SelOggetto.Selezione.Nome
            curvaPioggiaField.ElabPioggia = CType(SelOggetto.Selezione, IElaborazione)
            RaiseEvent ChangeRef(curvaPioggiaField.ElabPioggia, EventArgs.Empty)
        End If
        SelOggetto.Dispose()
    End Sub
    Private Sub ToolStripButtonAnnullaSelezione_Click(ByVal sender As Object, _
                                             ByVal e As System.EventArgs) Handles ToolStripButtonAnnullaSelezione.Click
        curvaPioggiaField.ElabPioggia = Nothing
        RaiseEvent ChangeRef(curvaPioggiaField.ElabPioggia, EventArgs.Empty)
    End Sub
    ''' <summary>
    ''' Asks the host to navigate to the linked elaboration; nothing is raised when there is no
    ''' link.
    ''' </summary>
    Private Sub ToolStripButtonGoRef_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles ToolStripButtonGoRef.Click
        Dim temp As IElaborazione = curvaPioggiaField.ElabPioggia
        If temp IsNot Nothing Then
            RaiseEvent RefLinkInvoke(curvaPioggiaField.ElabPioggia, EventArgs.Empty)
        End If

    End Sub

    ''' <summary>
    ''' Each click opens a new, independent chart window; the local formGrafico hides the shared
    ''' field. Gumbel and Tcev series use ElabStimaMista.PrepareChart, and any other type falls
    ''' through to ElabTcev_Liv3.CreaGrafico before the series plots itself.
    ''' </summary>
    Private Sub OnList_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim formGrafico As New FormGrafico
        Dim statGumbel As StatisticaGumbel = TryCast(CType(sender, ToolStripMenuItem).Tag, StatisticaGumbel)
        Dim statTcev As StatisticaTcev = TryCast(CType(sender, ToolStripMenuItem).Tag, StatisticaTcev)
        Dim grafi As Grafico
        If statGumbel IsNot Nothing OrElse statTcev IsNot Nothing Then
            grafi = ElabStimaMista.PrepareChart(formGrafico.PanelGrafico)
        Else
            grafi = ElabTcev_Liv3.CreaGrafico(formGrafico.PanelGrafico)
        End If
        formGrafico.Graph = grafi
        CType(CType(sender, ToolStripMenuItem).Tag, IPlottable).Plot(grafi)
        formGrafico.Show(Me)
    End Sub
    ''' <summary>
    ''' The panel is hidden while DisegnaCurva redraws and shown again afterwards. The form is shown
    ''' only if closed, so repeated clicks reuse one window.
    ''' </summary>
    Private Sub GraficoToolStripButton_SplitButtonClick(sender As Object, e As EventArgs) _
        Handles GraficoToolStripButton.ButtonClick
        formGrafico.PanelGrafico.Hide()
        curvaPioggiaField.DisegnaCurva(graficoCurva)
        formGrafico.PanelGrafico.Show()
        Dim beep As Boolean = formGrafico.Visible
        If beep = False Then
            formGrafico.Show(Me)
        End If
        formGrafico.UpdateMenu()


    End Sub
    ''' <summary>
    ''' Attached by AggiornaTr to each radio's CheckedChanged. It copies that radio's Tag into the
    ''' text box, whose TextChanged handler then sets TempoDiRitorno.
    ''' </summary>
    Private Sub TempoRitornoTextBox_KeyPress(ByVal sender As Object, _
                                ByVal e As System.EventArgs)

        Me.TempoRitornoTextBox.Text = CType(sender, RadioButton).Tag.ToString
    End Sub
    ''' <summary>
    ''' Checks the radio button matching a whole-number return period. For example, 10 checks T10,
    ''' while 10.5, 3 or NaN leave all unchecked, since Floor(NaN) = NaN is False.
    ''' </summary>
    Private Sub AggiornaTr(ByVal value As Double)
        Dim radio As RadioButton
        ' Each child of GroupBox1 is cast to RadioButton, so the group must contain only radio
        ' buttons.
        For Each radio In Me.GroupBox1.Controls
            ' Handlers are removed before Checked changes so the loop does not echo back into the
            ' text box and TextChanged again; they are re-added at the end.
            RemoveHandler radio.CheckedChanged, New EventHandler(AddressOf TempoRitornoTextBox_KeyPress)
            radio.Checked = False
        Next
        Dim tr As Integer
        If Math.Floor(value) = value Then
            tr = CInt(Math.Floor(value))
            Select Case tr
                Case 2
                    Me.T2RadioButton.Checked = True
                Case 5
                    Me.T5RadioButton.Checked = True
                Case 10
                    Me.T10RadioButton.Checked = True
                Case 20
                    Me.T20RadioButton.Checked = True
                Case 50
                    Me.T50RadioButton.Checked = True
                Case 100
                    Me.T100RadioButton.Checked = True
                Case 200
                    Me.T200RadioButton.Checked = True
                Case 500
                    Me.T500RadioButton.Checked = True
                Case 1000
                    Me.T1000RadioButton.Checked = True
            End Select
        End If

        For Each radio In Me.GroupBox1.Controls
            AddHandler radio.CheckedChanged, New EventHandler(AddressOf TempoRitornoTextBox_KeyPress)
        Next
    End Sub
    ''' <summary>
    ''' Opens the Decimali dialog for the a, n or r box, passing the box's current parsed value. On
    ''' OK the box is rewritten from the curve's value with the possibly changed decimal setting,
    ''' unless that value is NaN.
    ''' </summary>
    Private Sub DecAButton_RButton_KeyPress(ByVal sender As Object, _
                                ByVal e As System.EventArgs) Handles DecAButton.Click, _
                                              DecNButton.Click, _
                                             DecRButton.Click
        Dim Finestra As Decimali = Nothing
        Select Case True
            Case sender Is DecAButton
                Finestra = New Decimali(TipoCifreDecimali.CurvaA, Helper.StringToDouble(Me.TextBoxA, nfi, Me.ErrorProvider1), nfi)
            Case sender Is DecNButton
                Finestra = New Decimali(TipoCifreDecimali.CurvaN, Helper.StringToDouble(Me.TextBoxN, nfi, Me.ErrorProvider1), nfi)
            Case sender Is DecRButton
                Finestra = New Decimali(TipoCifreDecimali.CurvaR, Helper.StringToDouble(Me.TextBoxR, nfi, Me.ErrorProvider1), nfi)
        End Select
        If Not Finestra Is Nothing Then
            Finestra.ShowDialog(Me)
            If Finestra.DialogResult = System.Windows.Forms.DialogResult.OK Then
                If sender Is DecAButton AndAlso Not Double.IsNaN(curvaPioggiaField.a) Then
                    Me.TextBoxA.Text = curvaPioggiaField.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                ElseIf sender Is DecNButton Then
                    If Not Double.IsNaN(curvaPioggiaField.n) Then _
                    Me.TextBoxN.Text = curvaPioggiaField.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                ElseIf sender Is DecRButton Then
                    If Not Double.IsNaN(curvaPioggiaField.r) Then _
                    Me.TextBoxR.Text = curvaPioggiaField.r.ToString(Helper.StringaFormato(My.Settings.nbDecR), nfi)
                End If
            End If
            Finestra.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Resets and reapplies the curve's chart settings, then replaces the chart form with a new one
    ''' so graficoCurva is rebuilt. A notice follows only when MostraAvvisoRipristinoGrafico is set.
    ''' </summary>
    Private Sub RipristinaImpostazioniToolStripMenuItem_Click(sender As Object, e As EventArgs) _
        Handles RipristinaImpostazioniToolStripMenuItem.Click
        curvaPioggiaField.ImpostazioniGrafico.Reset()
        curvaPioggiaField.SetImpostazioniGrafico()
        formGrafico.Dispose()
        CreaFormGrafico()
        If My.Settings.MostraAvvisoRipristinoGrafico = True Then
            Dim conferma As New ConfermaImpGrafico
            conferma.ShowDialog(Me)
            conferma.Dispose()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Opens the help file at the topic keyword registered for this control on HelpProvider1.
    ''' </summary>
    Private Sub HelpToolStripButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        Help.ShowHelp(Me, Me.HelpProvider1.HelpNamespace, HelpNavigator.Topic,
                      HelpProvider1.GetHelpKeyword(Me))
    End Sub
End Class
End Namespace
