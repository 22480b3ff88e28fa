' A panel for viewing and editing a Project's general data. On Load it sets up help, filters keys
' typed into the name box, then copies the Project's fields into the controls. Edits to name,
' designer and client are written straight back into the Project as text changes. The description
' cannot be typed into: it is changed only through a dialog, and the box is reloaded from the
' Project afterwards.
Imports DormeTo.Hydrology.Runoff
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Interfaces

Namespace UserControls
''' <summary>
''' Controllo utente del Progetto
''' </summary>
Partial Friend Class UserProject
    Implements Runoff.UserControls.ICtrl

    ''' <summary>
    ''' Project edited in place; there is no separate commit step.
    ''' </summary>
    Private _prj As Project

    Public Sub New(prj As Project)

        ' Chiamata richiesta da Progettazione Windows Form.
        InitializeComponent()

        ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().
        _prj = prj

    End Sub

    Private Sub UserProject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Start.SetHelp(HelpProvider1)
        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
        ' The Text changed handlers are already wired through Handles, so filling the boxes here
        ' writes the same values back into the Project.
        SetData()
    End Sub
    Private Sub SetData()
        ''''''''''''''''''dati progetto''''''''''''''''''''''''''
        If _prj IsNot Nothing Then
            TextBoxNome.Text = _prj.Nome
            TextBoxDescrizione.Text = _prj.Descrizione
            LabelDataCreazione.Text = _prj.DataCreazione.ToLongDateString()
            LabelUltimaModifica.Text = _prj.DataUltimaModifica.ToLongDateString()
            TextBoxProgettista.Text = _prj.Progettista
            TextBoxCommittente.Text = _prj.Committente
        End If
    End Sub

    Public Sub SetName(value As String) Implements Runoff.UserControls.ICtrl.SetName
        TextBoxNome.Text = _prj.Nome
    End Sub
    Public Event ChangeRef As Runoff.UserControls.ICtrl.ChangeRefEventHandler Implements Runoff.UserControls.ICtrl.ChangeRef

    Public Event RefLinkInvoke As Runoff.UserControls.ICtrl.RefLinkInvokeEventHandler Implements Runoff.UserControls.ICtrl.RefLinkInvoke

    ''' <summary>
    ''' One handler serves three boxes and picks the Project field by sender, so each keystroke
    ''' updates the Project immediately.
    ''' </summary>
    Private Sub TextBox_TextChanged(sender As Object, e As EventArgs) Handles TextBoxNome.TextChanged,
         TextBoxProgettista.TextChanged,
         TextBoxCommittente.TextChanged
        If sender Is TextBoxNome Then
            _prj.Nome = TextBoxNome.Text
        ElseIf sender Is TextBoxProgettista Then
            _prj.Progettista = TextBoxProgettista.Text

        ElseIf sender Is TextBoxCommittente Then
            _prj.Committente = TextBoxCommittente.Text
        End If
    End Sub

    Private Sub ButtonEditDescrizione_Click(sender As Object, e As EventArgs) Handles ButtonEditDescrizione.Click
        ' The dialog works on the Project itself, so on OK the box only needs to reread
        ' Descrizione.
        Dim descr As New DescrOggetto(_prj, 5000)
        descr.ShowDialog()
        If descr.DialogResult = DialogResult.OK Then
            TextBoxDescrizione.Text = _prj.Descrizione
        End If
    End Sub

    Private Sub TextBoxDescrizione_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TextBoxDescrizione.KeyPress
        ' Turning every key into a null character makes the box reject typing.
        e.KeyChar = ChrW(0)
    End Sub

    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        Helper.DrawWindowTitle(e.Graphics, "Progetto")
    End Sub
End Class
End Namespace
