Namespace Dialogs
    Friend Class Filtri
        Dim _criteri As it.valdedor.www.CriteriRicerca
        Dim _quota As Integer
        Public Event UpdateSearch(sender As Object, e As EventArgs)

        Public ReadOnly Property Quota As Integer
            Get
                Return _quota
            End Get
        End Property

        ''' <summary>
        ''' Crea una nuova finestra del tipo filtri.
        ''' </summary>
        Public Sub New(criteri As it.valdedor.www.CriteriRicerca, quota As Integer)
            InitializeComponent()
            _criteri = criteri
            _quota = quota
        End Sub

        ''' <summary>
        ''' Imposta i binding.
        ''' </summary>
        Private Sub Filtri_Load(sender As Object, e As EventArgs) Handles MyBase.Load
            ' Adding a second binding for the same property throws, so this guard keeps the
            ' bindings from being added twice.
            If NumericUpDownDimMinima.DataBindings.Count = 0 Then
                NumericUpDownDimMinima.DataBindings.Add("Enabled", _criteri, "cnd_dimMinima")
                CheckBoxCondDimMinimaSerieBrevi.DataBindings.Add("Enabled", _criteri, "cnd_dimMinima")
                NumericUpDownDiffQuota.DataBindings.Add("Enabled", CheckBoxCondQuota, "Checked")
                TextBoxQuota.DataBindings.Add("Enabled", CheckBoxCondQuota, "Checked")

                NumericUpDownNumStazioni.DataBindings.Add("Value", _criteri, "cnd_numStazioni", False, DataSourceUpdateMode.OnPropertyChanged)
                CheckBoxCondDimMinima.DataBindings.Add("Checked", _criteri, "cnd_dimMinima", False, DataSourceUpdateMode.OnPropertyChanged)
                NumericUpDownDimMinima.DataBindings.Add("Value", _criteri, "cnd_numMinimo", False, DataSourceUpdateMode.OnPropertyChanged)
                CheckBoxCondDimMinimaSerieBrevi.DataBindings.Add("Checked", _criteri, "cnd_dimMinimaSerieBrevi", False, DataSourceUpdateMode.OnPropertyChanged)
                CheckBoxCondQuota.DataBindings.Add("Checked", _criteri, "cnd_quota", False, DataSourceUpdateMode.OnPropertyChanged)
                ' With the default update mode, cnd_diffQuota is written only when the control
                ' validates, not on every change.
                NumericUpDownDiffQuota.DataBindings.Add("Value", _criteri, "cnd_diffQuota")
                ' Mono throws on a binding to the boxed Integer itself (empty data member), so the
                ' text is set once; typed text never flows back to _quota. The buttons read
                ' TextBoxQuota.Text instead.
                TextBoxQuota.Text = _quota.ToString
                CheckBoxEscludiPluviometri.DataBindings.Add("Checked", _criteri, "cnd_escludiPluviometri", False, DataSourceUpdateMode.OnPropertyChanged)
                CheckBoxEscludiSenzaDati.DataBindings.Add("Checked", _criteri, "cnd_escludiSenzaDati", False, DataSourceUpdateMode.OnPropertyChanged)
                CheckBoxEscludiSenza124ore.DataBindings.Add("Checked", _criteri, "cnd_soloStazioniSerie1_24", False, DataSourceUpdateMode.OnPropertyChanged)
            End If
        End Sub

        ''' <summary>
        ''' Controllo che aggiunge solo le cifre alla TextBox.
        ''' </summary>
        Private Sub Integer_TextBox_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBoxQuota.KeyPress
            ' Backspace is let through so digits can be deleted. Any other key, including a minus
            ' sign, is discarded.
            If ("1234567890" & vbBack).IndexOf(e.KeyChar) = -1 Then
                e.KeyChar = ChrW(0)
            End If
        End Sub

        ''' <summary>
        ''' Chiude la Form. La proprietà DialogResult viene impostata su "OK". I valori sono validati esternamente.
        ''' </summary>
        Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
            ' Empty text, or a value beyond Int32, keeps the previous quota.
            Dim q As Integer
            If Integer.TryParse(TextBoxQuota.Text, q) Then _quota = q
            ' On a modal form this closes the dialog.
            Me.DialogResult = Windows.Forms.DialogResult.OK
        End Sub

        ''' <summary>
        ''' Notifica l'applicazione dei filtri.
        ''' </summary>
        Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
            Dim q As Integer
            If Integer.TryParse(TextBoxQuota.Text, q) Then _quota = q
            ' The dialog stays open; handlers read Quota and the bound criteria.
            RaiseEvent UpdateSearch(Me, EventArgs.Empty)
        End Sub
    End Class
End Namespace
