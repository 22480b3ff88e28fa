' Builds a right-click menu for a Grafico chart whose entries depend on which chart element was
' clicked. The constructor creates every item, then adds all of them when no element is given, or
' only the single entry matching the element. Clicks on element entries open a modal FormContainer
' for that element. Save entries call the chart's SalvaEmf or SalvaRaster, and the print entries
' go to one Print helper built on the same chart. Callers show the strip through the Menu
' property; the chart, the element and the Print helper are fixed at construction.
Imports DormeTo.Hydrology.Common.HydrologicGraph.Common
Imports DormeTo.Hydrology.Common.HydrologicGraph.GraphElements

Namespace UserControls
Public Class ContextMenu
    ''' <summary>
    ''' Chart that owns every element offered in the menu; the identity checks in the constructor
    ''' compare against its members.
    ''' </summary>
    Dim GraphComp As Grafico
    ''' <summary>
    ''' Clicked element, or Nothing for the full menu; it decides both which items are added and
    ''' what the shared click handler opens.
    ''' </summary>
    Dim Elemento As IGraphElement
    ''' <summary>
    ''' Single Print helper reused by the preview, page setup and print entries.
    ''' </summary>
    Dim _print As Common.Print
    ''' <summary>
    ''' Costruttore
    ''' </summary>
    Public Sub New(ByVal graph As Grafico, ByVal tipo As IGraphElement)
        GraphComp = graph
        Elemento = tipo
        _print = New Common.Print(graph)
        ' Assigning the WithEvents fields here attaches the handlers declared with Handles, so
        ' every item is wired before it is added to the strip.
        _menu = New System.Windows.Forms.ContextMenuStrip
        Me.AreaGraficoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LegendaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsseXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsseYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AsseY2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SerieToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveEmfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveRasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AnteprimaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ImpostaStampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.StampaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator

        ' Paired with ResumeLayout(False) at the end, so layout is not recomputed while items and
        ' properties are set.
        Me.Menu.SuspendLayout()
        ' With no element, the full menu is built: chart area, the axes and legend, series, save
        ' and print entries, grouped by the four separators.
        If tipo Is Nothing Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaGraficoToolStripMenuItem, Me.ToolStripSeparator1, Me.LegendaToolStripMenuItem, Me.AsseXToolStripMenuItem, Me.AsseYToolStripMenuItem, Me.AsseY2ToolStripMenuItem, Me.ToolStripSeparator2, Me.SerieToolStripMenuItem, Me.ToolStripSeparator3, Me.SaveEmfToolStripMenuItem, Me.SaveRasterToolStripMenuItem, Me.ToolStripSeparator4, Me.AnteprimaToolStripMenuItem, Me.ImpostaStampaToolStripMenuItem, Me.StampaToolStripMenuItem})
                ' The Y2 entry stays visible but is greyed out while the secondary axis is not
                ' set.
                Me.AsseY2ToolStripMenuItem.Enabled = GraphComp.AsseY2.AsseImpostato
            End With

        ElseIf tipo Is GraphComp Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.AreaGraficoToolStripMenuItem})
            End With

        ElseIf tipo Is GraphComp.LegendaGrafico Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.LegendaToolStripMenuItem})
            End With

        ElseIf tipo Is GraphComp.AsseX Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsseXToolStripMenuItem})
            End With

        ElseIf tipo Is GraphComp.AsseY Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsseYToolStripMenuItem})
            End With

        ElseIf tipo Is GraphComp.AsseY2 Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.AsseY2ToolStripMenuItem})
            End With

        ElseIf TypeOf tipo Is GraphElements.Serie Then
            With Menu.Items
                .AddRange(New System.Windows.Forms.ToolStripItem() {Me.SerieToolStripMenuItem})
            End With
        End If
        'ContextMenu1
        Me.Menu.Name = "ContextMenu1"
        Me.Menu.Size = New System.Drawing.Size(153, 48)
        'AreaGraficoToolStripMenuItem
        If IsNothing(Elemento) Then Me.AreaGraficoToolStripMenuItem.Font = New System.Drawing.Font("Segoe UI", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AreaGraficoToolStripMenuItem.Name = "AreaGraficoToolStripMenuItem"
        Me.AreaGraficoToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AreaGraficoToolStripMenuItem.Text = "Chart area"
        Me.AreaGraficoToolStripMenuItem.Image = My.Resources.BitmapResource13
        'LegendaToolStripMenuItem
        Me.LegendaToolStripMenuItem.Name = "LegendaToolStripMenuItem"
        Me.LegendaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.LegendaToolStripMenuItem.Text = "Legend"
        Me.LegendaToolStripMenuItem.Image = My.Resources.BitmapResource19
        'AsseXToolStripMenuItem
        Me.AsseXToolStripMenuItem.Name = "AsseXToolStripMenuItem"
        Me.AsseXToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AsseXToolStripMenuItem.Text = "X axis"
        Me.AsseXToolStripMenuItem.Image = My.Resources.BitmapResource05
        'AsseYToolStripMenuItem
        Me.AsseYToolStripMenuItem.Name = "AsseYToolStripMenuItem"
        Me.AsseYToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AsseYToolStripMenuItem.Text = "Y axis"
        Me.AsseYToolStripMenuItem.Image = My.Resources.BitmapResource06
        'AsseY2ToolStripMenuItem
        Me.AsseY2ToolStripMenuItem.Name = "AsseY2ToolStripMenuItem"
        Me.AsseY2ToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AsseY2ToolStripMenuItem.Text = "Y2 axis"
        Me.AsseY2ToolStripMenuItem.Image = My.Resources.BitmapResource07
        'SerieToolStripMenuItem
        Me.SerieToolStripMenuItem.Name = "SerieToolStripMenuItem"
        Me.SerieToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        ' Unless the clicked element is a series, a submenu with one entry per chart series is
        ' built, even when the series item is not added to this menu.
        If Not TypeOf Elemento Is GraphElements.Serie Then
            Me.SerieToolStripMenuItem.Text = "Serie"

            ' The array is sized to the series count. With three series it holds slots 0 to 2;
            ' with none it is empty and AddRange adds nothing.
            Dim MnSerie(GraphComp.ElencoSerie.Count - 1) As ToolStripItem
            For Each S As GraphElements.Serie In GraphComp.ElencoSerie
                Dim SubMenu As New ToolStripMenuItem
                SubMenu.Size = New System.Drawing.Size(152, 22)
                SubMenu.Text = S.NomeSerie
                ' The Tag carries the series itself, which SerieSubMenuClick passes to the edit
                ' form.
                SubMenu.Tag = S
                AddHandler SubMenu.Click, AddressOf SerieSubMenuClick
                ' Each entry goes into the slot of its series' position, so the submenu follows
                ' the order of ElencoSerie.
                MnSerie(GraphComp.ElencoSerie.IndexOf(S)) = SubMenu
            Next
            Me.SerieToolStripMenuItem.DropDownItems.AddRange(MnSerie)
        Else
            ' For a clicked series, the label shows its name and there is no submenu; clicking it
            ' opens that series through the shared handler.
            Me.SerieToolStripMenuItem.Text = "Serie: " & CType(Elemento, GraphElements.Serie).NomeSerie
        End If

        Me.SerieToolStripMenuItem.Image = My.Resources.BitmapResource25
        'SaveEmfToolStripMenuItem
        Me.SaveEmfToolStripMenuItem.Name = "SaveEmfToolStripMenuItem"
        Me.SaveEmfToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveEmfToolStripMenuItem.Text = "Save e&mf"
        Me.SaveEmfToolStripMenuItem.Image = My.Resources.BitmapResource23
        'SaveRasterToolStripMenuItem
        Me.SaveRasterToolStripMenuItem.Name = "SaveRasterToolStripMenuItem"
        Me.SaveRasterToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SaveRasterToolStripMenuItem.Text = "&Save raster"
        Me.SaveRasterToolStripMenuItem.Image = My.Resources.BitmapResource24
        'AnteprimaToolStripMenuItem
        Me.AnteprimaToolStripMenuItem.Name = "AnteprimaToolStripMenuItem"
        Me.AnteprimaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.AnteprimaToolStripMenuItem.Text = "&Preview"
        Me.AnteprimaToolStripMenuItem.Image = My.Resources.BitmapResource20
        'ImpostaStampaToolStripMenuItem
        Me.ImpostaStampaToolStripMenuItem.Name = "ImpostaStampaToolStripMenuItem"
        Me.ImpostaStampaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.ImpostaStampaToolStripMenuItem.Text = "Page Setup"
        Me.ImpostaStampaToolStripMenuItem.Image = My.Resources.BitmapResource22
        'StampaToolStripMenuItem
        Me.StampaToolStripMenuItem.Name = "StampaToolStripMenuItem"
        Me.StampaToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.StampaToolStripMenuItem.Text = "P&rint"
        Me.StampaToolStripMenuItem.Image = My.Resources.BitmapResource21
        ' False skips an immediate layout pass; layout happens when the strip is shown.
        Me.Menu.ResumeLayout(False)

    End Sub
    ''' <summary>
    ''' Backing field for Menu, created at the start of the constructor; the constructor reaches it
    ''' through Menu, so it must be assigned first.
    ''' </summary>
    Private WithEvents _menu As ContextMenuStrip
    ''' <summary>
    ''' Coll. Area Grafico
    ''' </summary>
    Private WithEvents AreaGraficoToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Menu Legenda
    ''' </summary>
    Private WithEvents LegendaToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Menu AsseX
    ''' </summary>
    Private WithEvents AsseXToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. menuAsseY
    ''' </summary>
    Private WithEvents AsseYToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Menu AsseY2
    ''' </summary>
    Private WithEvents AsseY2ToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Menu Serie
    ''' </summary>
    Private WithEvents SerieToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Save Emf
    ''' </summary>
    Private WithEvents SaveEmfToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Save Raster
    ''' </summary>
    Private WithEvents SaveRasterToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Preview
    ''' </summary>
    Private WithEvents AnteprimaToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Coll. Print Setup
    ''' </summary>
    Private WithEvents ImpostaStampaToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Print
    ''' </summary>
    Private WithEvents StampaToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Separatori
    ''' </summary>
    Private ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' The separators are added only in the full menu built when no element is given.
    ''' </summary>
    Private ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Private ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Private ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    ''' <summary>
    ''' Menu
    ''' </summary>
    Public ReadOnly Property Menu() As System.Windows.Forms.ContextMenuStrip
        Get
            ' Returns the strip as the constructor left it; the items are not rebuilt if the chart
            ' changes afterwards.
            Return _menu
        End Get
    End Property
    ''' <summary>
    ''' Handles every element entry. With no element, the sender picks the object to edit. The
    ''' series parent entry matches none of the checks, so it opens nothing and its submenu entries
    ''' do the work.
    ''' </summary>
    Private Sub AreaGraficoToolStripMenuItemClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AreaGraficoToolStripMenuItem.Click, LegendaToolStripMenuItem.Click, AsseXToolStripMenuItem.Click, AsseYToolStripMenuItem.Click, AsseY2ToolStripMenuItem.Click, SerieToolStripMenuItem.Click
        Dim Form As FormContainer = Nothing
        If Elemento Is Nothing Then
            'Verifica Click sul Menu
            If sender Is AreaGraficoToolStripMenuItem Then Form = New FormContainer(GraphComp)
            If sender Is LegendaToolStripMenuItem Then Form = New FormContainer(GraphComp.LegendaGrafico)
            If sender Is AsseXToolStripMenuItem Then Form = New FormContainer(GraphComp.AsseX)
            If sender Is AsseYToolStripMenuItem Then Form = New FormContainer(GraphComp.AsseY)
            If sender Is AsseY2ToolStripMenuItem Then Form = New FormContainer(GraphComp.AsseY2)
        Else
            ' With an element given, the menu holds only that element's entry, so the dialog
            ' always opens for Elemento, whichever item was the sender.
            If IsNothing(Form) Then Form = New FormContainer(Elemento)
        End If
        ' Form is still Nothing when the series parent entry of the full menu was clicked.
        If Form IsNot Nothing Then
            ' The dialog is modal, so Dispose runs only after the user closes it.
            Form.ShowDialog()
            Form.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Handler attached to each series submenu entry in the constructor; the sender's Tag is the
    ''' Serie to edit.
    ''' </summary>
    Private Sub SerieSubMenuClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim Form As FormContainer
        Dim voce As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
        Form = New FormContainer(voce.Tag)
        Form.ShowDialog()
        Form.Dispose()
    End Sub
    ''' <summary>
    ''' One handler for both save entries; the sender chooses EMF or raster output, and the chart
    ''' performs the save.
    ''' </summary>
    Private Sub SaveRasterToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SaveEmfToolStripMenuItem.Click, SaveRasterToolStripMenuItem.Click
        If sender Is SaveEmfToolStripMenuItem Then GraphComp.SalvaEmf()
        If sender Is SaveRasterToolStripMenuItem Then GraphComp.SalvaRaster()
    End Sub
    ''' <summary>
    ''' Dispatches the three print entries by sender to the shared Print helper; any other sender
    ''' does nothing.
    ''' </summary>
    Private Sub StampaToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ImpostaStampaToolStripMenuItem.Click, AnteprimaToolStripMenuItem.Click, StampaToolStripMenuItem.Click
        If sender Is AnteprimaToolStripMenuItem Then
            _print.PrintPreview()
        ElseIf sender Is ImpostaStampaToolStripMenuItem Then
            _print.PrintSetup()
        ElseIf sender Is StampaToolStripMenuItem Then
            _print.ShowPrintDialog()
        End If
    End Sub
End Class
End Namespace
