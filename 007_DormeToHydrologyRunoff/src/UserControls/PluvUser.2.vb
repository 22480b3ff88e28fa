Imports DormeTo.Hydrology.Runoff._Progetto
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph

Namespace UserControls
Partial Public Class PluvUser
    Inherits System.Windows.Forms.UserControl
    Implements ICtrl

    Friend WithEvents ToolStripTextBoxPioggia As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripButtonApriPioggia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSalvaPiov As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonCalcoloCurva As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCalolcoIdrogramma As System.Windows.Forms.ToolStripButton
    Friend WithEvents PictureBoxHelp As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripFlux As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripNewFlux As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripMenuItemNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonImpostazioni As System.Windows.Forms.ToolStripButton

    Private puntipeventi As Pluviogramma
    Private KM As System.Globalization.CultureInfo

    Public CTCurvePiov As BaseObjectCollection(Of ICurvaPioggia)

    Public Property Pluv() As Pluviogramma Implements ICtrl.Pluv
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

    Public ReadOnly Property ToolStripTextBoxPioggiaCalcolo() As System.Windows.Forms.ToolStripTextBox Implements ICtrl.ToolStripTextBoxPioggiaCalcolo
        Get
            Return Me.ToolStripTextBoxPioggia
        End Get
    End Property

    Private myGraph As DormeTo.Hydrology.Common.HydrologicGraph.Graph
    Private formGrafico As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico

    Private Sub SetGraph()
        formGrafico = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico()
        myGraph = PluvBase.GraficoPioggia(formGrafico.PanelGrafico)
        formGrafico.Graph = myGraph
    End Sub

    Private Sub ToolStripTextBoxPioggia_DragEnter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripTextBoxPioggia.DragEnter
        MyControlPaint(True)
    End Sub

    Private Sub PictureBoxHelp_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBoxHelp.Paint
        ' Before an element is assigned no title is drawn.
        If puntipeventi IsNot Nothing Then
            Helper.DrawWindowTitle(e.Graphics, puntipeventi.NomeGenerico)
        End If
    End Sub

#Region "Interfaccia Utente"
    ''' <summary>
    ''' Runs from the Pluv setter and on ComboBoxTipo.SelectedIndexChanged. Setting SelectedIndex
    ''' below re-raises this handler only when the index changes, and the second pass sets the same
    ''' index, so it stops there.
    ''' </summary>
    Private Sub AggiornaInterfaccia() Handles ComboBoxTipo.SelectedIndexChanged
        ' The combo can fire before any element is assigned; controls are then left as they are.
        If puntipeventi Is Nothing Then
            Exit Sub
        End If

        ' Clears the highlight that DragEnter turns on.
        MyControlPaint(False)
        Me.TextBoxNome.Text = puntipeventi.Nome
        If puntipeventi.Pioggia IsNot Nothing Then
            Me.ToolStripTextBoxPioggia.Text = puntipeventi.Pioggia.Nome
        Else
            Me.ToolStripTextBoxPioggia.Text = "FileNameEmpty"
        End If

        ' An undefined (NaN) duration shows as an empty box rather than "NaN".
        If Not Double.IsNaN(puntipeventi.Durata) Then
            Me.TextBoxDurata.Text = puntipeventi.Durata.ToString(Helper.StringaFormato(Settings.ccg.nbDecTempi), KM)
        Else
            Me.TextBoxDurata.Text = ""
        End If

        ' Assigning a Value above the Maximum of a NumericUpDown throws, so the interval is
        ' clamped first; the clamp is written back to the model, not only shown.
        If puntipeventi.Intervallo > Me.NumericUpDownIntervallo.Maximum Then
            puntipeventi.Intervallo = Me.NumericUpDownIntervallo.Maximum
        End If
        Me.NumericUpDownIntervallo.Value = puntipeventi.Intervallo
        Select Case puntipeventi.Tipo
            Case PosizionePicco.Centrale
                Me.ComboBoxTipo.SelectedIndex = 0
            Case PosizionePicco.Iniziale
                Me.ComboBoxTipo.SelectedIndex = 1
            Case PosizionePicco.Finale
                Me.ComboBoxTipo.SelectedIndex = 2
            Case PosizionePicco.PosizionePicco
                Me.ComboBoxTipo.SelectedIndex = 3
                ' Cleared before refilling so repeated refreshes do not stack duplicate step
                ' numbers; with no points the list stays empty.
                Me.ComboBoxPosPica.Items.Clear()
                Dim idx As Integer
                ' Peak positions are numbered from 1 up to the number of points.
                For idx = 1 To puntipeventi.PuntiPluviogramma
                    Me.ComboBoxPosPica.Items.Add(idx)
                Next
                Me.ComboBoxPosPica.SelectedItem = puntipeventi.PosPicco
                Me.rbDx.Checked = puntipeventi.Direzione = Direzione.Destra
                Me.rbSx.Checked = puntipeventi.Direzione = Direzione.Sinistra
            Case PosizionePicco.Chicago
                Me.ComboBoxTipo.SelectedIndex = 4
                ' The control shows r as a whole percentage, e.g. r = 0.4 gives 40; CInt rounds
                ' rather than truncates.
                Me.NumericUpDownDurataComp.Value = CInt(puntipeventi.r * 100)
        End Select

        Me.HyetographIsCalc1.Element = puntipeventi
        ' Relinked on every refresh so undo follows the chart settings of the element currently
        ' shown.
        puntipeventi.UndoReference.LinkToUndoMethod(CType(puntipeventi.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
    End Sub


    Private Sub PluvUser_Load(ByVal sender As Object, ByVal e As System.EventArgs)
        Helper.SetHelp(Me.HelpProvider1)
        AddHandler Me.TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        AddHandler Me.TextBoxDurata.KeyPress, AddressOf Helper.Decimal_TextBox_KeyPress
        AddHandler Me.NumericUpDownIntervallo.KeyPress, AddressOf Helper.Integer_TextBox_KeyPress
        AddHandler Me.ToolStripTextBoxPioggia.KeyPress, AddressOf Helper.FileName_TextBox_KeyPress
        ' Without AllowDrop the box never gets DragEnter, so the highlight would not appear.
        Me.ToolStripTextBoxPioggia.AllowDrop = True
        PluvUser_EnabledChanged(puntipeventi, System.EventArgs.Empty)
        Me.ToolStripNewFlux.Enabled = puntipeventi.IsPluviogrammaCalcolato
    End Sub

#End Region

End Class
End Namespace
