Namespace UserControls
''' <summary>
''' Avviso che le impostazioni del grafico sono state ripristinate. La casella chiede di non
''' mostrarlo più ed è legata all'impostazione MostraAvvisoRipristinoGrafico.
''' </summary>
Public Class ConfermaImpGrafico

    Private Sub ConfermaImpGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        NonMostrareCheckBox.Checked = Not My.Settings.MostraAvvisoRipristinoGrafico
    End Sub

    Private Sub NonMostrareCheckBox_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles NonMostrareCheckBox.CheckedChanged
        My.Settings.MostraAvvisoRipristinoGrafico = Not NonMostrareCheckBox.Checked
        My.Settings.Save()
    End Sub

    Private Sub OK_Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.Close()
    End Sub
End Class
End Namespace
