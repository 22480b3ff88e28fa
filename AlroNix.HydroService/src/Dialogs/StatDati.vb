' A dialog that lists per-region data availability from the HydroService web service and lets the
' user ask for an email once a missing region's data arrives. Load restores a checkbox preference,
' fills the grid and navigator from GetStatDati through one shared binding source, and fills the
' combo box from GetRegioniMancanti. Button1 checks the selection and address before calling
' AddAvvisoRegione. Closing saves the preference.
Namespace Dialogs
Public Class StatDati

    Private Sub StatDati_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Runs on every close, including through Button2, so the next Load restores the choice.
        My.Settings.MostraAvvisoStato = CheckBoxMostraAvviso.Checked
        My.Settings.Save()
    End Sub

    Private Sub StatDati_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        CheckBoxMostraAvviso.Checked = My.Settings.MostraAvvisoStato
        Dim host As New it.valdedor.www.HydroService
        BindingSourceStatDati.DataSource = host.GetStatDati()
        DataGridView1.DataSource = BindingSourceStatDati
        ' Grid and navigator share one binding source, so navigating moves the grid's current row.
        BindingNavigatorStatDati.BindingSource = BindingSourceStatDati

        BindingSourceRegioniMancanti.DataSource = host.GetRegioniMancanti
        ComboBox1.DataSource = BindingSourceRegioniMancanti
        ComboBox1.DisplayMember = "Denominazione"
        ComboBox1.ValueMember = "ID"

        ' Starts with no region chosen, so SelectedValue stays Nothing until the user picks one,
        ' which Button1 tests.
        ComboBox1.SelectedIndex = -1

        ' Must follow binding, because the columns are looked up by the names the service data
        ' supplies.
        FormatDataGrid()
    End Sub

    Private Sub FormatDataGrid()
        Dim currCellCenter As New DataGridViewCellStyle
        currCellCenter.Alignment = DataGridViewContentAlignment.MiddleCenter

        Dim currCellRight As New DataGridViewCellStyle
        currCellRight.Alignment = DataGridViewContentAlignment.MiddleRight

        With DataGridView1
            With .Columns("Regione")
                .HeaderText = "Regione"
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.Fill
                .FillWeight = 100
            End With

            With .Columns("Dati presenti")
                .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
                .DefaultCellStyle = currCellRight
            End With

            .Columns("ID").Visible = False
        End With
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        If ComboBox1.SelectedValue IsNot Nothing Then
            If (Not String.IsNullOrEmpty(TextBox1.Text)) AndAlso ValidaEmail(TextBox1.Text) Then
                ' SelectedValue holds the region's "ID", the ValueMember set in Load.
                Dim idRegione As Int32 = Convert.ToInt32(ComboBox1.SelectedValue)
                Dim email As String = TextBox1.Text
                Dim host As New it.valdedor.www.HydroService
                host.AddAvvisoRegione(idRegione, email)
                Dim msg As String = String.Format("La richiesta è stata archiviata correttamente.{0}Riceverai un'email non appena saranno disponibili i dati che hai richiesto.", Environment.NewLine)
                MessageBox.Show(msg, My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)

                ComboBox1.SelectedIndex = -1
                TextBox1.Text = String.Empty
            Else
                MessageBox.Show("Immettere un indirizzo email valido", My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        Else
            MessageBox.Show("Selezionare la regione", My.Settings.AppName, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Close()
    End Sub

    Private Function ValidaEmail(indirizzo As String) As Boolean
        Dim pattern As String = "^([\w-\.]+)@((\[[0-9]{1,3}\.[0-9]{1,3}\.[0-9]{1,3}\.)|(([\w-]+\.)+))([a-zA-Z]{2,4}|[0-9]{1,3})(\]?)$"
        Return System.Text.RegularExpressions.Regex.IsMatch(indirizzo, pattern)
    End Function
End Class
End Namespace
