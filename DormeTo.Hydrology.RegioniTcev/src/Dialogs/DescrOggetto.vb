' Edits the Descrizione of a Zona with a character limit. Load sets the limit, fills the box and
' shows the remaining count, and TextChanged keeps that count current. Only OK writes the text
' back to the Zona; Cancel leaves it unchanged.
Namespace Dialogs
Public Class DescrOggetto


  Dim m_zona As Zona
  Dim MaxLen As Integer

  Public Sub New(ByVal el As Zona, ByVal maxLenght As Integer)

    ' This call is required by the designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.
    m_zona = el
    MaxLen = maxLenght
  End Sub
  Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click

    m_zona.Descrizione = DescrizioneTextBox.Text
    Me.Close()
    Me.DialogResult = Windows.Forms.DialogResult.OK

  End Sub

  Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelBtn.Click
    Me.DialogResult = Windows.Forms.DialogResult.Cancel
    Me.Close()

  End Sub

  Private Sub DescrOggetto_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    CharCountLabel.Text = "Inserisci annotazioni (max " + MaxLen.ToString + " caratteri):"
    DescrizioneTextBox.MaxLength = MaxLen
    Text = "Annotazioni sull'oggetto"
    DescrizioneTextBox.Text = m_zona.Descrizione
    ' Called directly so the remaining count shows before any typing; the handler ignores its
    ' arguments.
    Call TextBoxDescrizione_TextChanged(RemainingLabel, System.EventArgs.Empty)

  End Sub

  Private Sub TextBoxDescrizione_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DescrizioneTextBox.TextChanged

    ' For example, with MaxLen 200 and 150 characters typed, this shows "Caratteri rimasti: 50".
    RemainingLabel.Text = "Caratteri rimasti: " + (MaxLen - DescrizioneTextBox.TextLength).ToString

  End Sub

  Private Sub ButtonDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteButton.Click

    DescrizioneTextBox.SelectAll()
    DescrizioneTextBox.Focus()
    ' SelectAll and Focus must come first so this keystroke reaches the box and removes the whole
    ' selection.
    SendKeys.Send("{Delete}")

  End Sub

  Private Sub ButtonUndo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UndoButton.Click
    DescrizioneTextBox.Undo()
  End Sub
End Class
End Namespace
