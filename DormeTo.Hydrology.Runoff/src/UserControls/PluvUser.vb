' Binds one Pluviogramma to an editing panel, writes each edit back to it, and reacts to its
' CurvaModificata, PluviogrammaCalcolato and PluviogrammaErrore notifications. Control flows from
' the Pluv setter through AggiornaInterfaccia, which fills the controls and attaches the element's
' handlers. Later changes reach the element through the control handlers, which call one another
' directly where a value set in code would not raise the needed event. The fields _pluv,
' formatoNumeri and the graph form pair are shared by almost every handler. Pluv must be set
' before Load, and Disposed detaches what AggiornaInterfaccia attached.
Imports System.ComponentModel
Imports System.Globalization
Imports DormeTo.Hydrology.Common
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Runoff._Progetto
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Common.Interfaces
Imports DormeTo.Hydrology.Runoff.UserControls

Namespace UserControls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class PluvUser : Inherits UserControl
        Implements ICtrl

        'Richiesto da Progettazione Windows Form
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' Has no group separator and uses the invariant decimal point, so 1234.5 is always written
        ''' and read as "1234.5" whatever the user's culture; every format and parse call in the
        ''' control uses it.
        ''' </summary>
        Private formatoNumeri As NumberFormatInfo

        ''' <summary>
        ''' InitializeComponent runs first so the controls exist, and formatoNumeri is set before
        ''' SetGraph so that call never sees it as Nothing.
        ''' </summary>
        Public Sub New()

            ' Chiamata richiesta da Progettazione Windows Form.
            InitializeComponent()

            ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent().
            formatoNumeri = New NumberFormatInfo With {
                .NumberGroupSeparator = "",
                .NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
            }
            ' The graph form is created hidden here and only shown later by btnPluviogramma, which
            ' reuses it.
            SetGraph()
        End Sub

        'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' The Finally block makes the base Dispose run even if disposing the designer
            ' components throws.
            Try
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        ''' <summary>
        ''' Raised with the element's current rain curve, or Nothing, after a curve is chosen or
        ''' removed, so the host can follow the new reference.
        ''' </summary>
        Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

        ''' <summary>
        ''' Raised by btnApriCurva with the linked curve, and only when one is linked.
        ''' </summary>
        Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

    ''' <summary>
    ''' Most handlers dereference this without a check, so they rely on Pluv having been set first.
    ''' </summary>
    Private _pluv As Pluviogramma

    ''' <summary>
    ''' The list of curves offered by the selection dialog in btnSelezionaCurva_Click; CurvePioggia
    ''' reads and writes this same field.
    ''' </summary>
    Public CTCurvePiov As BaseObjectCollection(Of ICurvaPioggia)

    ''' <summary>
    ''' Setting Nothing stores it but leaves the controls as they were, because AggiornaInterfaccia
    ''' returns at once.
    ''' </summary>
    Public Property Pluv() As Pluviogramma
        Set(ByVal value As Pluviogramma)
            _pluv = value
            AggiornaInterfaccia()
        End Set
        Get
            Return _pluv
        End Get
    End Property

    Public Property CurvePioggia() As BaseObjectCollection(Of ICurvaPioggia)
        Get
            Return CTCurvePiov
        End Get
        Set(ByVal value As BaseObjectCollection(Of ICurvaPioggia))
            CTCurvePiov = value
        End Set
    End Property

    ''' <summary>
    ''' Gives the host direct access to the box that shows the linked curve's name.
    ''' </summary>
    Public ReadOnly Property ToolStripTextBoxPioggiaCalcolo() As System.Windows.Forms.ToolStripTextBox
        Get
            Return Me.txtCurvaPioggia
        End Get
    End Property

    ''' <summary>
    ''' Builds a new FormGrafico, creates the Grafico on its panel through PluvBase.CreaGrafico and
    ''' hands it back as the form's Graph. This runs from the constructor and again from
    ''' btnRipristinaGrafico_Click after the old form is disposed, so both fields are always
    ''' replaced together.
    ''' </summary>
    Private Sub SetGraph()
        formPluviogramma = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico()
        graficoPluviogramma = PluvBase.CreaGrafico(formPluviogramma.PanelGrafico)
        formPluviogramma.Graph = graficoPluviogramma
    End Sub

    ''' <summary>
    ''' Handlers are detached before the graph form is disposed, so the element stops calling back
    ''' into this control once it is gone.
    ''' </summary>
    Private Sub PluvUser_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ImpostaGestori(True)
        formPluviogramma.Dispose()
    End Sub

    ''' <summary>
    ''' Without an element the title area is left unpainted.
    ''' </summary>
    Private Sub pbxTitolo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTitolo.Paint
        If _pluv IsNot Nothing Then
            Helper.DrawWindowTitle(e.Graphics, _pluv.NomeGenerico)
        End If
    End Sub

#Region "Interfaccia Utente"
    ''' <summary>
    ''' Runs from the Pluv setter. Setting SelectedIndex below raises the combo's
    ''' SelectedIndexChanged, whose handler cmbTipo_SelectedIndexChanged stores the same type back.
    ''' </summary>
    Private Sub AggiornaInterfaccia()
        If _pluv Is Nothing Then
            Exit Sub
        End If

        ' Attaches the handlers on the element; PluvUser_Disposed detaches them.
        ImpostaGestori(False)
        Me.txtNome.Text = _pluv.Nome
        If _pluv.Pioggia IsNot Nothing Then
            Me.txtCurvaPioggia.Text = _pluv.Pioggia.Nome
        Else
            Me.txtCurvaPioggia.Text = "FileNameEmpty"
        End If

        ' A NaN duration is shown as an empty box; otherwise the number of decimals comes from the
        ' nbDecTempi setting.
        If Not Double.IsNaN(_pluv.Durata) Then
            Me.txtDurata.Text = _pluv.Durata.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), formatoNumeri)
        Else
            Me.txtDurata.Text = ""
        End If

        ' Assigning a Value above Maximum to a NumericUpDown throws, so the element's interval is
        ' itself lowered to the limit before it is displayed.
        If _pluv.Intervallo > Me.nudIntervallo.Maximum Then
            _pluv.Intervallo = Me.nudIntervallo.Maximum
        End If
        ' This assignment raises ValueChanged, and nudIntervallo_ValueChanged then writes the
        ' interval back and rebuilds the peak list.
        Me.nudIntervallo.Value = _pluv.Intervallo
        ' The enum-to-index mapping here must match the index-to-enum mapping in
        ' cmbTipo_SelectedIndexChanged: 0 Centrale, 1 Iniziale, 2 Finale, 3 PosizionePicco, 4
        ' Chicago.
        Select Case _pluv.Tipo
            Case PosizionePicco.Centrale
                Me.cmbTipo.SelectedIndex = 0
            Case PosizionePicco.Iniziale
                Me.cmbTipo.SelectedIndex = 1
            Case PosizionePicco.Finale
                Me.cmbTipo.SelectedIndex = 2
            Case PosizionePicco.PosizionePicco
                Me.cmbTipo.SelectedIndex = 3
                ' The list holds the 1-based point numbers as Integers, so selecting by PosPicco
                ' matches an item by value.
                Me.cmbPosPicco.Items.Clear()
                Dim idx As Integer
                For idx = 1 To _pluv.PuntiPluviogramma
                    Me.cmbPosPicco.Items.Add(idx)
                Next
                Me.cmbPosPicco.SelectedItem = _pluv.PosPicco
                ' Both buttons are set explicitly from the stored direction.
                Me.rdoDestra.Checked = _pluv.Direzione = Direzione.Destra
                Me.rdoSinistra.Checked = _pluv.Direzione = Direzione.Sinistra
            Case PosizionePicco.Chicago
                Me.cmbTipo.SelectedIndex = 4
                ' The ratio r is kept as a fraction and shown on a 0 to 100 scale, e.g. r = 0.35
                ' puts the slider at 35.
                Me.trkRapporto.Value = CInt(_pluv.r * 100)
        End Select

        Me.DescrUser1.Element = _pluv
        ' Links the element's graph settings to its undo reference, so changes to them can be
        ' recorded.
        _pluv.UndoReference.LinkToUndoMethod(CType(_pluv.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
    End Sub


    ''' <summary>
    ''' Pluv_CurvaModificata is called with _pluv as sender to set the curve name and buttons the
    ''' first time, so an element must already be bound when the control loads.
    ''' </summary>
    Private Sub PluvUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(Me.HelpProvider1)
        ' Each box gets its own key filter from Helper for the kind of text it accepts.
        AddHandler Me.txtNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler Me.txtDurata.KeyPress, AddressOf Helper.Decimal_TextBox_KeyPress
        AddHandler Me.nudIntervallo.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler Me.txtCurvaPioggia.KeyPress, AddressOf Helper.FileName_TextBox_KeyPress
        ' Without AllowDrop the box never gets DragEnter, so no curve could be dropped on it.
        Me.txtCurvaPioggia.AllowDrop = True
        Pluv_CurvaModificata(_pluv, System.EventArgs.Empty)
        Me.btnPluviogramma.Enabled = _pluv.IsPluviogrammaCalcolato
    End Sub

#End Region


        Private Sub ImpostaGestori(ByVal rimuovi As Boolean)
            If _pluv IsNot Nothing Then
                ' The same flag is passed for all three handlers on _pluv. Nothing happens while _pluv
                ' is Nothing.
                _pluv.PluviogrammaErrore(rimuovi) = New PluviogrammaErroreDelegate(AddressOf Pluv_PluviogrammaErrore)
                _pluv.PluviogrammaCalcolato(rimuovi) = New GenericEventDelegate(AddressOf Pluv_PluviogrammaCalcolato)
                ' This single-line If picks RemoveHandler or AddHandler with the same flag used
                ' for the two delegate properties above.
                If rimuovi Then RemoveHandler _pluv.CurvaModificata, AddressOf Pluv_CurvaModificata Else AddHandler _pluv.CurvaModificata, AddressOf Pluv_CurvaModificata
            End If
        End Sub

        ''' <summary>
        ''' Maps the chosen index back to a PosizionePicco and moves the slider to show where the
        ''' peak sits: 50 for central, 0 for initial and 100 for final.
        ''' </summary>
        Private Sub cmbTipo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTipo.SelectedIndexChanged
            Dim posizione As PosizionePicco
            ' The slider can be dragged only for Chicago, and the peak group is usable only for
            ' the explicit peak position.
            trkRapporto.Enabled = cmbTipo.SelectedIndex = 4
            gbxPosPicco.Enabled = cmbTipo.SelectedIndex = 3
            If cmbTipo.SelectedIndex = 0 Then
                trkRapporto.Value = 50
                posizione = PosizionePicco.Centrale
            ElseIf cmbTipo.SelectedIndex = 1 Then
                trkRapporto.Value = 0
                posizione = PosizionePicco.Iniziale
            ElseIf cmbTipo.SelectedIndex = 2 Then
                trkRapporto.Value = 100
                posizione = PosizionePicco.Finale
            ElseIf cmbTipo.SelectedIndex = 3 Then
                SelezionaPosPicco()
                If cmbPosPicco.SelectedIndex <> -1 Then
                    ' The slider shows the selected point's relative position, e.g. with 5 points
                    ' and index 2 it gets 2 / 4 * 100 = 50.
                    trkRapporto.Value = CInt(cmbPosPicco.SelectedIndex / (cmbPosPicco.Items.Count - 1) * 100)
                Else
                    trkRapporto.Value = 0
                End If
                posizione = PosizionePicco.PosizionePicco
                ' After the list is rebuilt, the position handler is called directly so the
                ' selected point and direction also reach the element.
                AggiornaElencoPassi(_pluv.Durata, _pluv.Intervallo)
                cmbPosPicco_SelectedIndexChanged(cmbPosPicco, EventArgs.Empty)
            ElseIf cmbTipo.SelectedIndex = 4 Then
                ' An element that is already Chicago keeps its own ratio, as when
                ' AggiornaInterfaccia selects index 4; any other type starts from 0.5.
                If _pluv IsNot Nothing AndAlso _pluv.Tipo = PosizionePicco.Chicago Then
                    trkRapporto.Value = CInt(_pluv.r * 100)
                Else
                    trkRapporto.Value = 50
                End If
                posizione = PosizionePicco.Chicago
                ' The Scroll handler is called directly because assigning trkRapporto.Value does not raise
                ' Scroll. Without this call _pluv.r would keep its previous value.
                trkRapporto_Scroll(trkRapporto, EventArgs.Empty)
            End If
            ' The type is written last, after the slider and the peak fields have been brought in
            ' line with it.
            _pluv.Tipo = posizione
        End Sub

        ''' <summary>
        ''' The element's PosPicco and Direzione change only while a point is selected; an empty
        ''' selection leaves both as they were.
        ''' </summary>
        Private Sub cmbPosPicco_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPosPicco.SelectedIndexChanged
            Dim verso As Direzione
            Dim picco As Integer
            If cmbPosPicco.SelectedIndex <> -1 Then
                trkRapporto.Value = CInt(cmbPosPicco.SelectedIndex / (cmbPosPicco.Items.Count - 1) * 100)
                ' The direction is read from rdoDestra alone, so any state other than checked
                ' counts as Sinistra.
                verso = CType(IIf(rdoDestra.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                If cmbPosPicco.SelectedItem IsNot Nothing Then
                    picco = CInt(cmbPosPicco.SelectedItem)
                Else
                    picco = -1
                End If
                _pluv.PosPicco = picco
                _pluv.Direzione = verso
            End If
        End Sub

        ''' <summary>
        ''' Re-selects the element's stored point after the list may have been rebuilt, since
        ''' Items.Clear drops the selection.
        ''' </summary>
        Private Sub SelezionaPosPicco()
            cmbPosPicco.SelectedItem = _pluv.PosPicco
        End Sub

        ''' <summary>
        ''' Only rdoDestra's change is handled; unchecked maps to Sinistra in the same way as in
        ''' cmbPosPicco_SelectedIndexChanged.
        ''' </summary>
        Private Sub rdoDestra_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rdoDestra.CheckedChanged
            Dim verso As Direzione
            If _pluv IsNot Nothing Then
                verso = CType(IIf(rdoDestra.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                _pluv.Direzione = verso
            End If
        End Sub

        Private Sub txtDurata_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDurata.TextChanged
            ' The old error mark is cleared first, so only a failure from this parse stays shown.
            ErrorProvider1.Clear()
            _pluv.Durata = Helper.LeggiDouble(txtDurata, formatoNumeri, ErrorProvider1)
            ' The number of points depends on both duration and interval, so any change to either
            ' rebuilds the peak list and restores the selection.
            AggiornaElencoPassi(_pluv.Durata, _pluv.Intervallo)
            SelezionaPosPicco()
        End Sub

        Private Sub nudIntervallo_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudIntervallo.ValueChanged
            ' The guard skips the write while no element is bound.
            If _pluv IsNot Nothing Then
                _pluv.Intervallo = CInt(nudIntervallo.Value)
                AggiornaElencoPassi(_pluv.Durata, _pluv.Intervallo)
                SelezionaPosPicco()
            End If
        End Sub

        ''' <summary>
        ''' The list is rebuilt only when the point count changes, so an edit that keeps the count
        ''' keeps the current items; a count of zero or less empties it.
        ''' </summary>
        Private Sub AggiornaElencoPassi(ByVal durata As Double, ByVal intervallo As Integer)
            Dim punti As Integer = PluvBase.CalcolaPuntiPluviogramma(durata, intervallo)
            If punti > 0 Then
                If cmbPosPicco.Items.Count <> punti Then
                    cmbPosPicco.Items.Clear()
                    For i As Integer = 1 To punti
                        cmbPosPicco.Items.Add(i)
                    Next
                End If
            Else
                cmbPosPicco.Items.Clear()
            End If
        End Sub

        ''' <summary>
        ''' The sender must be a Pluviogramma. The method refreshes the curve name and the curve
        ''' buttons, and links the curve's graph settings to the element's undo reference when the
        ''' curve can be plotted.
        ''' </summary>
        Private Sub Pluv_CurvaModificata(ByVal sender As Object, ByVal e As EventArgs)
            Dim grafico As DormeTo.Hydrology.Runoff.Interfaces.IPlottable
            Dim presente As Boolean = CType(sender, Pluviogramma).Pioggia IsNot Nothing
            If presente Then
                txtCurvaPioggia.Text = CType(sender, Pluviogramma).Pioggia.Nome
            Else
                txtCurvaPioggia.Text = k.aud(28563)
            End If
            btnApriCurva.Enabled = presente
            ' AndAlso stops the check when no curve is linked, so a missing Pioggia is never read.
            btnGraficoCurva.Enabled = presente AndAlso CType(sender, Pluviogramma).Pioggia.CurvaCalcolata
            btnRimuoviCurva.Enabled = presente
            If presente AndAlso TypeOf CType(sender, Pluviogramma).Pioggia Is DormeTo.Hydrology.Runoff.Interfaces.IPlottable Then
                grafico = CType(CType(sender, Pluviogramma).Pioggia, DormeTo.Hydrology.Runoff.Interfaces.IPlottable)
                _pluv.UndoReference.LinkToUndoMethod(CType(grafico.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
            End If
            SelezionaPosPicco()
        End Sub

        ''' <summary>
        ''' Adds one row per point: its number, start time, end time and value. For example, with
        ''' Intervallo 15 row 1 shows 0 and 0.25, and row 2 shows 0.25 and 0.5, because each bound
        ''' is the point count times Intervallo divided by 60.
        ''' </summary>
        Private Sub Pluv_PluviogrammaCalcolato(ByVal sender As Object, ByVal e As EventArgs)
            Dim subItem As ListViewItem.ListViewSubItem
            Dim pluv As Pluviogramma = CType(sender, Pluviogramma)
            Dim valore As Double
            lvwPluviogramma.Items.Clear()
            For i As Integer = 1 To pluv.PuntiPluviogramma
                Dim item As New ListViewItem(i.ToString())
                valore = (i - 1) * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), formatoNumeri))
                item.SubItems.Add(subItem)
                valore = i * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), formatoNumeri))
                item.SubItems.Add(subItem)
                valore = pluv.Pluviogramma(i - 1)
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), formatoNumeri))
                item.SubItems.Add(subItem)
                lvwPluviogramma.Items.Add(item)
            Next
            btnPluviogramma.Enabled = True
            ' An open graph window is redrawn with the new values by running the same code as a
            ' click on the button.
            If formPluviogramma.Visible Then
                btnPluviogramma.PerformButtonClick()
            End If
            txtNumeroPunti.Text = _pluv.PuntiPluviogramma.ToString()
            txtAltezzaTotale.Text = _pluv.AltezzaTotale.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), formatoNumeri)
            ' The status label shows the image and text for a successful calculation.
            lblStato.Image = My.Resources.beh
            lblStato.Text = k.aud(28019)
        End Sub

        Private Sub Pluv_PluviogrammaErrore(ByVal sender As Object, ByVal e As PluviogrammaErroreEventArgs)
            ' After an error the table and totals are emptied and the graph cannot be opened, so
            ' no stale values stay on screen.
            lvwPluviogramma.Items.Clear()
            txtNumeroPunti.Text = ""
            txtAltezzaTotale.Text = ""
            lblStato.Image = My.Resources.bei
            ' The status line joins the error code and its description with a fixed text between
            ' them.
            lblStato.Text = e.Errore.ToString() & k.aud(26604) & e.Descrizione
            btnPluviogramma.Enabled = False
            If formPluviogramma.Visible Then
                formPluviogramma.Hide()
            End If
        End Sub

        Private Sub trkRapporto_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles trkRapporto.Scroll
            lblRapporto.Text = k.aud(28583) & (trkRapporto.Value / 100).ToString(k.aud(28599))
            ' The slider's 0 to 100 position becomes a 0 to 1 ratio, e.g. 35 gives 0.35.
            Dim rapporto As Double = trkRapporto.Value / 100
            ' Only the Scroll handler writes _pluv.r. The ValueChanged handler trkRapporto_ValueChanged refreshes the
            ' label only, so setting trkRapporto.Value in code leaves the ratio unchanged.
            _pluv.r = rapporto
        End Sub

        Private Sub trkRapporto_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles trkRapporto.ValueChanged
            ' Keeps the label in step when the value is set in code, which does not raise Scroll.
            lblRapporto.Text = k.aud(28583) & (trkRapporto.Value / 100).ToString(k.aud(28599))
        End Sub

        Private Sub btnDecimaliTempo_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDecimaliTempo.Click
            Dim durata As Double
            ' The dialog receives the duration as currently parsed from the box.
            Dim dlg As New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(txtDurata, formatoNumeri, ErrorProvider1), formatoNumeri)
            If dlg IsNot Nothing Then
                dlg.ShowDialog(Me)
                If dlg.DialogResult = DialogResult.OK Then
                    ' After OK the box is re-read and rewritten with the current nbDecTempi count
                    ' of decimals.
                    durata = Helper.LeggiDouble(txtDurata, formatoNumeri, ErrorProvider1)
                    If Not Double.IsNaN(durata) Then
                        ' Assigning the text raises TextChanged, so txtDurata_TextChanged recalculates the duration.
                        ' A NaN parse leaves the text untouched.
                        txtDurata.Text = durata.ToString(Helper.StringaFormato(My.Settings.nbDecTempi), formatoNumeri)
                    End If
                End If
                dlg.Dispose()
            End If
        End Sub

#Region " Fields "


    Private graficoPluviogramma As Grafico
    Private formPluviogramma As FormGrafico

#End Region ' Fields

#Region " Events "

#End Region ' Events

    Private Sub btnDecimali_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDecimali.Click
        Dim dlgDecimali As Decimali
        ' Works like btnDecimaliTempo_Click, but for the total rain depth and the nbDecPiogge
        ' setting.
        Dim nuovoDlg As New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(txtAltezzaTotale, formatoNumeri, ErrorProvider1), formatoNumeri)

        dlgDecimali = nuovoDlg

        If dlgDecimali IsNot Nothing Then
            If dlgDecimali.ShowDialog(Me) = DialogResult.OK Then
                Dim valore As Double = Helper.LeggiDouble(txtAltezzaTotale, formatoNumeri, ErrorProvider1)
                If Not Double.IsNaN(valore) Then
                    ' The text is only reformatted here; the element is not written.
                    txtAltezzaTotale.Text = valore.ToString(Helper.StringaFormato(My.Settings.nbDecPiogge), formatoNumeri)
                End If
            End If
            dlgDecimali.Dispose()
        End If
    End Sub

    Private Sub btnPluviogramma_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPluviogramma.ButtonClick
        ' The panel stays hidden while DisegnaPluviogramma redraws the graph, and is shown again
        ' once drawing ends.
        formPluviogramma.PanelGrafico.Hide()

        _pluv.DisegnaPluviogramma(graficoPluviogramma)

        formPluviogramma.PanelGrafico.Show()

        ' Select Case True runs the first matching case, so a visible form is left as it is and a
        ' hidden one is shown, owned by this control.
        Select Case True
            Case formPluviogramma.Visible
            Case Else
                formPluviogramma.Show(Me)
        End Select

        ' The form's menu is refreshed after every draw, whether the form was already open or not.
        formPluviogramma.UpdateMenu()
    End Sub

    Private Sub txtNome_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtNome.TextChanged
        ' Every keystroke in the name box is written straight to the element through its
        ' BaseObject Nome.
        CType(_pluv, BaseObject).Nome = txtNome.Text
    End Sub

    ''' <summary>
    ''' The argument is not read; the box is reloaded from the element, and the TextChanged this
    ''' raises writes the same name back.
    ''' </summary>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        txtNome.Text = _pluv.Nome
    End Sub

    Private Sub txtCurvaPioggia_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtCurvaPioggia.DragEnter
        ' A drag is marked as Copy only when it carries a List(Of Object) whose first entry is an
        ' ICurvaPioggia; any other data format leaves Effect unchanged.
        Dim presente As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If presente Then
            Dim dati As List(Of Object) = DirectCast(e.Data.GetData(GetType(List(Of Object))), List(Of Object))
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
        ' The dialog lists CTCurvePiov with the current curve passed in.
        selezione = New SelezioneOggetti(CTCurvePiov, _pluv.Pioggia)
        Dim risultato As DialogResult = selezione.ShowDialog(Me)
        ' The result is applied whenever the dialog returns a selection, whichever button closed
        ' it.
        If selezione.Selezione IsNot Nothing Then
            txtCurvaPioggia.Text = selezione.Selezione.Nome
            _pluv.Pioggia = selezione.Selezione
            RaiseEvent ChangeRef(_pluv.Pioggia, EventArgs.Empty)
        End If
        selezione.Dispose()

    End Sub

    Private Sub btnRimuoviCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRimuoviCurva.Click
        ' Clearing the curve lets the element's CurvaModificata handler refresh the name and
        ' buttons, and the host is told through ChangeRef with Nothing.
        _pluv.Pioggia = Nothing
        RaiseEvent ChangeRef(_pluv.Pioggia, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Each click opens a new, separate graph window, and only for a curve that has already been
    ''' calculated.
    ''' </summary>
    Private Sub btnGraficoCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGraficoCurva.Click
        Dim graficoCurva As Grafico
        If _pluv.Pioggia IsNot Nothing Then
            If _pluv.Pioggia.CurvaCalcolata Then
                Dim frm As New FormGrafico
                Dim curvaDiretta As CurvaPioggiaDiretta = TryCast(_pluv.Pioggia, CurvaPioggiaDiretta)
                ' A direct curve builds its graph with CurvaPioggiaDiretta.CreaGrafico; any other
                ' curve uses CurvaPioggia.CurvaPioggiaToImage.
                If curvaDiretta IsNot Nothing Then
                    graficoCurva = CurvaPioggiaDiretta.CreaGrafico(frm.PanelGrafico)
                Else
                    graficoCurva = CurvaPioggia.CurvaPioggiaToImage(frm.PanelGrafico)
                End If
                frm.Graph = graficoCurva
                _pluv.Pioggia.DisegnaCurva(graficoCurva)
                frm.Show(Me)
            End If
        End If

    End Sub

    Private Sub btnApriCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApriCurva.Click

        If _pluv.Pioggia IsNot Nothing Then
            RaiseEvent RefLinkInvoke(_pluv.Pioggia, EventArgs.Empty)
        End If

    End Sub

    Private Sub btnRipristinaGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristinaGrafico.Click
        Dim Conf As ConfermaImpGrafico
        ' The element's graph settings are reset and set up again. The old graph form is then
        ' disposed and rebuilt by SetGraph, so the next draw starts from a fresh form.
        _pluv.ImpostazioniGrafico.Reset()
        _pluv.InizializzaImpostazioniGrafico()
        formPluviogramma.Dispose()
        SetGraph()
        ' The confirmation notice is shown only while the MostraAvvisoRipristinoGrafico setting is
        ' on.
        If My.Settings.MostraAvvisoRipristinoGrafico = True Then
            Conf = New ConfermaImpGrafico
            Conf.ShowDialog(Me)
            Conf.Dispose()
        End If
    End Sub

#Region "Help"
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        ' Opens the help file configured on HelpProvider1 at the topic keyword set for this
        ' control.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub

#End Region 'Help

    End Class
End Namespace
