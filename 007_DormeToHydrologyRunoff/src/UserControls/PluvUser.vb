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
        ''' This format has no group separator and uses the invariant "." decimal separator, so
        ''' 1234.5 is written as "1234.5" in any user culture, never "1,234.5" or "1234,5".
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
            ' This call must stay after both the control setup and the number format assignment.
            SetGraph()
        End Sub

        'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Finally makes the base Dispose run even if disposing the components throws.
            Try
                ' Components are released only on an explicit Dispose, not from the finalizer, and
                ' only when the container was created.
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        ''' <summary>
        ''' Because of Implements, a handler added through ICtrl and one added through this class
        ''' share the same event.
        ''' </summary>
        Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

        Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

    Private puntipeventi As Pluviogramma

    Public CTCurvePiov As BaseObjectCollection(Of ICurvaPioggia)

    Public Property Pluv() As Pluviogramma
        Set(ByVal value As Pluviogramma)
            puntipeventi = value
            AggiornaInterfaccia()
        End Set
        Get
            Return puntipeventi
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

    Public ReadOnly Property ToolStripTextBoxPioggiaCalcolo() As System.Windows.Forms.ToolStripTextBox
        Get
            Return Me.txtCurvaPioggia
        End Get
    End Property

    Private Sub SetGraph()
        formPluviogramma = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico()
        graficoPluviogramma = PluvBase.CreaGrafico(formPluviogramma.PanelGrafico)
        formPluviogramma.Graph = graficoPluviogramma
    End Sub

    Private Sub PluvUser_Disposed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Disposed
        acu(True)
        formPluviogramma.Dispose()
    End Sub

    Private Sub pbxTitolo_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pbxTitolo.Paint
        ' Before an element is assigned no title is drawn.
        If puntipeventi IsNot Nothing Then
            Helper.DrawWindowTitle(e.Graphics, puntipeventi.NomeGenerico)
        End If
    End Sub

