Namespace Dialogs
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Class Filtri
        Inherits System.Windows.Forms.Form

        'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        'Non modificarla mediante l'editor del codice.
        <System.Diagnostics.DebuggerStepThrough()> _
        Private Sub InitializeComponent()
            Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Filtri))
            Me.NumericUpDownNumStazioni = New System.Windows.Forms.NumericUpDown()
            Me.Label1 = New System.Windows.Forms.Label()
            Me.CheckBoxCondDimMinima = New System.Windows.Forms.CheckBox()
            Me.Label2 = New System.Windows.Forms.Label()
            Me.Label3 = New System.Windows.Forms.Label()
            Me.NumericUpDownDimMinima = New System.Windows.Forms.NumericUpDown()
            Me.CheckBoxCondDimMinimaSerieBrevi = New System.Windows.Forms.CheckBox()
            Me.CheckBoxCondQuota = New System.Windows.Forms.CheckBox()
            Me.Label4 = New System.Windows.Forms.Label()
            Me.NumericUpDownDiffQuota = New System.Windows.Forms.NumericUpDown()
            Me.Label5 = New System.Windows.Forms.Label()
            Me.TextBoxQuota = New System.Windows.Forms.TextBox()
            Me.CheckBoxEscludiPluviometri = New System.Windows.Forms.CheckBox()
            Me.Label6 = New System.Windows.Forms.Label()
            Me.Button1 = New System.Windows.Forms.Button()
            Me.Button2 = New System.Windows.Forms.Button()
            Me.CheckBoxEscludiSenzaDati = New System.Windows.Forms.CheckBox()
            Me.CheckBoxEscludiSenza124ore = New System.Windows.Forms.CheckBox()
            CType(Me.NumericUpDownNumStazioni, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NumericUpDownDimMinima, System.ComponentModel.ISupportInitialize).BeginInit()
            CType(Me.NumericUpDownDiffQuota, System.ComponentModel.ISupportInitialize).BeginInit()
            Me.SuspendLayout()
            '
            'NumericUpDownNumStazioni
            '
            Me.NumericUpDownNumStazioni.Location = New System.Drawing.Point(217, 42)
            Me.NumericUpDownNumStazioni.Maximum = New Decimal(New Integer() {20, 0, 0, 0})
            Me.NumericUpDownNumStazioni.Name = "NumericUpDownNumStazioni"
            Me.NumericUpDownNumStazioni.Size = New System.Drawing.Size(53, 20)
            Me.NumericUpDownNumStazioni.TabIndex = 0
            Me.NumericUpDownNumStazioni.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownNumStazioni.Value = New Decimal(New Integer() {1, 0, 0, 0})
            '
            'Label1
            '
            Me.Label1.AutoSize = True
            Me.Label1.Location = New System.Drawing.Point(12, 44)
            Me.Label1.Name = "Label1"
            Me.Label1.Size = New System.Drawing.Size(157, 13)
            Me.Label1.TabIndex = 1
            Me.Label1.Text = "Numero stazioni da visualizzare:"
            '
            'CheckBoxCondDimMinima
            '
            Me.CheckBoxCondDimMinima.AutoSize = True
            Me.CheckBoxCondDimMinima.Location = New System.Drawing.Point(15, 189)
            Me.CheckBoxCondDimMinima.Name = "CheckBoxCondDimMinima"
            Me.CheckBoxCondDimMinima.Size = New System.Drawing.Size(200, 17)
            Me.CheckBoxCondDimMinima.TabIndex = 2
            Me.CheckBoxCondDimMinima.Text = "Dimensione serie di dati delle stazioni"
            Me.CheckBoxCondDimMinima.UseVisualStyleBackColor = True
            '
            'Label2
            '
            Me.Label2.AutoSize = True
            Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
            Me.Label2.ForeColor = System.Drawing.Color.Firebrick
            Me.Label2.Location = New System.Drawing.Point(12, 79)
            Me.Label2.Name = "Label2"
            Me.Label2.Size = New System.Drawing.Size(69, 13)
            Me.Label2.TabIndex = 3
            Me.Label2.Text = "Condizioni:"
            '
            'Label3
            '
            Me.Label3.AutoSize = True
            Me.Label3.Location = New System.Drawing.Point(36, 214)
            Me.Label3.Name = "Label3"
            Me.Label3.Size = New System.Drawing.Size(100, 13)
            Me.Label3.TabIndex = 1
            Me.Label3.Text = "Dimensione minima:"
            '
            'NumericUpDownDimMinima
            '
            Me.NumericUpDownDimMinima.Increment = New Decimal(New Integer() {5, 0, 0, 0})
            Me.NumericUpDownDimMinima.Location = New System.Drawing.Point(217, 212)
            Me.NumericUpDownDimMinima.Name = "NumericUpDownDimMinima"
            Me.NumericUpDownDimMinima.Size = New System.Drawing.Size(53, 20)
            Me.NumericUpDownDimMinima.TabIndex = 0
            Me.NumericUpDownDimMinima.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownDimMinima.Value = New Decimal(New Integer() {20, 0, 0, 0})
            '
            'CheckBoxCondDimMinimaSerieBrevi
            '
            Me.CheckBoxCondDimMinimaSerieBrevi.AutoSize = True
            Me.CheckBoxCondDimMinimaSerieBrevi.Location = New System.Drawing.Point(39, 236)
            Me.CheckBoxCondDimMinimaSerieBrevi.Name = "CheckBoxCondDimMinimaSerieBrevi"
            Me.CheckBoxCondDimMinimaSerieBrevi.Size = New System.Drawing.Size(232, 17)
            Me.CheckBoxCondDimMinimaSerieBrevi.TabIndex = 2
            Me.CheckBoxCondDimMinimaSerieBrevi.Text = "Condizione valida anche per le serie < 1 ora"
            Me.CheckBoxCondDimMinimaSerieBrevi.UseVisualStyleBackColor = True
            '
            'CheckBoxCondQuota
            '
            Me.CheckBoxCondQuota.AutoSize = True
            Me.CheckBoxCondQuota.Location = New System.Drawing.Point(15, 279)
            Me.CheckBoxCondQuota.Name = "CheckBoxCondQuota"
            Me.CheckBoxCondQuota.Size = New System.Drawing.Size(118, 17)
            Me.CheckBoxCondQuota.TabIndex = 2
            Me.CheckBoxCondQuota.Text = "Quota delle stazioni"
            Me.CheckBoxCondQuota.UseVisualStyleBackColor = True
            '
            'Label4
            '
            Me.Label4.AutoSize = True
            Me.Label4.Location = New System.Drawing.Point(36, 307)
            Me.Label4.Name = "Label4"
            Me.Label4.Size = New System.Drawing.Size(108, 13)
            Me.Label4.TabIndex = 1
            Me.Label4.Text = "Differenza di +/- metri"
            '
            'NumericUpDownDiffQuota
            '
            Me.NumericUpDownDiffQuota.Increment = New Decimal(New Integer() {10, 0, 0, 0})
            Me.NumericUpDownDiffQuota.Location = New System.Drawing.Point(217, 305)
            Me.NumericUpDownDiffQuota.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
            Me.NumericUpDownDiffQuota.Name = "NumericUpDownDiffQuota"
            Me.NumericUpDownDiffQuota.Size = New System.Drawing.Size(53, 20)
            Me.NumericUpDownDiffQuota.TabIndex = 0
            Me.NumericUpDownDiffQuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
            Me.NumericUpDownDiffQuota.Value = New Decimal(New Integer() {20, 0, 0, 0})
            '
            'Label5
            '
            Me.Label5.AutoSize = True
            Me.Label5.Location = New System.Drawing.Point(36, 335)
            Me.Label5.Name = "Label5"
            Me.Label5.Size = New System.Drawing.Size(98, 13)
            Me.Label5.TabIndex = 1
            Me.Label5.Text = "Rispetto alla quota:"
            '
            'TextBoxQuota
            '
            Me.TextBoxQuota.Location = New System.Drawing.Point(216, 331)
            Me.TextBoxQuota.Name = "TextBoxQuota"
            Me.TextBoxQuota.Size = New System.Drawing.Size(54, 20)
            Me.TextBoxQuota.TabIndex = 4
            Me.TextBoxQuota.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
            '
            'CheckBoxEscludiPluviometri
            '
            Me.CheckBoxEscludiPluviometri.AutoSize = True
            Me.CheckBoxEscludiPluviometri.Location = New System.Drawing.Point(15, 147)
            Me.CheckBoxEscludiPluviometri.Name = "CheckBoxEscludiPluviometri"
            Me.CheckBoxEscludiPluviometri.Size = New System.Drawing.Size(178, 17)
            Me.CheckBoxEscludiPluviometri.TabIndex = 2
            Me.CheckBoxEscludiPluviometri.Text = "Escludi i pluviometri dalla ricerca"
            Me.CheckBoxEscludiPluviometri.UseVisualStyleBackColor = True
            '
            'Label6
            '
            Me.Label6.Location = New System.Drawing.Point(12, 9)
            Me.Label6.Name = "Label6"
            Me.Label6.Size = New System.Drawing.Size(258, 30)
            Me.Label6.TabIndex = 1
            Me.Label6.Text = "Mostra le stazioni più vicine al punto di interesse selezionato."
            '
            'Button1
            '
            Me.Button1.Location = New System.Drawing.Point(183, 375)
            Me.Button1.Name = "Button1"
            Me.Button1.Size = New System.Drawing.Size(87, 23)
            Me.Button1.TabIndex = 5
            Me.Button1.Text = "Chiudi"
            Me.Button1.UseVisualStyleBackColor = True
            '
            'Button2
            '
            Me.Button2.Location = New System.Drawing.Point(90, 375)
            Me.Button2.Name = "Button2"
            Me.Button2.Size = New System.Drawing.Size(87, 23)
            Me.Button2.TabIndex = 5
            Me.Button2.Text = "Applica"
            Me.Button2.UseVisualStyleBackColor = True
            '
            'CheckBoxEscludiSenzaDati
            '
            Me.CheckBoxEscludiSenzaDati.AutoSize = True
            Me.CheckBoxEscludiSenzaDati.Location = New System.Drawing.Point(15, 101)
            Me.CheckBoxEscludiSenzaDati.Name = "CheckBoxEscludiSenzaDati"
            Me.CheckBoxEscludiSenzaDati.Size = New System.Drawing.Size(149, 17)
            Me.CheckBoxEscludiSenzaDati.TabIndex = 6
            Me.CheckBoxEscludiSenzaDati.Text = "Escludi stazioni senza dati"
            Me.CheckBoxEscludiSenzaDati.UseVisualStyleBackColor = True
            '
            'CheckBoxEscludiSenza124ore
            '
            Me.CheckBoxEscludiSenza124ore.AutoSize = True
            Me.CheckBoxEscludiSenza124ore.Location = New System.Drawing.Point(15, 124)
            Me.CheckBoxEscludiSenza124ore.Name = "CheckBoxEscludiSenza124ore"
            Me.CheckBoxEscludiSenza124ore.Size = New System.Drawing.Size(191, 17)
            Me.CheckBoxEscludiSenza124ore.TabIndex = 6
            Me.CheckBoxEscludiSenza124ore.Text = "Escludi stazioni senza dati 1-24 ore"
            Me.CheckBoxEscludiSenza124ore.UseVisualStyleBackColor = True
            '
            'Filtri
            '
            Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
            Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
            Me.ClientSize = New System.Drawing.Size(292, 416)
            Me.Controls.Add(Me.CheckBoxEscludiSenza124ore)
            Me.Controls.Add(Me.CheckBoxEscludiSenzaDati)
            Me.Controls.Add(Me.Button2)
            Me.Controls.Add(Me.Button1)
            Me.Controls.Add(Me.TextBoxQuota)
            Me.Controls.Add(Me.Label2)
            Me.Controls.Add(Me.CheckBoxCondDimMinimaSerieBrevi)
            Me.Controls.Add(Me.CheckBoxEscludiPluviometri)
            Me.Controls.Add(Me.CheckBoxCondQuota)
            Me.Controls.Add(Me.CheckBoxCondDimMinima)
            Me.Controls.Add(Me.Label5)
            Me.Controls.Add(Me.Label4)
            Me.Controls.Add(Me.Label3)
            Me.Controls.Add(Me.Label6)
            Me.Controls.Add(Me.Label1)
            Me.Controls.Add(Me.NumericUpDownDiffQuota)
            Me.Controls.Add(Me.NumericUpDownDimMinima)
            Me.Controls.Add(Me.NumericUpDownNumStazioni)
            Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
            Me.Name = "Filtri"
            Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
            Me.Text = "Filtri"
            CType(Me.NumericUpDownNumStazioni, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NumericUpDownDimMinima, System.ComponentModel.ISupportInitialize).EndInit()
            CType(Me.NumericUpDownDiffQuota, System.ComponentModel.ISupportInitialize).EndInit()
            Me.ResumeLayout(False)
            Me.PerformLayout()

        End Sub
        Friend WithEvents NumericUpDownNumStazioni As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents CheckBoxCondDimMinima As System.Windows.Forms.CheckBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents NumericUpDownDimMinima As System.Windows.Forms.NumericUpDown
        Friend WithEvents CheckBoxCondDimMinimaSerieBrevi As System.Windows.Forms.CheckBox
        Friend WithEvents CheckBoxCondQuota As System.Windows.Forms.CheckBox
        Friend WithEvents Label4 As System.Windows.Forms.Label
        Friend WithEvents NumericUpDownDiffQuota As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents TextBoxQuota As System.Windows.Forms.TextBox
        Friend WithEvents CheckBoxEscludiPluviometri As System.Windows.Forms.CheckBox
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents Button1 As System.Windows.Forms.Button
        Friend WithEvents Button2 As System.Windows.Forms.Button
        Friend WithEvents CheckBoxEscludiSenzaDati As System.Windows.Forms.CheckBox
        Friend WithEvents CheckBoxEscludiSenza124ore As System.Windows.Forms.CheckBox
    End Class
End Namespace
