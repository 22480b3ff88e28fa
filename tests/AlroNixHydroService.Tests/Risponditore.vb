Imports AlroNix.HydroService.Dialogs

''' <summary>
''' Risponde, dal ciclo dei messaggi del test, ai dialoghi modali che il codice apre: Sì a ogni
''' MessageBox, il file dato ai dialoghi di file, utente e password dati a Credenziali, in CheckOut
''' prima Procedi e poi, se resta aperto, Annulla. Dopo 30 s annulla ogni dialogo, così il test
''' fallisce invece di bloccarsi.
''' </summary>
Friend NotInheritable Class Risponditore
  Implements IDisposable

  Private WithEvents _timer As New Timer With {.Interval = 200}
  Private ReadOnly _file As String
  Private ReadOnly _utente As String
  Private ReadOnly _premuti As New HashSet(Of Form)
  Private ReadOnly _limite As Date = Date.Now.AddSeconds(30)
  Private _inAttesa As Boolean

  Public Sub New(Optional ByVal file As String = Nothing, Optional ByVal utente As String = "utente")
    _file = file
    _utente = utente
    _timer.Start()
  End Sub

  Private Sub Risponde(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
    Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
    If f Is Nothing OrElse _inAttesa Then Return
    If Date.Now > _limite Then
      f.DialogResult = DialogResult.Cancel
    ElseIf f.GetType.Name = "MessageBoxForm" Then
      f.DialogResult = DialogResult.Yes
    ElseIf f.GetType.Name = "DialogForm" Then
      f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = _file
      Premi(f, CType(f.AcceptButton, Button))
    ElseIf TypeOf f Is CheckOut Then
      Dim co As CheckOut = CType(f, CheckOut)
      Premi(f, If(_premuti.Add(f), co.Button1, co.Button2))
    ElseIf TypeOf f Is AlroNix.Common.Service.Credenziali Then
      Dim cr = CType(f, AlroNix.Common.Service.Credenziali)
      cr.TextBoxUserID.Text = _utente
      cr.TextBoxPassword.Text = "segreta"
      Premi(f, cr.OK_Button)
    End If
  End Sub

  ' The click goes through the message loop, so the tick ends before the dialogs it opens.
  Private Sub Premi(ByVal f As Form, ByVal b As Button)
    _inAttesa = True
    f.BeginInvoke(New Action(Sub()
                               _inAttesa = False
                               b.PerformClick()
                             End Sub))
  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose
    _timer.Dispose()
  End Sub

End Class