#Region "Interfaccia Utente"
    ''' <summary>
    ''' Runs from the Pluv setter. Setting SelectedIndex below raises the combo's
    ''' SelectedIndexChanged, whose handler acw stores the same type back.
    ''' </summary>
    Private Sub AggiornaInterfaccia()
        ' The combo can fire before any element is assigned; controls are then left as they are.
        If puntipeventi Is Nothing Then
            Exit Sub
        End If

        ' Attaches the handlers on the element; PluvUser_Disposed detaches them.
        acu(False)
        Me.txtNome.Text = puntipeventi.Nome
        If puntipeventi.Pioggia IsNot Nothing Then
            Me.txtCurvaPioggia.Text = puntipeventi.Pioggia.Nome
        Else
            Me.txtCurvaPioggia.Text = "FileNameEmpty"
        End If

        ' An undefined (NaN) duration shows as an empty box rather than "NaN".
        If Not Double.IsNaN(puntipeventi.Durata) Then
            Me.txtDurata.Text = puntipeventi.Durata.ToString(Helper.StringaFormato(Settings.ccg.nbDecTempi), formatoNumeri)
        Else
            Me.txtDurata.Text = ""
        End If

        ' Assigning a Value above the Maximum of a NumericUpDown throws, so the interval is
        ' clamped first; the clamp is written back to the model, not only shown.
        If puntipeventi.Intervallo > Me.nudIntervallo.Maximum Then
            puntipeventi.Intervallo = Me.nudIntervallo.Maximum
        End If
        Me.nudIntervallo.Value = puntipeventi.Intervallo
        Select Case puntipeventi.Tipo
            Case PosizionePicco.Centrale
                Me.cmbTipo.SelectedIndex = 0
            Case PosizionePicco.Iniziale
                Me.cmbTipo.SelectedIndex = 1
            Case PosizionePicco.Finale
                Me.cmbTipo.SelectedIndex = 2
            Case PosizionePicco.PosizionePicco
                Me.cmbTipo.SelectedIndex = 3
                ' Cleared before refilling so repeated refreshes do not stack duplicate step
                ' numbers; with no points the list stays empty.
                Me.cmbPosPicco.Items.Clear()
                Dim idx As Integer
                ' Peak positions are numbered from 1 up to the number of points.
                For idx = 1 To puntipeventi.PuntiPluviogramma
                    Me.cmbPosPicco.Items.Add(idx)
                Next
                Me.cmbPosPicco.SelectedItem = puntipeventi.PosPicco
                Me.rdoDestra.Checked = puntipeventi.Direzione = Direzione.Destra
                Me.rdoSinistra.Checked = puntipeventi.Direzione = Direzione.Sinistra
            Case PosizionePicco.Chicago
                Me.cmbTipo.SelectedIndex = 4
                ' The control shows r as a whole percentage, e.g. r = 0.4 gives 40; CInt rounds
                ' rather than truncates.
                Me.trkRapporto.Value = CInt(puntipeventi.r * 100)
        End Select

        Me.DescrUser1.Element = puntipeventi
        ' Relinked on every refresh so undo follows the chart settings of the element currently
        ' shown.
        puntipeventi.UndoReference.LinkToUndoMethod(CType(puntipeventi.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
    End Sub


    Private Sub PluvUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(Me.HelpProvider1)
        AddHandler Me.txtNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler Me.txtDurata.KeyPress, AddressOf Helper.Decimal_TextBox_KeyPress
        AddHandler Me.nudIntervallo.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler Me.txtCurvaPioggia.KeyPress, AddressOf Helper.FileName_TextBox_KeyPress
        ' Without AllowDrop the box never gets DragEnter, so no curve could be dropped on it.
        Me.txtCurvaPioggia.AllowDrop = True
        adb(puntipeventi, System.EventArgs.Empty)
        Me.btnPluviogramma.Enabled = puntipeventi.IsPluviogrammaCalcolato
    End Sub

#End Region


        Private Sub acu(ByVal a As Boolean)
            If puntipeventi IsNot Nothing Then
                ' The same flag is passed for all three handlers on puntipeventi. Nothing happens while puntipeventi
                ' is Nothing.
                puntipeventi.PluviogrammaErrore(a) = New PluviogrammaErroreDelegate(AddressOf acu)
                puntipeventi.PluviogrammaCalcolato(a) = New GenericEventDelegate(AddressOf adc)
                If a Then RemoveHandler puntipeventi.CurvaModificata, AddressOf adb Else AddHandler puntipeventi.CurvaModificata, AddressOf adb
            End If
        End Sub

        Private Sub acw(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTipo.SelectedIndexChanged
            Dim posizione As PosizionePicco
            ' The slider is editable only for Chicago (4) and the step list only for a chosen peak
            ' position (3). Indexes 0 to 2 are fixed presets.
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
                acx()
                If cmbPosPicco.SelectedIndex <> -1 Then
                    ' The selected step maps to a percentage, e.g. index 2 of 5 items gives 2 / 4
                    ' * 100 = 50.
                    trkRapporto.Value = CInt(cmbPosPicco.SelectedIndex / (cmbPosPicco.Items.Count - 1) * 100)
                Else
                    trkRapporto.Value = 0
                End If
                posizione = PosizionePicco.PosizionePicco
                acu(puntipeventi.Durata, puntipeventi.Intervallo)
                acx(cmbPosPicco, EventArgs.Empty)
            ElseIf cmbTipo.SelectedIndex = 4 Then
                If puntipeventi IsNot Nothing AndAlso puntipeventi.Tipo = PosizionePicco.Chicago Then
                    ' An existing Chicago ratio (0 to 1) is kept only when the type is already
                    ' Chicago. Otherwise the slider restarts at 0.5.
                    trkRapporto.Value = CInt(puntipeventi.r * 100)
                Else
                    trkRapporto.Value = 50
                End If
                posizione = PosizionePicco.Chicago
                ' The Scroll handler is called directly because assigning trkRapporto.Value does not raise
                ' Scroll. Without this call puntipeventi.r would keep its previous value.
                ade(trkRapporto, EventArgs.Empty)
            End If
            ' This runs for every index; an index outside 0 to 4 stores the default value of
            ' PosizionePicco.
            puntipeventi.Tipo = posizione
        End Sub

        Private Sub acx(ByVal sender As Object, ByVal e As EventArgs) Handles cmbPosPicco.SelectedIndexChanged
            Dim verso As Direzione
            Dim picco As Integer
            If cmbPosPicco.SelectedIndex <> -1 Then
                trkRapporto.Value = CInt(cmbPosPicco.SelectedIndex / (cmbPosPicco.Items.Count - 1) * 100)
                verso = CType(IIf(rdoDestra.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                If cmbPosPicco.SelectedItem IsNot Nothing Then
                    ' Items are the step numbers 1 to punti, so picco is 1-based; -1 marks no
                    ' selection.
                    picco = CInt(cmbPosPicco.SelectedItem)
                Else
                    picco = -1
                End If
                puntipeventi.PosPicco = picco
                puntipeventi.Direzione = verso
            End If
        End Sub

        Private Sub acx()
            cmbPosPicco.SelectedItem = puntipeventi.PosPicco
        End Sub

        Private Sub acy(ByVal sender As Object, ByVal e As EventArgs) Handles rdoDestra.CheckedChanged
            Dim verso As Direzione
            If puntipeventi IsNot Nothing Then
                verso = CType(IIf(rdoDestra.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                puntipeventi.Direzione = verso
            End If
        End Sub

        Private Sub acz(ByVal sender As Object, ByVal e As EventArgs) Handles txtDurata.TextChanged
            ErrorProvider1.Clear()
            puntipeventi.Durata = Helper.bf(txtDurata, formatoNumeri, ErrorProvider1)
            ' The duration changes the number of steps, so the list is rebuilt before the stored
            ' peak position is selected again.
            acu(puntipeventi.Durata, puntipeventi.Intervallo)
            acx()
        End Sub

        Private Sub ada(ByVal sender As Object, ByVal e As EventArgs) Handles nudIntervallo.ValueChanged
            If puntipeventi IsNot Nothing Then
                puntipeventi.Intervallo = CInt(nudIntervallo.Value)
                acu(puntipeventi.Durata, puntipeventi.Intervallo)
                acx()
            End If
        End Sub

        Private Sub acu(ByVal durata As Double, ByVal intervallo As Integer)
            Dim punti As Integer = PluvBase.CalcolaPuntiPluviogramma(durata, intervallo)
            If punti > 0 Then
                ' The list is rebuilt only when the point count changes, so an unchanged count
                ' keeps the current selection. Zero or fewer points leaves the list empty.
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

        Private Sub adb(ByVal sender As Object, ByVal e As EventArgs)
            Dim grafico As DormeTo.Hydrology.Runoff.Interfaces.IPlottable
            Dim presente As Boolean = CType(sender, Pluviogramma).Pioggia IsNot Nothing
            If presente Then
                txtCurvaPioggia.Text = CType(sender, Pluviogramma).Pioggia.Nome
            Else
                txtCurvaPioggia.Text = k.aud(28563)
            End If
            btnApriCurva.Enabled = presente
            btnGraficoCurva.Enabled = presente AndAlso CType(sender, Pluviogramma).Pioggia.CurvaCalcolata
            btnRimuoviCurva.Enabled = presente
            ' Only a plottable rainfall links its chart settings to the undo list.
            If presente AndAlso TypeOf CType(sender, Pluviogramma).Pioggia Is DormeTo.Hydrology.Runoff.Interfaces.IPlottable Then
                grafico = CType(CType(sender, Pluviogramma).Pioggia, DormeTo.Hydrology.Runoff.Interfaces.IPlottable)
                puntipeventi.UndoReference.LinkToUndoMethod(CType(grafico.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
            End If
            acx()
        End Sub

        Private Sub adc(ByVal sender As Object, ByVal e As EventArgs)
            Dim subItem As ListViewItem.ListViewSubItem
            Dim pluv As Pluviogramma = CType(sender, Pluviogramma)
            Dim valore As Double
            lvwPluviogramma.Items.Clear()
            For i As Integer = 1 To pluv.PuntiPluviogramma
                Dim item As New ListViewItem(i.ToString())
                ' Each row spans one step: with Intervallo 10, row 3 runs from 20 / 60 = 0.33 to
                ' 30 / 60 = 0.5.
                valore = (i - 1) * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), formatoNumeri))
                item.SubItems.Add(subItem)
                valore = i * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), formatoNumeri))
                item.SubItems.Add(subItem)
                ' Rows are numbered from 1, while the rainfall array is indexed from 0.
                valore = pluv.Pluviogramma(i - 1)
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecPiogge), formatoNumeri))
                item.SubItems.Add(subItem)
                lvwPluviogramma.Items.Add(item)
            Next
            btnPluviogramma.Enabled = True
            ' An open chart is redrawn through the chart button so it matches the new table.
            If formPluviogramma.Visible Then
                btnPluviogramma.PerformButtonClick()
            End If
            txtNumeroPunti.Text = puntipeventi.PuntiPluviogramma.ToString()
            txtAltezzaTotale.Text = puntipeventi.AltezzaTotale.ToString(Helper.StringaFormato(j.ccg.nbDecPiogge), formatoNumeri)
            lblStato.Image = My.Resources.beh
            lblStato.Text = k.aud(28019)
        End Sub

        Private Sub acu(ByVal sender As Object, ByVal e As PluviogrammaErroreEventArgs)
            lvwPluviogramma.Items.Clear()
            txtNumeroPunti.Text = ""
            txtAltezzaTotale.Text = ""
            lblStato.Image = My.Resources.bei
            lblStato.Text = e.Errore.ToString() & k.aud(26604) & e.Descrizione
            ' After an error the chart button is disabled and any open chart is hidden, so no
            ' chart of the old rainfall stays on screen.
            btnPluviogramma.Enabled = False
            If formPluviogramma.Visible Then
                formPluviogramma.Hide()
            End If
        End Sub

        Private Sub ade(ByVal sender As Object, ByVal e As EventArgs) Handles trkRapporto.Scroll
            lblRapporto.Text = k.aud(28583) & (trkRapporto.Value / 100).ToString(k.aud(28599))
            Dim rapporto As Double = trkRapporto.Value / 100
            ' Only the Scroll handler writes puntipeventi.r. The ValueChanged handler in adf refreshes the
            ' label only, so setting trkRapporto.Value in code leaves the ratio unchanged.
            puntipeventi.r = rapporto
        End Sub

        Private Sub adf(ByVal sender As Object, ByVal e As EventArgs) Handles trkRapporto.ValueChanged
            lblRapporto.Text = k.aud(28583) & (trkRapporto.Value / 100).ToString(k.aud(28599))
        End Sub

        Private Sub adg(ByVal sender As Object, ByVal e As EventArgs) Handles btnDecimaliTempo.Click
            Dim durata As Double
            Dim dlg As New Decimali(TipoCifreDecimali.Tempo, Helper.bf(txtDurata, formatoNumeri, ErrorProvider1), formatoNumeri)
            If dlg IsNot Nothing Then
                dlg.ShowDialog(Me)
                If dlg.DialogResult = DialogResult.OK Then
                    durata = Helper.bf(txtDurata, formatoNumeri, ErrorProvider1)
                    If Not Double.IsNaN(durata) Then
                        ' Assigning the text raises TextChanged, so acz recalculates the duration.
                        ' A NaN parse leaves the text untouched.
                        txtDurata.Text = durata.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), formatoNumeri)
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
        ' The dialog starts from the depth currently in the text box, read with the control's
        ' number format.
        Dim nuovoDlg As New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(txtAltezzaTotale, formatoNumeri, ErrorProvider1), formatoNumeri)

        dlgDecimali = nuovoDlg

        If dlgDecimali IsNot Nothing Then
            If dlgDecimali.ShowDialog(Me) = DialogResult.OK Then
                ' The text box is read again after OK and rewritten with the configured number of
                ' rain depth decimals; an unreadable value (NaN) leaves the text as typed.
                Dim valore As Double = Helper.LeggiDouble(txtAltezzaTotale, formatoNumeri, ErrorProvider1)
                If Not Double.IsNaN(valore) Then
                    txtAltezzaTotale.Text = valore.ToString(Helper.StringaFormato(Globali.Opzioni.nbDecPiogge), formatoNumeri)
                End If
            End If
            dlgDecimali.Dispose()
        End If
    End Sub

    Private Sub btnPluviogramma_ButtonClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnPluviogramma.ButtonClick
        ' The panel stays hidden while the chart is redrawn and is shown again once drawing ends.
        formPluviogramma.PanelGrafico.Hide()

        puntipeventi.DisegnaPluviogramma(graficoPluviogramma)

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
        CType(puntipeventi, BaseObject).Nome = txtNome.Text
    End Sub

    ''' <summary>
    ''' The text comes from the element's name, so the TextChanged handler writes the same name
    ''' back.
    ''' </summary>
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        txtNome.Text = puntipeventi.Nome
    End Sub

    Private Sub txtCurvaPioggia_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles txtCurvaPioggia.DragEnter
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
        selezione = New SelezioneOggetti(CTCurvePiov, puntipeventi.Pioggia)
        Dim risultato As DialogResult = selezione.ShowDialog(Me)
        ' Only a non-null selection replaces the curve, updates the text box and raises ChangeRef.
        If selezione.Selezione IsNot Nothing Then
            txtCurvaPioggia.Text = selezione.Selezione.Nome
            puntipeventi.Pioggia = selezione.Selezione
            RaiseEvent ChangeRef(puntipeventi.Pioggia, EventArgs.Empty)
        End If
        selezione.Dispose()

    End Sub

    Private Sub btnRimuoviCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRimuoviCurva.Click
        puntipeventi.Pioggia = Nothing
        ' ChangeRef is raised with Nothing as sender after clearing.
        RaiseEvent ChangeRef(puntipeventi.Pioggia, EventArgs.Empty)
    End Sub

    Private Sub btnGraficoCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnGraficoCurva.Click
        Dim graficoCurva As Grafico
        ' A chart opens only for a set, already calculated curve; each click opens a new form.
        If puntipeventi.Pioggia IsNot Nothing Then
            If puntipeventi.Pioggia.CurvaCalcolata Then
                Dim frm As New FormGrafico
                Dim curvaDiretta As CurvaPioggiaDiretta = TryCast(puntipeventi.Pioggia, CurvaPioggiaDiretta)
                If curvaDiretta IsNot Nothing Then
                    graficoCurva = CurvaPioggiaDiretta.FrmDefaultGHG(frm.PanelGrafico)
                Else
                    graficoCurva = CurvaPioggia.CurvaPioggiaToImage(frm.PanelGrafico)
                End If
                frm.Graph = graficoCurva
                puntipeventi.Pioggia.DisegnaCurva(graficoCurva)
                frm.Show(Me)
            End If
        End If

    End Sub

    Private Sub btnApriCurva_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnApriCurva.Click

        If puntipeventi.Pioggia IsNot Nothing Then
            RaiseEvent RefLinkInvoke(puntipeventi.Pioggia, EventArgs.Empty)
        End If

    End Sub

    Private Sub btnRipristinaGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristinaGrafico.Click
        Dim Conf As ConfermaImpGrafico
        ' Reset, recalculation and control refresh run in this order so the controls show the
        ' recalculated values.
        puntipeventi.ImpostazioniGrafico.Reset()
        puntipeventi.InizializzaImpostazioniGrafico()
        formPluviogramma.Dispose()
        SetGraph()
        If Globali.Opzioni.MostraAvvisoRipristinoGrafico = True Then
            Conf = New ConfermaImpGrafico
            Conf.ShowDialog(Me)
            Conf.Dispose()
        End If
    End Sub

#Region "Help"
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub

#End Region 'Help

    End Class
End Namespace
