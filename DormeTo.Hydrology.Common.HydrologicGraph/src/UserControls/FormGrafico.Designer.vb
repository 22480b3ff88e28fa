Imports System.Windows.Forms

Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGrafico
	Inherits System.Windows.Forms.Form

	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		Try
			If disposing Then
				If Not (components Is Nothing) Then
					components.Dispose()
				End If
			End If
		Finally
			MyBase.Dispose(disposing)
		End Try
	End Sub

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
	'Può essere modificata utilizzando Progettazione Windows Form.  
	'Non modificarla mediante l'editor del codice.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FormGrafico))
		Me.PanelGrafico = New System.Windows.Forms.Panel()
		Me.MainToolStripContainer = New System.Windows.Forms.ToolStripContainer()
		Me.BottomStatusStrip = New System.Windows.Forms.StatusStrip()
		Me.CoordinateLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.DescriptionLabel = New System.Windows.Forms.ToolStripStatusLabel()
		Me.SideToolStrip = New System.Windows.Forms.ToolStrip()
		Me.GraphPropertiesButton = New System.Windows.Forms.ToolStripButton()
		Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.LegendButton = New System.Windows.Forms.ToolStripButton()
		Me.AxisXButton = New System.Windows.Forms.ToolStripButton()
		Me.AxisYButton = New System.Windows.Forms.ToolStripButton()
		Me.AxisY2Button = New System.Windows.Forms.ToolStripButton()
		Me.SeriesDropDownButton = New System.Windows.Forms.ToolStripDropDownButton()
		Me.SecondaryToolStrip = New System.Windows.Forms.ToolStrip()
		Me.PreviewButton = New System.Windows.Forms.ToolStripButton()
		Me.PrintSetupButton = New System.Windows.Forms.ToolStripButton()
		Me.PrintButton = New System.Windows.Forms.ToolStripButton()
		Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.SaveEmfButton = New System.Windows.Forms.ToolStripButton()
		Me.SaveRasterButton = New System.Windows.Forms.ToolStripButton()
		Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.CloseButton = New System.Windows.Forms.ToolStripButton()
		Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
		Me.HelpButton = New System.Windows.Forms.ToolStripButton()
		Me.HelpProvider = New System.Windows.Forms.HelpProvider()
		Me.MainToolStripContainer.BottomToolStripPanel.SuspendLayout()
		Me.MainToolStripContainer.ContentPanel.SuspendLayout()
		Me.MainToolStripContainer.RightToolStripPanel.SuspendLayout()
		Me.MainToolStripContainer.TopToolStripPanel.SuspendLayout()
		Me.MainToolStripContainer.SuspendLayout()
		Me.BottomStatusStrip.SuspendLayout()
		Me.SideToolStrip.SuspendLayout()
		Me.SecondaryToolStrip.SuspendLayout()
		Me.SuspendLayout()
		'
		'PanelGrafico
		'
		Me.PanelGrafico.Dock = System.Windows.Forms.DockStyle.Fill
		Me.PanelGrafico.Location = New System.Drawing.Point(5, 5)
		Me.PanelGrafico.Name = "PanelGrafico"
		Me.PanelGrafico.Size = New System.Drawing.Size(590, 397)
		Me.PanelGrafico.TabIndex = 1
		'
		'MainToolStripContainer
		'
		'
		'MainToolStripContainer.BottomToolStripPanel
		'
		Me.MainToolStripContainer.BottomToolStripPanel.Controls.Add(Me.BottomStatusStrip)
		'
		'MainToolStripContainer.ContentPanel
		'
		Me.MainToolStripContainer.ContentPanel.Controls.Add(Me.PanelGrafico)
		Me.MainToolStripContainer.ContentPanel.Padding = New System.Windows.Forms.Padding(5)
		Me.MainToolStripContainer.ContentPanel.Size = New System.Drawing.Size(600, 407)
		Me.MainToolStripContainer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.MainToolStripContainer.Location = New System.Drawing.Point(0, 0)
		Me.MainToolStripContainer.Name = "ToolStripContainer1"
		'
		'MainToolStripContainer.RightToolStripPanel
		'
		Me.MainToolStripContainer.RightToolStripPanel.Controls.Add(Me.SideToolStrip)
		Me.MainToolStripContainer.Size = New System.Drawing.Size(632, 454)
		Me.MainToolStripContainer.TabIndex = 1
		Me.MainToolStripContainer.Text = "ToolStripContainer1"
		'
		'MainToolStripContainer.TopToolStripPanel
		'
		Me.MainToolStripContainer.TopToolStripPanel.Controls.Add(Me.SecondaryToolStrip)
		'
		'BottomStatusStrip
		'
		Me.BottomStatusStrip.Dock = System.Windows.Forms.DockStyle.None
		Me.BottomStatusStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CoordinateLabel, Me.DescriptionLabel})
		Me.BottomStatusStrip.Location = New System.Drawing.Point(0, 0)
		Me.BottomStatusStrip.Name = "StatusStrip1"
		Me.BottomStatusStrip.Size = New System.Drawing.Size(632, 22)
		Me.BottomStatusStrip.TabIndex = 0
		'
		'CoordinateLabel
		'
		Me.CoordinateLabel.Image = My.Resources.Resources.BitmapResource08
		Me.CoordinateLabel.Name = "ToolStripStatusLabel1"
		Me.CoordinateLabel.Size = New System.Drawing.Size(16, 17)
		'
		'DescriptionLabel
		'
		Me.DescriptionLabel.Image = My.Resources.Resources.BitmapResource11
		Me.DescriptionLabel.Name = "ToolStripStatusLabel2"
		Me.DescriptionLabel.Size = New System.Drawing.Size(16, 17)
		Me.DescriptionLabel.Visible = False
		'
		'SideToolStrip
		'
		Me.SideToolStrip.Dock = System.Windows.Forms.DockStyle.None
		Me.SideToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GraphPropertiesButton, Me.SecondSeparator, Me.LegendButton, Me.AxisXButton, Me.AxisYButton, Me.AxisY2Button, Me.SeriesDropDownButton})
		Me.SideToolStrip.Location = New System.Drawing.Point(0, 3)
		Me.SideToolStrip.Name = "ToolStrip1"
		Me.SideToolStrip.Size = New System.Drawing.Size(32, 174)
		Me.SideToolStrip.TabIndex = 0
		'
		'GraphPropertiesButton
		'
		Me.GraphPropertiesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.GraphPropertiesButton.Image = My.Resources.Resources.BitmapResource13
		Me.GraphPropertiesButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.GraphPropertiesButton.Name = "ToolStripButtonProprietàGrafico"
		Me.GraphPropertiesButton.Size = New System.Drawing.Size(28, 20)
		Me.GraphPropertiesButton.Text = StringLookup.yu(4617)
		Me.GraphPropertiesButton.ToolTipText = StringLookup.yu(4634)
		'
		'SecondSeparator
		'
		Me.SecondSeparator.Name = "ToolStripSeparator2"
		Me.SecondSeparator.Size = New System.Drawing.Size(28, 6)
		'
		'LegendButton
		'
		Me.LegendButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.LegendButton.Image = My.Resources.Resources.BitmapResource19
		Me.LegendButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.LegendButton.Name = "ToolStripButtonLegenda"
		Me.LegendButton.Size = New System.Drawing.Size(28, 20)
		Me.LegendButton.Text = StringLookup.yu(4617)
		Me.LegendButton.ToolTipText = StringLookup.yu(4319)
		'
		'AxisXButton
		'
		Me.AxisXButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.AxisXButton.Image = CType(resources.GetObject(StringLookup.yu(4696)), System.Drawing.Image)
		Me.AxisXButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.AxisXButton.Name = "ToolStripButtonAsseX"
		Me.AxisXButton.Size = New System.Drawing.Size(30, 20)
		Me.AxisXButton.Text = StringLookup.yu(4617)
		Me.AxisXButton.ToolTipText = StringLookup.yu(4744)
		'
		'AxisYButton
		'
		Me.AxisYButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.AxisYButton.Image = My.Resources.Resources.BitmapResource06
		Me.AxisYButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.AxisYButton.Name = "ToolStripButtonAsseY"
		Me.AxisYButton.Size = New System.Drawing.Size(28, 20)
		Me.AxisYButton.Text = StringLookup.yu(4617)
		Me.AxisYButton.ToolTipText = StringLookup.yu(4795)
		'
		'AxisY2Button
		'
		Me.AxisY2Button.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.AxisY2Button.Image = My.Resources.Resources.BitmapResource07
		Me.AxisY2Button.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.AxisY2Button.Name = "ToolStripButtonAsseY2"
		Me.AxisY2Button.Size = New System.Drawing.Size(28, 20)
		Me.AxisY2Button.Text = StringLookup.yu(4617)
		Me.AxisY2Button.ToolTipText = StringLookup.yu(4848)
		'
		'SeriesDropDownButton
		'
		Me.SeriesDropDownButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SeriesDropDownButton.Image = My.Resources.Resources.BitmapResource25
		Me.SeriesDropDownButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.SeriesDropDownButton.Name = "ToolStripDropDownButtonSerie"
		Me.SeriesDropDownButton.Size = New System.Drawing.Size(28, 20)
		Me.SeriesDropDownButton.Text = StringLookup.yu(4919)
		Me.SeriesDropDownButton.ToolTipText = StringLookup.yu(4944)
		'
		'SecondaryToolStrip
		'
		Me.SecondaryToolStrip.Dock = System.Windows.Forms.DockStyle.None
		Me.SecondaryToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PreviewButton, Me.PrintSetupButton, Me.PrintButton, Me.FirstSeparator, Me.SaveEmfButton, Me.SaveRasterButton, Me.FourthSeparator, Me.CloseButton, Me.ThirdSeparator, Me.HelpButton})
		Me.SecondaryToolStrip.Location = New System.Drawing.Point(3, 0)
		Me.SecondaryToolStrip.Name = "ToolStrip2"
		Me.SecondaryToolStrip.Size = New System.Drawing.Size(224, 25)
		Me.SecondaryToolStrip.TabIndex = 1
		'
		'PreviewButton
		'
		Me.PreviewButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.PreviewButton.Image = My.Resources.Resources.BitmapResource20
		Me.PreviewButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PreviewButton.Name = "ToolStripButtonPreview"
		Me.PreviewButton.Size = New System.Drawing.Size(23, 22)
		Me.PreviewButton.Text = StringLookup.yu(5009)
		Me.PreviewButton.ToolTipText = StringLookup.yu(5026)
		'
		'PrintSetupButton
		'
		Me.PrintSetupButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.PrintSetupButton.Image = My.Resources.Resources.BitmapResource22
		Me.PrintSetupButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PrintSetupButton.Name = "ToolStripButtonPrintSetup"
		Me.PrintSetupButton.Size = New System.Drawing.Size(23, 22)
		Me.PrintSetupButton.Text = StringLookup.yu(4617)
		Me.PrintSetupButton.ToolTipText = StringLookup.yu(5072)
		'
		'PrintButton
		'
		Me.PrintButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.PrintButton.Image = My.Resources.Resources.BitmapResource21
		Me.PrintButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.PrintButton.Name = "ToolStripButtonPrint"
		Me.PrintButton.Size = New System.Drawing.Size(23, 22)
		Me.PrintButton.Text = StringLookup.yu(5009)
		Me.PrintButton.ToolTipText = StringLookup.yu(5108)
		'
		'FirstSeparator
		'
		Me.FirstSeparator.Name = "ToolStripSeparator1"
		Me.FirstSeparator.Size = New System.Drawing.Size(6, 25)
		'
		'SaveEmfButton
		'
		Me.SaveEmfButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SaveEmfButton.Image = My.Resources.Resources.BitmapResource23
		Me.SaveEmfButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.SaveEmfButton.Name = "ToolStripButtonSaveEmf"
		Me.SaveEmfButton.Size = New System.Drawing.Size(23, 22)
		Me.SaveEmfButton.Text = StringLookup.yu(5158)
		Me.SaveEmfButton.ToolTipText = StringLookup.yu(5175)
		'
		'SaveRasterButton
		'
		Me.SaveRasterButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.SaveRasterButton.Image = My.Resources.Resources.BitmapResource24
		Me.SaveRasterButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.SaveRasterButton.Name = "ToolStripButtonSaveRaster"
		Me.SaveRasterButton.Size = New System.Drawing.Size(23, 22)
		Me.SaveRasterButton.Text = StringLookup.yu(5237)
		Me.SaveRasterButton.ToolTipText = StringLookup.yu(5254)
		'
		'FourthSeparator
		'
		Me.FourthSeparator.Name = "ToolStripSeparator4"
		Me.FourthSeparator.Size = New System.Drawing.Size(6, 25)
		'
		'CloseButton
		'
		Me.CloseButton.Image = My.Resources.Resources.BitmapResource15
		Me.CloseButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.CloseButton.Name = "ToolStripButtonClose"
		Me.CloseButton.Size = New System.Drawing.Size(56, 22)
		Me.CloseButton.Text = StringLookup.yu(4386)
		Me.CloseButton.ToolTipText = StringLookup.yu(5322)
		'
		'ThirdSeparator
		'
		Me.ThirdSeparator.Name = "ToolStripSeparator3"
		Me.ThirdSeparator.Size = New System.Drawing.Size(6, 25)
		'
		'HelpButton
		'
		Me.HelpButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
		Me.HelpButton.Image = My.Resources.Resources.BitmapResource18
		Me.HelpButton.ImageTransparentColor = System.Drawing.Color.Magenta
		Me.HelpButton.Name = "HelpToolStripButton"
		Me.HelpButton.Size = New System.Drawing.Size(23, 22)
		Me.HelpButton.Text = StringLookup.yu(4617)
		Me.HelpButton.ToolTipText = StringLookup.yu(5386)
		'
		'FormGrafico
		'
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
		Me.ClientSize = New System.Drawing.Size(632, 454)
		Me.ControlBox = False
		Me.Controls.Add(Me.MainToolStripContainer)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
		Me.Name = "FormGrafico"
		Me.ShowInTaskbar = False
		Me.Text = StringLookup.yu(5413)
		Me.MainToolStripContainer.BottomToolStripPanel.ResumeLayout(False)
		Me.MainToolStripContainer.BottomToolStripPanel.PerformLayout()
		Me.MainToolStripContainer.ContentPanel.ResumeLayout(False)
		Me.MainToolStripContainer.RightToolStripPanel.ResumeLayout(False)
		Me.MainToolStripContainer.RightToolStripPanel.PerformLayout()
		Me.MainToolStripContainer.TopToolStripPanel.ResumeLayout(False)
		Me.MainToolStripContainer.TopToolStripPanel.PerformLayout()
		Me.MainToolStripContainer.ResumeLayout(False)
		Me.MainToolStripContainer.PerformLayout()
		Me.BottomStatusStrip.ResumeLayout(False)
		Me.BottomStatusStrip.PerformLayout()
		Me.SideToolStrip.ResumeLayout(False)
		Me.SideToolStrip.PerformLayout()
		Me.SecondaryToolStrip.ResumeLayout(False)
		Me.SecondaryToolStrip.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents MainToolStripContainer As System.Windows.Forms.ToolStripContainer
	Friend WithEvents BottomStatusStrip As System.Windows.Forms.StatusStrip
	Public WithEvents PanelGrafico As System.Windows.Forms.Panel
	Friend WithEvents SideToolStrip As System.Windows.Forms.ToolStrip
	Friend WithEvents GraphPropertiesButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents CoordinateLabel As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents DescriptionLabel As System.Windows.Forms.ToolStripStatusLabel
	Friend WithEvents LegendButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents AxisXButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents AxisYButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents AxisY2Button As System.Windows.Forms.ToolStripButton
	Friend WithEvents SeriesDropDownButton As System.Windows.Forms.ToolStripDropDownButton
	Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SecondaryToolStrip As System.Windows.Forms.ToolStrip
	Friend WithEvents PreviewButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents PrintSetupButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents PrintButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents SaveEmfButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents SaveRasterButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
	Friend WithEvents CloseButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
	Friend Shadows WithEvents HelpButton As System.Windows.Forms.ToolStripButton
	Friend WithEvents HelpProvider As System.Windows.Forms.HelpProvider

End Class
End Namespace
