Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Math

Namespace UserControls
Partial Public Class ScsUser
    Inherits System.Windows.Forms.UserControl
    Implements ICtrl

    Public Property ScsCN() As SCSCN
        Get
            Return (m_ScsCN)
        End Get
        Set(ByVal Value As SCSCN)
            m_ScsCN = Value
            ' Assigning a basin refreshes the whole panel at once.
            Visualizza()
        End Set
    End Property

    Public Property Pluviogrammi As BaseObjectCollection(Of Interfaces.IPluviogramma)

    Public ReadOnly Property ToolStripTextBoxPluviogrammaCalcolo As System.Windows.Forms.ToolStripTextBox
        Get
            Return PluviogrammaSCS_T
        End Get
    End Property

    Private _formatProvider As System.Globalization.NumberFormatInfo
    Private WithEvents m_ScsCN As SCSCN

    Private Sub InizializzaGrafico()
        ObjfrmGrafico = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico
        ' The graph is created on the form's panel and then handed back to the same form.
        GraficoScs = RunoffBase.CreatSubBasinGraph(ObjfrmGrafico.PanelGrafico)
        ObjfrmGrafico.Graph = GraficoScs
    End Sub
    Dim ObjfrmGrafico As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico
    Dim GraficoScs As DormeTo.Hydrology.Common.HydrologicGraph.Grafico

    Private Sub Visualizza(ByVal sender As Object, ByVal e As System.EventArgs) Handles PluviogrammaSCS_T.DragEnter
        Visualizza(True)
    End Sub

    Private Sub ScsUser_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Helper.SetHelp(HelpProvider1)
        AddHandler NameScs.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler AreaScs.KeyPress, AddressOf Helper.Double_TextBox_KeyPress
        AddHandler TempoReazioneScs.KeyPress, AddressOf Helper.Double_TextBox_KeyPress
        AddHandler BarraIA.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler BarraCnScs.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler BarraDt.KeyPress, AddressOf Helper.PositiveInteger_TextBox_KeyPress
        ' The rainfall box cannot be typed into but accepts drops. DragEnter runs
        ' Visualizza(True).
        AddHandler PluviogrammaSCS_T.KeyPress, AddressOf Helper.NoEdit_TextBox_KeyPress
        PluviogrammaSCS_T.AllowDrop = True
        ' This is the same routine the basin calls when its rainfall changes. Here the current
        ' basin is passed as sender.
        ScsFillPioggia(m_ScsCN, EventArgs.Empty)
    End Sub

    Private Sub ScsUser_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        ' No title is drawn until a basin is assigned.
        If Not m_ScsCN Is Nothing Then
            Helper.DrawWindowTitle(e.Graphics, m_ScsCN.NomeGenerico)
        End If
    End Sub

    ''' <summary>
    ''' Visualizza le finestre di dialogo 
    ''' </summary>
    Private Sub Visualizza()
        If ScsCN Is Nothing Then Exit Sub

        Visualizza(False)
        NameScs.Text = ScsCN.Nome
        If ScsCN.InputPioggia IsNot Nothing Then
            PluviogrammaSCS_T.Text = ScsCN.InputPioggia.Nome
        Else
            PluviogrammaSCS_T.Text = My.Resources.NoPluviogramma
        End If
        ' NaN marks an unset value and is shown as an empty box.
        If Not Double.IsNaN(ScsCN.Area) Then
            AreaScs.Text = ScsCN.Area.ToString(Helper.StringaFormato(LineeCertificazione.nbDecSuperfici), _formatProvider)
        Else
            AreaScs.Text = ""
        End If
        If Not Double.IsNaN(ScsCN.Tlag) Then
            TempoReazioneScs.Text = ScsCN.Tlag.ToString(Helper.StringaFormato(LineeCertificazione.nbDecTempi), _formatProvider)
        Else
            TempoReazioneScs.Text = ""
        End If
        BarraIA.Value = ScsCN.IA
        BarraCnScs.Value = ScsCN.CN
        ' The control only takes values up to its Maximum. A larger DT is written back to the
        ' basin first, so the basin and the control show the same step.
        If Decimal.Compare(New Decimal(ScsCN.DT), BarraDt.Maximum) > 0 Then
            ScsCN.DT = BarraDt.Maximum
        End If
        BarraDt.Value = ScsCN.DT

        ' idrogramma
        Me.PGSimpleTable1.Element = ScsCN
        ' The hydrograph is recomputed every time a basin is shown, after the table is bound to
        ' it.
        ScsCN.CalcolaIdrogramma()
        ScsCN.UndoReference.LinkToUndoMethod(ScsCN.ImpostazioniGrafico)

    End Sub

    Private Sub Visualizza(ByVal Aggiungi As Boolean)
        If ScsCN Is Nothing Then Exit Sub
        ' AddressOf Visualizza binds the overload whose parameters match IdrogrammaErroreDelegate,
        ' so changing either overload's signature can rebind this handler.
        ScsCN.IdrogrammaErrore(Aggiungi) = New Runoff.Delegates.IdrogrammaErroreDelegate(AddressOf Visualizza)
        ' The same flag goes to all three delegate properties, so the error, hydrograph and
        ' rain-change handlers always switch together.
        ScsCN.IdrogrammaCalcolato(Aggiungi) = New Runoff.Delegates.GenericEventDelegate(AddressOf VisualizzaIdrogramma)
        ScsCN.PluviogrammaModificato(Aggiungi) = New Runoff.Delegates.GenericEventDelegate(AddressOf ScsFillPioggia)

    End Sub

    ''' <summary>
    ''' Visualizza i valori dell'idrogramma di piena.
    ''' </summary>
    Private Sub VisualizzaIdrogramma(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender must be an SCSCN, or the cast throws.
        Dim temp As SCSCN = CType(sender, SCSCN)
        Dim row As ListViewItem
        Dim r As Integer
        Dim Rigasub As ListViewItem.ListViewSubItem
        With DGVScs.Items
            ' The list is emptied first so a recalculation never appends to old rows.
            .Clear()
            With temp
                For r = 0 To .Portata.Count - 1
                    row = New ListViewItem((r + 1).ToString())
                    ' The time column is r * DT / 60 and starts at zero on row 1. With DT = 15,
                    ' row 5 (r = 4) shows 1.
                    Rigasub = New ListViewItem.ListViewSubItem(row, ((r * .DT) / 60).ToString(Helper.StringaFormato(LineeCertificazione.nbDecTempi), _formatProvider))
                    row.SubItems.Add(Rigasub)
                    ' Portata can have more steps than PioggiaCalcolo. The later rows get zeros in
                    ' the three rain columns so every row has the same columns.
                    ' PioggiaPersaCalcolo and PioggiaNettaCalcolo must be at least as long as
                    ' PioggiaCalcolo.
                    If r <= .PioggiaCalcolo.Count - 1 Then
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaCalcolo(r).ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaPersaCalcolo(r).ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, .PioggiaNettaCalcolo(r).ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                    Else
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                        Rigasub = New ListViewItem.ListViewSubItem(row, 0.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))
                        row.SubItems.Add(Rigasub)
                    End If

                    Rigasub = New ListViewItem.ListViewSubItem(row, ((.Portata(r).ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider))))
                    row.SubItems.Add(Rigasub)

                    DGVScs.Items.Add(row)
                Next r
                ' The totals are read from ScsCN, while the rows above come from the sender.
                QMax.Text = ScsCN.QMax.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPortate), _formatProvider)
                VolumeDeflusso.Text = ScsCN.VolumeDeflusso.ToString(Helper.StringaFormato(LineeCertificazione.nbDecVolumi), _formatProvider)
                CoeffUdom.Text = ScsCN.CoeffUdom.ToString(Helper.StringaFormato(LineeCertificazione.nbDecCoeffUdometrico), _formatProvider)
                TempoPicco.Text = ScsCN.TempoPicco.ToString(Helper.StringaFormato(LineeCertificazione.nbDecTempi), _formatProvider)
                AffDiretto.Text = ScsCN.AltezzaAfflusso.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPiogge), _formatProvider)
                CoeffDeflusso.Text = ScsCN.CoeffDeflusso.ToString(Helper.StringaFormato(LineeCertificazione.nbDecCoeffDeflusso), _formatProvider)
                ' The chart becomes available only once results exist.
                GraficoToolStripButto.Enabled = True
                VolumeAfflusso.Text = ScsCN.VolumeAfflusso.ToString(Helper.StringaFormato(LineeCertificazione.nbDecVolumi), _formatProvider)
                Durata.Text = ScsCN.Durata.ToString(Helper.StringaFormato(LineeCertificazione.nbDecTempi), _formatProvider)
                DeflussoDiretto.Text = ScsCN.AltezzaDeflusso.ToString(Helper.StringaFormato(LineeCertificazione.nbDecPiogge), _formatProvider)
                ' ObjfrmGrafico must already exist here. When the chart window is open, it is
                ' redrawn with the new results.
                If ObjfrmGrafico.Visible Then GraficoToolStripButto.PerformButtonClick()

                With ToolStripButtonAddPluviogramma
                    .Image = My.Resources.beh
                    .Text = "Pluviogram"
                End With
            End With

        End With
    End Sub
End Class
End Namespace
