Namespace UserControls
Partial Class PluvUser
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents bot As System.Windows.Forms.GroupBox
    Friend WithEvents bou As System.Windows.Forms.Label
    Friend WithEvents bov As System.Windows.Forms.RadioButton
    Friend WithEvents bow As System.Windows.Forms.RadioButton
    Friend WithEvents box As System.Windows.Forms.Label
    Friend WithEvents boy As System.Windows.Forms.ComboBox
    Friend WithEvents boz As System.Windows.Forms.Label
    Friend WithEvents bpa As System.Windows.Forms.ComboBox
    Friend WithEvents bpb As System.Windows.Forms.Label
    Friend WithEvents bpc As System.Windows.Forms.Label
    Friend WithEvents bpd As System.Windows.Forms.TextBox
    Friend WithEvents bpe As System.Windows.Forms.TrackBar
    Friend WithEvents bpf As System.Windows.Forms.ErrorProvider
    Friend WithEvents bpg As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bph As System.Windows.Forms.StatusStrip
    Friend WithEvents bpi As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents bpj As System.Windows.Forms.GroupBox
    Friend WithEvents bpk As System.Windows.Forms.Label
    Friend WithEvents bpl As System.Windows.Forms.Panel
    Friend WithEvents bpm As System.Windows.Forms.Button
    Friend WithEvents bpn As System.Windows.Forms.Panel
    Friend WithEvents bpo As System.Windows.Forms.ListView
    Friend WithEvents bpp As System.Windows.Forms.ColumnHeader
    Friend WithEvents bpq As System.Windows.Forms.ColumnHeader
    Friend WithEvents bpr As System.Windows.Forms.ColumnHeader
    Friend WithEvents bps As System.Windows.Forms.ColumnHeader
    Friend WithEvents bpt As System.Windows.Forms.Label
    Friend WithEvents bpu As System.Windows.Forms.TextBox
    Friend WithEvents bpv As System.Windows.Forms.Panel
    Friend WithEvents bpw As System.Windows.Forms.NumericUpDown
    Friend WithEvents bpx As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents bpy As System.Windows.Forms.Label
    Friend WithEvents bpz As System.Windows.Forms.TextBox
    Friend WithEvents bqa As System.Windows.Forms.TextBox
    Friend WithEvents bqb As System.Windows.Forms.Button
    Friend WithEvents bqc As System.Windows.Forms.Label
    Friend WithEvents bqd As System.Windows.Forms.Label
    Friend WithEvents bqe As System.Windows.Forms.ToolTip
    Friend WithEvents bqf As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents bqg As System.Windows.Forms.ToolStrip
    Friend WithEvents bqh As System.Windows.Forms.ToolStripLabel
End Class
End Namespace
