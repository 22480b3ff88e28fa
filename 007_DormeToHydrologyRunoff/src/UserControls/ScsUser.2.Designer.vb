Namespace UserControls
Partial Class ScsUser
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents bsh As System.Windows.Forms.Button
    Friend WithEvents bsi As System.Windows.Forms.Label
    Friend WithEvents bsj As System.Windows.Forms.TextBox
    Friend WithEvents bsk As System.Windows.Forms.Button
    Friend WithEvents bsl As System.Windows.Forms.Label
    Friend WithEvents bsm As System.Windows.Forms.TextBox
    Friend WithEvents bsn As System.Windows.Forms.Button
    Friend WithEvents bso As System.Windows.Forms.Label
    Friend WithEvents bsp As System.Windows.Forms.TextBox
    Friend WithEvents bsq As System.Windows.Forms.Button
    Friend WithEvents bsr As System.Windows.Forms.Label
    Friend WithEvents bss As System.Windows.Forms.TextBox
    Friend WithEvents bst As System.Windows.Forms.Button
    Friend WithEvents bsu As System.Windows.Forms.ToolTip
    Friend WithEvents bsv As DormeTo.Hydrology.Runoff.UserControls.DescrUser
    Friend WithEvents bsw As System.Windows.Forms.Label
    Friend WithEvents bsx As System.Windows.Forms.TextBox
    Friend WithEvents bsy As System.Windows.Forms.Button
    Friend WithEvents bsz As System.Windows.Forms.Label
    Friend WithEvents bta As System.Windows.Forms.TextBox
    Friend WithEvents btb As System.Windows.Forms.Button
    Friend WithEvents btc As System.Windows.Forms.ToolStrip
    Friend WithEvents btd As System.Windows.Forms.ToolStripLabel
    Friend WithEvents bte As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents btf As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btg As System.Windows.Forms.ToolStripButton
    Friend WithEvents bth As System.Windows.Forms.ToolStripButton
    Friend WithEvents bti As System.Windows.Forms.ToolStripButton
    Friend WithEvents btj As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btk As System.Windows.Forms.ToolStripButton

End Class
End Namespace
