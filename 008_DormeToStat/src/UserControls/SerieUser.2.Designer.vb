Namespace UserControls
Partial Class SerieUser
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents MainLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents SerieListBox As System.Windows.Forms.ListBox
    Friend WithEvents NavigationBar As System.Windows.Forms.BindingNavigator
    Friend WithEvents PositionLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents MoveFirstButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MovePreviousButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PositionTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MoveNextButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents MoveLastButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents DeleteButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CancelButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents RefreshButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SerieBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents DetailsLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents FirstDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SecondDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FirstDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SecondDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ThirdDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents FourthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FifthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FourthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SixthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents FifthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhDetailLabel As System.Windows.Forms.Label
    Friend WithEvents EighthDetailLabel As System.Windows.Forms.Label
    Friend WithEvents SixthDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SeventhDetailTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ConfirmButton As System.Windows.Forms.Button
    Friend WithEvents ExportButton As System.Windows.Forms.Button
    Friend WithEvents PrintButton As System.Windows.Forms.Button
    Friend WithEvents ImportButton As System.Windows.Forms.Button
    Friend WithEvents CloseButton As System.Windows.Forms.Button
End Class
End Namespace
