Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CollectionUser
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
            SetDelegates(True)
            ToolStrip1.Dispose()
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.ListView1 = New System.Windows.Forms.ListView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AggiungiElementoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.TagliaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopiaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IncollaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DuplicaElementiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EliminaElementiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator5 = New System.Windows.Forms.ToolStripSeparator()
        Me.RapportoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LargeImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.SmallImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButton1 = New System.Windows.Forms.ToolStripDropDownButton()
        Me.IconeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TitoliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ElencoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DettagliToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripButtonGriglia = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MoveUpToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.MoveDownToolStripButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator6 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonAddElement = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripButtonDuplica = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonChiudiElemento = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonElementExport = New System.Windows.Forms.ToolStripDropDownButton()
        Me.ToolStripSeparator4 = New System.Windows.Forms.ToolStripSeparator()
        Me.ReportToolStripButton = New System.Windows.Forms.ToolStripSplitButton()
        Me.RapportiOggettiCollegatiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiTeoriaToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AggiungiGraficiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.ToolStrip1.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.ListView1)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(542, 311)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(3, 48)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(542, 336)
        Me.ToolStripContainer1.TabIndex = 0
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.ToolStrip1)
        '
        'ListView1
        '
        Me.ListView1.AllowDrop = True
        Me.ListView1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ListView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView1.FullRowSelect = True
        Me.ListView1.LabelEdit = True
        Me.ListView1.LabelWrap = False
        Me.ListView1.LargeImageList = Me.LargeImageList
        Me.ListView1.Location = New System.Drawing.Point(0, 0)
        Me.ListView1.Name = "ListView1"
        Me.ListView1.Size = New System.Drawing.Size(542, 311)
        Me.ListView1.SmallImageList = Me.SmallImageList
        Me.ListView1.TabIndex = 0
        Me.ListView1.UseCompatibleStateImageBehavior = False
        Me.ListView1.View = System.Windows.Forms.View.Details
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AggiungiElementoToolStripMenuItem, Me.ToolStripSeparator2, Me.TagliaToolStripMenuItem, Me.CopiaToolStripMenuItem, Me.IncollaToolStripMenuItem, Me.ToolStripSeparator3, Me.DuplicaElementiToolStripMenuItem, Me.EliminaElementiToolStripMenuItem, Me.ToolStripSeparator5, Me.RapportoToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(174, 176)
        '
        'AggiungiElementoToolStripMenuItem
        '
        Me.AggiungiElementoToolStripMenuItem.Image = My.Resources.Resources.add
        Me.AggiungiElementoToolStripMenuItem.Name = "AggiungiElementoToolStripMenuItem"
        Me.AggiungiElementoToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.AggiungiElementoToolStripMenuItem.Text = "Aggiungi elemento"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(170, 6)
        '
        'TagliaToolStripMenuItem
        '
        Me.TagliaToolStripMenuItem.Image = My.Resources.Resources.cut
        Me.TagliaToolStripMenuItem.Name = "TagliaToolStripMenuItem"
        Me.TagliaToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.TagliaToolStripMenuItem.Text = "Taglia"
        '
        'CopiaToolStripMenuItem
        '
        Me.CopiaToolStripMenuItem.Image = My.Resources.Resources.copy
        Me.CopiaToolStripMenuItem.Name = "CopiaToolStripMenuItem"
        Me.CopiaToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CopiaToolStripMenuItem.Text = "Copia"
        '
        'IncollaToolStripMenuItem
        '
        Me.IncollaToolStripMenuItem.Image = My.Resources.Resources.paste
        Me.IncollaToolStripMenuItem.Name = "IncollaToolStripMenuItem"
        Me.IncollaToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.IncollaToolStripMenuItem.Text = "Incolla"
        '
        'ToolStripSeparator3
        '
        Me.ToolStripSeparator3.Name = "ToolStripSeparator3"
        Me.ToolStripSeparator3.Size = New System.Drawing.Size(170, 6)
        '
        'DuplicaElementiToolStripMenuItem
        '
        Me.DuplicaElementiToolStripMenuItem.Image = My.Resources.Resources.copy
        Me.DuplicaElementiToolStripMenuItem.Name = "DuplicaElementiToolStripMenuItem"
        Me.DuplicaElementiToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.DuplicaElementiToolStripMenuItem.Text = "Duplica elementi"
        '
        'EliminaElementiToolStripMenuItem
        '
        Me.EliminaElementiToolStripMenuItem.Image = My.Resources.Resources.delete
        Me.EliminaElementiToolStripMenuItem.Name = "EliminaElementiToolStripMenuItem"
        Me.EliminaElementiToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EliminaElementiToolStripMenuItem.Text = "Elimina elementi"
        '
        'ToolStripSeparator5
        '
        Me.ToolStripSeparator5.Name = "ToolStripSeparator5"
        Me.ToolStripSeparator5.Size = New System.Drawing.Size(170, 6)
        '
        'RapportoToolStripMenuItem
        '
        Me.RapportoToolStripMenuItem.Image = My.Resources.Resources.report
        Me.RapportoToolStripMenuItem.Name = "RapportoToolStripMenuItem"
        Me.RapportoToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.RapportoToolStripMenuItem.Text = "Rapporto"
        '
        'LargeImageList
        '
        Me.LargeImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.LargeImageList.ImageSize = New System.Drawing.Size(48, 48)
        Me.LargeImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'SmallImageList
        '
        Me.SmallImageList.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.SmallImageList.ImageSize = New System.Drawing.Size(16, 16)
        Me.SmallImageList.TransparentColor = System.Drawing.Color.Transparent
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButton1, Me.ToolStripButtonGriglia, Me.ToolStripSeparator1, Me.MoveUpToolStripButton, Me.MoveDownToolStripButton, Me.ToolStripSeparator6, Me.ToolStripButtonAddElement, Me.ToolStripButtonDuplica, Me.ToolStripButtonChiudiElemento, Me.ToolStripButtonElementExport, Me.ToolStripSeparator4, Me.ReportToolStripButton})
        Me.ToolStrip1.Location = New System.Drawing.Point(3, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(264, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButton1
        '
        Me.ToolStripButton1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButton1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IconeToolStripMenuItem, Me.TitoliToolStripMenuItem, Me.ElencoToolStripMenuItem, Me.DettagliToolStripMenuItem, Me.ListaToolStripMenuItem})
        Me.ToolStripButton1.Image = My.Resources.Resources.window
        Me.ToolStripButton1.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButton1.Name = "ToolStripButton1"
        Me.ToolStripButton1.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripButton1.Text = "ToolStripButton1"
        Me.ToolStripButton1.ToolTipText = "Stile visualizzazione elementi"
        '
        'IconeToolStripMenuItem
        '
        Me.IconeToolStripMenuItem.CheckOnClick = True
        Me.IconeToolStripMenuItem.Name = "IconeToolStripMenuItem"
        Me.IconeToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.IconeToolStripMenuItem.Text = "Icone"
        '
        'TitoliToolStripMenuItem
        '
        Me.TitoliToolStripMenuItem.CheckOnClick = True
        Me.TitoliToolStripMenuItem.Name = "TitoliToolStripMenuItem"
        Me.TitoliToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.TitoliToolStripMenuItem.Text = "Titoli"
        Me.TitoliToolStripMenuItem.Visible = False
        '
        'ElencoToolStripMenuItem
        '
        Me.ElencoToolStripMenuItem.CheckOnClick = True
        Me.ElencoToolStripMenuItem.Name = "ElencoToolStripMenuItem"
        Me.ElencoToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ElencoToolStripMenuItem.Text = "Elenco"
        '
        'DettagliToolStripMenuItem
        '
        Me.DettagliToolStripMenuItem.CheckOnClick = True
        Me.DettagliToolStripMenuItem.Name = "DettagliToolStripMenuItem"
        Me.DettagliToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.DettagliToolStripMenuItem.Text = "Dettagli"
        '
        'ListaToolStripMenuItem
        '
        Me.ListaToolStripMenuItem.CheckOnClick = True
        Me.ListaToolStripMenuItem.Name = "ListaToolStripMenuItem"
        Me.ListaToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.ListaToolStripMenuItem.Text = "Lista"
        '
        'ToolStripButtonGriglia
        '
        Me.ToolStripButtonGriglia.CheckOnClick = True
        Me.ToolStripButtonGriglia.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ToolStripButtonGriglia.Checked = My.MySettings.Default.ShowListViewGridLines
        Me.ToolStripButtonGriglia.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonGriglia.Image = My.Resources.Resources.grid
        Me.ToolStripButtonGriglia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonGriglia.Name = "ToolStripButtonGriglia"
        Me.ToolStripButtonGriglia.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonGriglia.Text = "ToolStripButton2"
        Me.ToolStripButtonGriglia.ToolTipText = "Mostra/nascondi griglia"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(6, 25)
        '
        'MoveUpToolStripButton
        '
        Me.MoveUpToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveUpToolStripButton.Image = My.Resources.Resources.up
        Me.MoveUpToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveUpToolStripButton.Name = "MoveUpToolStripButton"
        Me.MoveUpToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveUpToolStripButton.Text = "ToolStripButton2"
        Me.MoveUpToolStripButton.ToolTipText = "Sposta elemento in alto"
        '
        'MoveDownToolStripButton
        '
        Me.MoveDownToolStripButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MoveDownToolStripButton.Image = My.Resources.Resources.down
        Me.MoveDownToolStripButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.MoveDownToolStripButton.Name = "MoveDownToolStripButton"
        Me.MoveDownToolStripButton.Size = New System.Drawing.Size(23, 22)
        Me.MoveDownToolStripButton.Text = "ToolStripButton2"
        Me.MoveDownToolStripButton.ToolTipText = "Sposta elemento in basso"
        '
        'ToolStripSeparator6
        '
        Me.ToolStripSeparator6.Name = "ToolStripSeparator6"
        Me.ToolStripSeparator6.Size = New System.Drawing.Size(6, 25)
        '
        'ToolStripButtonAddElement
        '
        Me.ToolStripButtonAddElement.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonAddElement.Image = My.Resources.Resources.add
        Me.ToolStripButtonAddElement.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonAddElement.Name = "ToolStripButtonAddElement"
        Me.ToolStripButtonAddElement.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripButtonAddElement.Text = "ToolStripButton2"
        '
        'ToolStripButtonDuplica
        '
        Me.ToolStripButtonDuplica.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonDuplica.Image = My.Resources.Resources.copy
        Me.ToolStripButtonDuplica.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonDuplica.Name = "ToolStripButtonDuplica"
        Me.ToolStripButtonDuplica.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonDuplica.Text = "ToolStripButton2"
        Me.ToolStripButtonDuplica.ToolTipText = "Duplica elementi selezionati"
        '
        'ToolStripButtonChiudiElemento
        '
        Me.ToolStripButtonChiudiElemento.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonChiudiElemento.Image = My.Resources.Resources.delete
        Me.ToolStripButtonChiudiElemento.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonChiudiElemento.Name = "ToolStripButtonChiudiElemento"
        Me.ToolStripButtonChiudiElemento.Size = New System.Drawing.Size(23, 22)
        Me.ToolStripButtonChiudiElemento.Text = "ToolStripButton2"
        Me.ToolStripButtonChiudiElemento.ToolTipText = "Elimina elementi selezionati"
        '
        'ToolStripButtonElementExport
        '
        Me.ToolStripButtonElementExport.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonElementExport.Image = My.Resources.Resources.element_out
        Me.ToolStripButtonElementExport.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonElementExport.Name = "ToolStripButtonElementExport"
        Me.ToolStripButtonElementExport.Size = New System.Drawing.Size(29, 22)
        Me.ToolStripButtonElementExport.Text = "ToolStripSplitButton1"
        Me.ToolStripButtonElementExport.ToolTipText = "Copia elementi selezionati nel progetto..."
        '
        'ToolStripSeparator4
        '
        Me.ToolStripSeparator4.Name = "ToolStripSeparator4"
        Me.ToolStripSeparator4.Size = New System.Drawing.Size(6, 25)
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
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.ToolStripContainer1, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.PictureBox1, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(548, 387)
        Me.TableLayoutPanel1.TabIndex = 1
        '
        'PictureBox1
        '
        Me.PictureBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PictureBox1.Image = My.Resources.Resources.barra
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(548, 40)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'CollectionUser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.HelpProvider1.SetHelpKeyword(Me, "Interfacciautente.htm")
        Me.HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Name = "CollectionUser"
        Me.HelpProvider1.SetShowHelp(Me, True)
        Me.Size = New System.Drawing.Size(548, 387)
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolStripContainer1 As System.Windows.Forms.ToolStripContainer
    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents LargeImageList As System.Windows.Forms.ImageList
    Friend WithEvents SmallImageList As System.Windows.Forms.ImageList
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonGriglia As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonDuplica As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonChiudiElemento As System.Windows.Forms.ToolStripButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents AggiungiElementoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DuplicaElementiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EliminaElementiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopiaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IncollaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TagliaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ReportToolStripButton As System.Windows.Forms.ToolStripSplitButton
    Friend WithEvents RapportiOggettiCollegatiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AggiungiGraficiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RapportoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveUpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveDownToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AggiungiTeoriaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents IconeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TitoliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElencoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DettagliToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButtonAddElement As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents ToolStripButtonElementExport As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider

End Class
End Namespace
