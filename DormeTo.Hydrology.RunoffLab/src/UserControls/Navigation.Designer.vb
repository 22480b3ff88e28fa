Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Navigation
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.TreeViewNav = New System.Windows.Forms.TreeView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ComprimiToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.EspandiToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.NodeUpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.NodeDownToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReportToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RapportiOggettiCollegatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiTeoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiGraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonDuplicaProgetto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonChiudiProgetto = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAddElement = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButtonCopyElement = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonChiudiElemento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonElementExport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TreeViewNav
        '
        Me.TreeViewNav.AllowDrop = True
        Me.TreeViewNav.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewNav.FullRowSelect = True
        Me.TreeViewNav.HideSelection = False
        Me.TreeViewNav.ImageIndex = 0
        Me.TreeViewNav.ImageList = Me.ImageList1
        Me.TreeViewNav.Location = New System.Drawing.Point(0, 0)
        Me.TreeViewNav.Name = "TreeViewNav"
        Me.TreeViewNav.SelectedImageIndex = 0
        Me.TreeViewNav.Size = New System.Drawing.Size(335, 350)
        Me.TreeViewNav.TabIndex = 0
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolStripContainer1
        '
        Me.ToolStripContainer1.BottomToolStripPanelVisible = False
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.TreeViewNav)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(335, 350)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Padding = New System.Windows.Forms.Padding(3)
        Me.ToolStripContainer1.RightToolStripPanelVisible = False
        Me.ToolStripContainer1.Size = New System.Drawing.Size(341, 381)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ComprimiToolStripButton, Me.EspandiToolStripButton, Me.ToolStripSeparator3, Me.NodeUpToolStripButton, Me.NodeDownToolStripButton, Me.ToolStripSeparator1, Me.ReportToolStripButton, Me.ToolStripSeparator4, Me.ToolStripButtonDuplicaProgetto, Me.ToolStripButtonChiudiProgetto, Me.ToolStripSeparator2, Me.ToolStripButtonAddElement, Me.ToolStripButtonCopyElement, Me.ToolStripButtonChiudiElemento, Me.ToolStripButtonElementExport})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(310, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ComprimiToolStripButton
        '
        Me.ComprimiToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ComprimiToolStripButton.Image = My.Resources.Resources.collapse
        Me.ComprimiToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ComprimiToolStripButton.Name = "ComprimiToolStripButton"
        Me.ComprimiToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.ComprimiToolStripButton.Text = "ToolStripButton1"
        Me.ComprimiToolStripButton.ToolTipText = "Comprimi i nodi dei progetti"
        '
        'EspandiToolStripButton
        '
        Me.EspandiToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EspandiToolStripButton.Image = My.Resources.Resources.expand
        Me.EspandiToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EspandiToolStripButton.Name = "EspandiToolStripButton"
        Me.EspandiToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.EspandiToolStripButton.Text = "Espandi i nodi dei progetti"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(6, 25)
        '
        'NodeUpToolStripButton
        '
        Me.NodeUpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NodeUpToolStripButton.Image = My.Resources.Resources.up
        Me.NodeUpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NodeUpToolStripButton.Name = "NodeUpToolStripButton"
        Me.NodeUpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NodeUpToolStripButton.Text = "ToolStripButton1"
        Me.NodeUpToolStripButton.ToolTipText = "Sposta nodo in alto"
        '
        'NodeDownToolStripButton
        '
        Me.NodeDownToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.NodeDownToolStripButton.Image = My.Resources.Resources.down
        Me.NodeDownToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.NodeDownToolStripButton.Name = "NodeDownToolStripButton"
        Me.NodeDownToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.NodeDownToolStripButton.Text = "ToolStripButton2"
        Me.NodeDownToolStripButton.ToolTipText = "Sposta nodo in basso"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'ReportToolStripButton
        '
        Me.ReportToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ReportToolStripButton.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RapportiOggettiCollegatiToolStripMenuItem, Me.AggiungiTeoriaToolStripMenuItem, Me.AggiungiGraficiToolStripMenuItem})
        Me.ReportToolStripButton.Image = My.Resources.Resources.report
        Me.ReportToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ReportToolStripButton.Name = "ReportToolStripButton"
        Me.ReportToolStripButton.Size = New System.Drawing.Size(32, 22)
        Me.ReportToolStripButton.Text = "ToolStripButton1"
        Me.ReportToolStripButton.ToolTipText = "Genera rapporto"
        '
        'RapportiOggettiCollegatiToolStripMenuItem
        '
        Me.RapportiOggettiCollegatiToolStripMenuItem.CheckOnClick = True
        Me.RapportiOggettiCollegatiToolStripMenuItem.Name = "RapportiOggettiCollegatiToolStripMenuItem"
        Me.RapportiOggettiCollegatiToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.RapportiOggettiCollegatiToolStripMenuItem.Text = "Aggiungi rapporti collegati"
        '
        'AggiungiTeoriaToolStripMenuItem
        '
        Me.AggiungiTeoriaToolStripMenuItem.CheckOnClick = True
        Me.AggiungiTeoriaToolStripMenuItem.Name = "AggiungiTeoriaToolStripMenuItem"
        Me.AggiungiTeoriaToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AggiungiTeoriaToolStripMenuItem.Text = "Aggiungi richiami di teoria"
        '
        'AggiungiGraficiToolStripMenuItem
        '
        Me.AggiungiGraficiToolStripMenuItem.CheckOnClick = True
        Me.AggiungiGraficiToolStripMenuItem.Name = "AggiungiGraficiToolStripMenuItem"
        Me.AggiungiGraficiToolStripMenuItem.Size = New System.Drawing.Size(209, 22)
        Me.AggiungiGraficiToolStripMenuItem.Text = "Aggiungi grafici"
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonDuplicaProgetto
        '
        Me.ToolStripButtonDuplicaProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDuplicaProgetto.Image = My.Resources.Resources.copy
        Me.ToolStripButtonDuplicaProgetto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDuplicaProgetto.Name = "ToolStripButtonDuplicaProgetto"
        Me.ToolStripButtonDuplicaProgetto.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonDuplicaProgetto.Text = "ToolStripButton1"
        Me.ToolStripButtonDuplicaProgetto.ToolTipText = "Duplica progetto"
        '
        'ToolStripButtonChiudiProgetto
        '
        Me.ToolStripButtonChiudiProgetto.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonChiudiProgetto.Image = My.Resources.Resources.prj_close
        Me.ToolStripButtonChiudiProgetto.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonChiudiProgetto.Name = "ToolStripButtonChiudiProgetto"
        Me.ToolStripButtonChiudiProgetto.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonChiudiProgetto.Text = "ToolStripButton1"
        Me.ToolStripButtonChiudiProgetto.ToolTipText = "Chiudi progetto"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonAddElement
        '
        Me.ToolStripButtonAddElement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAddElement.Image = My.Resources.Resources.add
        Me.ToolStripButtonAddElement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAddElement.Name = "ToolStripButtonAddElement"
        Me.ToolStripButtonAddElement.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripButtonAddElement.Text = "ToolStripButton1"
        Me.ToolStripButtonAddElement.ToolTipText = "Aggiungi elemento"
        '
        'ToolStripButtonCopyElement
        '
        Me.ToolStripButtonCopyElement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonCopyElement.Image = My.Resources.Resources.copy
        Me.ToolStripButtonCopyElement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonCopyElement.Name = "ToolStripButtonCopyElement"
        Me.ToolStripButtonCopyElement.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonCopyElement.Text = "ToolStripButton1"
        Me.ToolStripButtonCopyElement.ToolTipText = "Copia elemento"
        '
        'ToolStripButtonChiudiElemento
        '
        Me.ToolStripButtonChiudiElemento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonChiudiElemento.Image = My.Resources.Resources.delete
        Me.ToolStripButtonChiudiElemento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonChiudiElemento.Name = "ToolStripButtonChiudiElemento"
        Me.ToolStripButtonChiudiElemento.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonChiudiElemento.Text = "ToolStripButton1"
        Me.ToolStripButtonChiudiElemento.ToolTipText = "Rimuovi elemento"
        '
        'ToolStripButtonElementExport
        '
        Me.ToolStripButtonElementExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonElementExport.Image = My.Resources.Resources.element_out
        Me.ToolStripButtonElementExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonElementExport.Name = "ToolStripButtonElementExport"
        Me.ToolStripButtonElementExport.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripButtonElementExport.Text = "ToolStripButton1"
        Me.ToolStripButtonElementExport.ToolTipText = "Esporta elemento"
        '
        'Navigation
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Interfacciautente.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "Navigation"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(341, 381)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TreeViewNav As System.Windows.Forms.TreeView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents EspandiToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ComprimiToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonDuplicaProgetto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonChiudiProgetto As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonCopyElement As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonChiudiElemento As System.Windows.Forms.ToolStripButton
    Friend WithEvents NodeUpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NodeDownToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ReportToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AggiungiGraficiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RapportiOggettiCollegatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiungiTeoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonAddElement As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButtonElementExport As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
