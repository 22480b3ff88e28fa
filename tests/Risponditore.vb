''' <summary>
''' Risponde, dal ciclo dei messaggi del test, ai dialoghi modali che il programma apre: il file
''' dato ai dialoghi di file, la risposta data ai MessageBox. Dopo 30 s annulla ogni dialogo modale,
''' anche uno che non conosce, così il test fallisce invece di bloccarsi. Lo usano i progetti di
''' test che rispondono ai dialoghi di file di Mono.
''' </summary>
Friend NotInheritable Class Risponditore
    Implements IDisposable

    Private WithEvents _timer As New Timer With {.Interval = 200}
    Private ReadOnly _file As String
    Private ReadOnly _risposta As DialogResult
    Private ReadOnly _limite As Date = Date.Now.AddSeconds(30)

    ''' <summary>
    ''' Cartella per i file dei test, che restano pochi: il dialogo di Mono si apre sull'ultima
    ''' cartella usata e puo' bloccarsi elencandone una piena come /tmp.
    ''' </summary>
    Friend Shared ReadOnly Cartella As String = IO.Directory.CreateDirectory(IO.Path.Combine(IO.Path.GetTempPath(), "test-desktop")).FullName

    Friend Sub New(ByVal file As String, Optional ByVal risposta As DialogResult = DialogResult.No)
        _file = file
        _risposta = risposta
        ' Se la cartella dell'ultimo dialogo non c'e' piu', Mono apre il Desktop, che deve esistere.
        If Not IO.Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.Desktop)) Then
            Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", Cartella)
        End If
        _timer.Start()
    End Sub

    Private Sub Risponde(ByVal sender As Object, ByVal e As EventArgs) Handles _timer.Tick
        Dim f As Form = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Visible AndAlso x.Modal)
        If f Is Nothing Then Return
        If Date.Now > _limite Then
            f.DialogResult = DialogResult.Cancel
        ElseIf f.GetType.Name = "MessageBoxForm" Then
            f.DialogResult = _risposta
        ElseIf f.GetType.Name = "DialogForm" Then
            ' Dialogo di file di Mono: nome del file nella casella e poi il pulsante Apri/Salva.
            f.Controls.OfType(Of ComboBox).First(Function(c) c.GetType Is GetType(ComboBox) AndAlso c.DropDownStyle = ComboBoxStyle.DropDown).Text = _file
            CType(f.AcceptButton, Button).PerformClick()
        End If
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _timer.Dispose()
    End Sub

End Class
