' A modal dialog that edits the Descrizione text of an IDescription object, with a character cap
' supplied by the caller. The load handler fills the caption, labels and text box from the object.
' The object is written back only when OK is pressed, while Cancel leaves it unchanged.
Imports DormeTo.Hydrology.Runoff.Interfaces
Namespace Dialogs
Public Class DescrOggetto

    Private oggetto As IDescription
    Private lunghezzaMax As Integer

    Public Sub New(ByVal el As IDescription, ByVal maxLenght As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        oggetto = el
        lunghezzaMax = maxLenght
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        oggetto.Descrizione = TextBoxDescrizione.Text
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub DescrOggetto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Label1.Text = "Testo descrizione (massimo " + lunghezzaMax.ToString + " caratteri):"
        Text = "Note " + oggetto.NomeOggetto
        TextBoxDescrizione.Text = oggetto.Descrizione
        TextBoxDescrizione.MaxLength = lunghezzaMax
        ' Calls the change handler directly so the remaining-characters label is filled before any
        ' typing; the handler ignores its sender argument.
        TextBoxDescrizione_TextChanged(Label2, EventArgs.Empty)
    End Sub

    Private Sub TextBoxDescrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBoxDescrizione.TextChanged
        ' With a cap of 200 and 150 characters entered, this shows 50.
        Label2.Text = "Caratteri residui:" + (lunghezzaMax - TextBoxDescrizione.TextLength).ToString
    End Sub

    Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDelete.Click
        TextBoxDescrizione.SelectAll()
        TextBoxDescrizione.Focus()
        ' Deleting through a simulated Del keypress on the focused box makes it an ordinary edit
        ' that ButtonUndo's Undo call can reverse.
        SendKeys.Send("{Del}")
    End Sub

    Private Sub ButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUndo.Click
        TextBoxDescrizione.Undo()
    End Sub
End Class
End Namespace
