Namespace Dialogs
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGeneratedAttribute()> _
Partial Class RgnManager
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RgnManager))
        Me.ZoneListView = New System.Windows.Forms.ListView()
        Me.IconList = New System.Windows.Forms.ImageList(Me.components)
        Me.ButtonLayoutPanel = New System.Windows.Forms.TableLayoutPanel()
        Me.AddZonaButton = New System.Windows.Forms.Button()
        Me.DelZonaButton = New System.Windows.Forms.Button()
        Me.EditZonaButton = New System.Windows.Forms.Button()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.OkButton = New System.Windows.Forms.Button()
        Me.CancelButton = New System.Windows.Forms.Button()
        Me.ButtonLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ZoneListView
        '
        Me.ZoneListView.LargeImageList = Me.IconList
        Me.ZoneListView.Location = New System.Drawing.Point(12, 25)
        Me.ZoneListView.Name = "ListView1"
        Me.ZoneListView.Size = New System.Drawing.Size(441, 251)
        Me.ZoneListView.TabIndex = 1
        Me.ZoneListView.UseCompatibleStateImageBehavior = False
        '
        'IconList
        '
        Me.IconList.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.IconList.TransparentColor = System.Drawing.Color.Transparent
        Me.IconList.Images.SetKeyName(0, "img095.png")
        '
        'ButtonLayoutPanel
        '
        Me.ButtonLayoutPanel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonLayoutPanel.ColumnCount = 3
        Me.ButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.ButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 34.0!))
        Me.ButtonLayoutPanel.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 33.0!))
        Me.ButtonLayoutPanel.Controls.Add(Me.AddZonaButton, 0, 0)
        Me.ButtonLayoutPanel.Controls.Add(Me.DelZonaButton, 1, 0)
        Me.ButtonLayoutPanel.Controls.Add(Me.EditZonaButton, 2, 0)
        Me.ButtonLayoutPanel.Location = New System.Drawing.Point(12, 282)
        Me.ButtonLayoutPanel.Name = "TableLayoutPanel2"
        Me.ButtonLayoutPanel.RowCount = 1
        Me.ButtonLayoutPanel.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.ButtonLayoutPanel.Size = New System.Drawing.Size(236, 100)
        Me.ButtonLayoutPanel.TabIndex = 53
        '
        'AddZonaButton
        '
        Me.AddZonaButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.AddZonaButton.Image = My.Resources.Resources.ImageNine
        Me.AddZonaButton.Location = New System.Drawing.Point(3, 11)
        Me.AddZonaButton.Name = "AddZonaButton"
        Me.AddZonaButton.Size = New System.Drawing.Size(71, 78)
        Me.AddZonaButton.TabIndex = 51
        Me.AddZonaButton.Text = "Aggiungi"
        Me.AddZonaButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.AddZonaButton.UseVisualStyleBackColor = True
        '
        'DelZonaButton
        '
        Me.DelZonaButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.DelZonaButton.Image = My.Resources.Resources.ImageTwo
        Me.DelZonaButton.Location = New System.Drawing.Point(81, 11)
        Me.DelZonaButton.Name = "DelZonaButton"
        Me.DelZonaButton.Size = New System.Drawing.Size(71, 78)
        Me.DelZonaButton.TabIndex = 51
        Me.DelZonaButton.Text = "Elimina"
        Me.DelZonaButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.DelZonaButton.UseVisualStyleBackColor = True
        '
        'EditZonaButton
        '
        Me.EditZonaButton.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.EditZonaButton.Image = My.Resources.Resources.ImageFive
        Me.EditZonaButton.Location = New System.Drawing.Point(161, 11)
        Me.EditZonaButton.Name = "EditZonaButton"
        Me.EditZonaButton.Size = New System.Drawing.Size(71, 78)
        Me.EditZonaButton.TabIndex = 51
        Me.EditZonaButton.Text = "Modifica"
        Me.EditZonaButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        Me.EditZonaButton.UseVisualStyleBackColor = True
        '
        'InfoLabel
        '
        Me.InfoLabel.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InfoLabel.ForeColor = System.Drawing.Color.DarkBlue
        Me.InfoLabel.Location = New System.Drawing.Point(12, 7)
        Me.InfoLabel.Name = "Label1"
        Me.InfoLabel.Size = New System.Drawing.Size(143, 13)
        Me.InfoLabel.TabIndex = 54
        Me.InfoLabel.Text = "Elenco delle Definizioni"
        '
        'OkButton
        '
        Me.OkButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OkButton.Image = My.Resources.Resources.ImageSeven
        Me.OkButton.Location = New System.Drawing.Point(382, 293)
        Me.OkButton.Name = "OK_Button"
        Me.OkButton.Size = New System.Drawing.Size(71, 78)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "Chiudi"
        Me.OkButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.CancelButton.Image = My.Resources.Resources.ImageSix
        Me.CancelButton.Location = New System.Drawing.Point(305, 293)
        Me.CancelButton.Name = "CancelButton1"
        Me.CancelButton.Size = New System.Drawing.Size(71, 78)
        Me.CancelButton.TabIndex = 0
        Me.CancelButton.Text = "Esporta"
        Me.CancelButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'RgnManager
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(465, 394)
        Me.Controls.Add(Me.ZoneListView)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.ButtonLayoutPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RgnManager"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Gestione dati"
        Me.ButtonLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ZoneListView As System.Windows.Forms.ListView
    Friend WithEvents IconList As System.Windows.Forms.ImageList
    Friend WithEvents ButtonLayoutPanel As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents AddZonaButton As System.Windows.Forms.Button
    Friend WithEvents DelZonaButton As System.Windows.Forms.Button
    Friend WithEvents EditZonaButton As System.Windows.Forms.Button
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend Shadows WithEvents CancelButton As System.Windows.Forms.Button
End Class
End Namespace
