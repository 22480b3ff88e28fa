Imports Xunit
Imports Xunit.Abstractions
Public Class Prova
  Private ReadOnly _out As ITestOutputHelper
  Public Sub New(o As ITestOutputHelper)
    _out = o
  End Sub
  <Fact> Public Sub Esplora()
    Dim log As New List(Of String)
    Dim t As New Windows.Forms.Timer With {.Interval = 300}
    Dim n As Integer = 0
    AddHandler t.Tick, Sub()
                         n += 1
                         Dim s = String.Join(", ", Application.OpenForms.Cast(Of Form).Select(Function(f) f.GetType().FullName & "/" & f.Visible & "/" & f.Modal))
                         log.Add(n & ": " & s & " active=" & If(Form.ActiveForm Is Nothing, "-", Form.ActiveForm.GetType.Name))
                         For Each f As Form In Application.OpenForms.Cast(Of Form).ToList
                           If f.GetType.Name.Contains("MessageBox") Then f.DialogResult = DialogResult.Yes
                           If n > 3 AndAlso Not f.GetType.Name.Contains("MessageBox") Then
                             For Each c As Control In f.Controls : log.Add("   " & c.GetType.FullName & " " & c.Name & " '" & c.Text & "'") : Next
                             log.Add("   accept=" & If(f.AcceptButton Is Nothing, "-", CType(f.AcceptButton, Control).Text))
                             f.DialogResult = DialogResult.Cancel
                           End If
                         Next
                       End Sub
    t.Start()
    Dim r = MessageBox.Show("x", "y", MessageBoxButtons.YesNo)
    log.Add("risposta " & r.ToString)
    Dim d As New SaveFileDialog With {.FileName = "Dati stazioni", .InitialDirectory = "/tmp"}
    log.Add("save " & d.ShowDialog().ToString)
    t.Stop()
    For Each l In log : _out.WriteLine(l) : Next
    Environment.SetEnvironmentVariable("XDG_DESKTOP_DIR", "/tmp")
    _out.WriteLine("desktop " & My.Computer.FileSystem.SpecialDirectories.Desktop)
  End Sub
End Class
