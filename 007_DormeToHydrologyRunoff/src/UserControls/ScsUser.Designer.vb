Namespace UserControls
Partial Class ScsUser
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents tlpMain As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblName As System.Windows.Forms.Label
    Friend WithEvents lblFile As System.Windows.Forms.Label
    Friend WithEvents pnlFile As System.Windows.Forms.Panel
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Friend WithEvents txtFile As System.Windows.Forms.TextBox
    Friend WithEvents stsStatus As System.Windows.Forms.StatusStrip
    Friend WithEvents errProvider As System.Windows.Forms.ErrorProvider
    Friend WithEvents lblValue1 As System.Windows.Forms.Label
    Friend WithEvents nudValue1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblValue2 As System.Windows.Forms.Label
    Friend WithEvents nudValue2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFile2 As System.Windows.Forms.Label
    Friend WithEvents pnlFile2 As System.Windows.Forms.Panel
    Friend WithEvents btnBrowse2 As System.Windows.Forms.Button
    Friend WithEvents txtFile2 As System.Windows.Forms.TextBox
    Friend WithEvents lblValue3 As System.Windows.Forms.Label
    Friend WithEvents nudValue3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lvwResults As System.Windows.Forms.ListView
    Friend WithEvents colHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents colHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents tlpDetails As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblDetail1 As System.Windows.Forms.Label
    Friend WithEvents lblDetail2 As System.Windows.Forms.Label
    Friend WithEvents txtDetail1 As System.Windows.Forms.TextBox
    Friend WithEvents btnDetail1 As System.Windows.Forms.Button
    Friend WithEvents lblDetail3 As System.Windows.Forms.Label
    Friend WithEvents txtDetail3 As System.Windows.Forms.TextBox
    Friend WithEvents lblDetail4 As System.Windows.Forms.Label
    Friend WithEvents txtDetail4 As System.Windows.Forms.TextBox
    Friend WithEvents btnDetail4 As System.Windows.Forms.Button
End Class
End Namespace
