<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class MainForm
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ToolStrip1 = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonCerca = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFiltri = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonDeseleziona = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonProcedi = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonStatDati = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRegistrazione = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonRimuoviCredenziali = New System.Windows.Forms.ToolStripButton()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabelUtente = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelCrediti = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelSelezione = New System.Windows.Forms.ToolStripStatusLabel()
        Me.GMapControl1 = New GMap.NET.WindowsForms.GMapControl()
        Me.ToolStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolStrip1
        '
        Me.ToolStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonCerca, Me.ToolStripButtonFiltri, Me.ToolStripButtonDeseleziona, Me.ToolStripButtonProcedi, Me.ToolStripSeparator1, Me.ToolStripButtonStatDati, Me.ToolStripButtonRegistrazione, Me.ToolStripButtonRimuoviCredenziali})
        Me.ToolStrip1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStrip1.Name = "ToolStrip1"
        Me.ToolStrip1.Size = New System.Drawing.Size(784, 25)
        Me.ToolStrip1.TabIndex = 0
        '
        'ToolStripButtonCerca
        '
        Me.ToolStripButtonCerca.Image = Global.AlroNix.HydroService.My.Resources.Resources.find
        Me.ToolStripButtonCerca.Name = "ToolStripButtonCerca"
        Me.ToolStripButtonCerca.Text = "Cerca"
        Me.ToolStripButtonCerca.ToolTipText = "Cerca le stazioni più vicine al punto di interesse"
        '
        'ToolStripButtonFiltri
        '
        Me.ToolStripButtonFiltri.Image = Global.AlroNix.HydroService.My.Resources.Resources.funnel
        Me.ToolStripButtonFiltri.Name = "ToolStripButtonFiltri"
        Me.ToolStripButtonFiltri.Text = "Filtri"
        '
        'ToolStripButtonDeseleziona
        '
        Me.ToolStripButtonDeseleziona.Image = Global.AlroNix.HydroService.My.Resources.Resources.delete2
        Me.ToolStripButtonDeseleziona.Name = "ToolStripButtonDeseleziona"
        Me.ToolStripButtonDeseleziona.Text = "Deseleziona"
        '
        'ToolStripButtonProcedi
        '
        Me.ToolStripButtonProcedi.Enabled = False
        Me.ToolStripButtonProcedi.Image = Global.AlroNix.HydroService.My.Resources.Resources.currency_euro
        Me.ToolStripButtonProcedi.Name = "ToolStripButtonProcedi"
        Me.ToolStripButtonProcedi.Text = "Procedi"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        '
        'ToolStripButtonStatDati
        '
        Me.ToolStripButtonStatDati.Image = Global.AlroNix.HydroService.My.Resources.Resources.environment_information
        Me.ToolStripButtonStatDati.Name = "ToolStripButtonStatDati"
        Me.ToolStripButtonStatDati.Text = "Dati disponibili"
        '
        'ToolStripButtonRegistrazione
        '
        Me.ToolStripButtonRegistrazione.Image = Global.AlroNix.HydroService.My.Resources.Resources.user1
        Me.ToolStripButtonRegistrazione.Name = "ToolStripButtonRegistrazione"
        Me.ToolStripButtonRegistrazione.Text = "Registrazione"
        '
        'ToolStripButtonRimuoviCredenziali
        '
        Me.ToolStripButtonRimuoviCredenziali.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonRimuoviCredenziali.Image = Global.AlroNix.HydroService.My.Resources.Resources.user1_delete
        Me.ToolStripButtonRimuoviCredenziali.Name = "ToolStripButtonRimuoviCredenziali"
        Me.ToolStripButtonRimuoviCredenziali.ToolTipText = "Rimuovi le credenziali salvate"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelUtente, Me.ToolStripStatusLabelCrediti, Me.ToolStripStatusLabelSelezione})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 539)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(784, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'ToolStripStatusLabelUtente
        '
        Me.ToolStripStatusLabelUtente.Name = "ToolStripStatusLabelUtente"
        '
        'ToolStripStatusLabelCrediti
        '
        Me.ToolStripStatusLabelCrediti.Image = Global.AlroNix.HydroService.My.Resources.Resources.currency_euro
        Me.ToolStripStatusLabelCrediti.Name = "ToolStripStatusLabelCrediti"
        '
        'ToolStripStatusLabelSelezione
        '
        Me.ToolStripStatusLabelSelezione.Image = Global.AlroNix.HydroService.My.Resources.Resources.bullet_green_24
        Me.ToolStripStatusLabelSelezione.Name = "ToolStripStatusLabelSelezione"
        '
        'GMapControl1
        '
        Me.GMapControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GMapControl1.Location = New System.Drawing.Point(0, 25)
        Me.GMapControl1.Name = "GMapControl1"
        Me.GMapControl1.Size = New System.Drawing.Size(784, 514)
        Me.GMapControl1.TabIndex = 2
        Me.GMapControl1.Zoom = 7.0R
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(784, 561)
        Me.Controls.Add(Me.GMapControl1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ToolStrip1)
        Me.Icon = Global.AlroNix.HydroService.My.Resources.Resources.pin_blue1
        Me.Name = "MainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Ricerca stazioni di misura"
        Me.ToolStrip1.ResumeLayout(False)
        Me.ToolStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonCerca As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFiltri As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonDeseleziona As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonProcedi As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonStatDati As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRegistrazione As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonRimuoviCredenziali As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelUtente As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelCrediti As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelSelezione As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents GMapControl1 As GMap.NET.WindowsForms.GMapControl
End Class
