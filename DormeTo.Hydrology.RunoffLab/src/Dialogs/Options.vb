' Shows a settings dialog whose left tree picks which settings page fills the right panel. Loading
' builds the tree of keyed nodes and selects the first root node, which raises the selection
' handler so a page appears at once. Each selection disposes the page shown before and creates a
' fresh docked control chosen by the node key. The OK and help buttons share one click handler
' that branches on the sender.
Option Explicit On

Imports DormeTo.Hydrology.Runoff.UserControls
Imports DormeTo.Hydrology.Runoff.Enums


Namespace Dialogs
Public Class Options

    ''' <summary>
    ''' Tells the two buttons apart by comparing sender by reference. OK sets the result before
    ''' closing so the caller sees OK. Help opens the topic keyed for this form in the help
    ''' namespace of HelpProvider1 and leaves the dialog open.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK_Button.Click, ButtonHelp.Click
        If sender Is OK_Button Then DialogResult = Windows.Forms.DialogResult.OK : Me.Close()
        If sender Is ButtonHelp Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
        End If
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As Object, ByVal e As EventArgs)
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        DormeTo.Hydrology.Runoff.Common.Helper.DrawWindowTitle(e.Graphics, "Opzioni programma")
    End Sub

    Private Sub Options_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        SetHelp(HelpProvider1)

        ' The first argument of each Add is the node key that the selection handler matches on,
        ' not the displayed text, so a renamed key must be renamed in both places.
        Dim r As System.Windows.Forms.TreeNode = TreeView1.Nodes.Add("gen", "Generale")
        ' Group nodes such as cal, rp, gr and the two graph subgroups have no matching case in the
        ' selection handler, so selecting them shows an empty panel.
        Dim c As System.Windows.Forms.TreeNode = TreeView1.Nodes.Add("cal", "Calcolo")
        c.Nodes.Add("def", "Valori predefiniti dei parametri")
        c.Nodes.Add("iter", "Opzioni di calcolo")

        Dim rp As System.Windows.Forms.TreeNode = TreeView1.Nodes.Add("rp", "Rapporti")
        rp.Nodes.Add("rp_format", "Formattazione")
        rp.Nodes.Add("rp_rapporti", "Impostazioni rapporti")

        Dim grf As System.Windows.Forms.TreeNode = TreeView1.Nodes.Add("gr", "Grafici")
        Dim grfg As System.Windows.Forms.TreeNode = grf.Nodes.Add("gr_generali", "Impostazioni generali")
        Dim grfa As System.Windows.Forms.TreeNode = grf.Nodes.Add("gr_particolari", "Grafici applicazione")
        grfg.Nodes.Add("gr_area", "Area grafico")
        grfg.Nodes.Add("gr_legenda", "Legenda")
        grfg.Nodes.Add("gr_assi", "Assi di riferimento")
        grfg.Nodes.Add("gr_serie", "Serie dati")

        grfa.Nodes.Add("gr_stz", "Stazione di misura")
        grfa.Nodes.Add("gr_prb", "Cartogramma probabilistico")
        grfa.Nodes.Add("gr_cur", "Curva di pioggia")
        grfa.Nodes.Add("gr_plu", "Pluviogramma")
        grfa.Nodes.Add("gr_idr", "Idrogramma")

        TreeView1.ExpandAll()
        ' Setting SelectedNode after the tree is built raises AfterSelect, which loads the general
        ' page as the first view.
        TreeView1.SelectedNode = r

    End Sub

    Private Sub TreeView1_AfterSelect(sender As Object, e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        ' The controls are copied to an array before clearing so that disposing them does not
        ' change the live collection during the loop. With no controls the array has zero length
        ' and nothing is disposed.
        Dim previous(PanelOpt.Controls.Count - 1) As Control
        PanelOpt.Controls.CopyTo(previous, 0)
        PanelOpt.Controls.Clear()
        For Each pc As Control In previous
            pc.Dispose()
        Next
        Dim u As UserControl = Nothing
        Select Case e.Node.Name
            Case "gen"
                u = New RunoffLab.UserControls.Options.optAppGen()
            Case "def"
                u = New Runoff.UserControls.OpzDefaultValue()
            Case "iter"
                u = New DormeTo.HydrologicRisk.Tcev.UserControls.OpzioniCalcolo()
            Case "rp_format"
                u = New DormeTo.Common.Report.Dialogs.optReport()
            Case "rp_rapporti"
                u = New RunoffLab.UserControls.Options.optReport()
            Case "gr_area"
                u = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.Options.optGrafico()
            Case "gr_legenda"
                u = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.Options.optLegenda()
            Case "gr_assi"
                u = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.Options.optAsse()
            Case "gr_serie"
                u = New DormeTo.Hydrology.Common.HydrologicGraph.UserControls.Options.optSerie()
            Case "gr_stz"
                ' The five application graph pages share one control type and differ only by the
                ' TipoGrafico value passed in.
                u = New Runoff.UserControls.OpzGrafico(TipoGrafico.StazioneMisura)
            Case "gr_prb"
                u = New Runoff.UserControls.OpzGrafico(TipoGrafico.CartogrammaProbabilistico)
            Case "gr_cur"
                u = New Runoff.UserControls.OpzGrafico(TipoGrafico.CurvaPioggia)
            Case "gr_plu"
                u = New Runoff.UserControls.OpzGrafico(TipoGrafico.Pluviogramma)
            Case "gr_idr"
                u = New Runoff.UserControls.OpzGrafico(TipoGrafico.Idrogramma)
        End Select
        ' u is still Nothing for keys without a case, so the panel stays empty.
        If Not u Is Nothing Then
            u.Dock = DockStyle.Fill
            PanelOpt.Controls.Add(u)
        End If
    End Sub
End Class
End Namespace
