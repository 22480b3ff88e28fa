Imports DormeTo.Hydrology.Runoff.Interfaces
Namespace UserControls
Partial Public Class ScsUser
	Inherits System.Windows.Forms.UserControl
	Implements ICtrl

	Private Sub ParametroScs_ValueChanged(ByVal sender As Object, ByVal e As EventArgs) Handles nudIA.ValueChanged, nudCN.ValueChanged, nudDT.ValueChanged
		' ValueChanged can fire before a model is attached; such edits are dropped, not kept.
		If scsModel Is Nothing Then Return
		If sender Is nudIA Then
			scsModel.IA = CDbl(nudIA.Value)
		ElseIf sender Is nudCN Then
			scsModel.CN = CDbl(nudCN.Value)
		ElseIf sender Is nudDT Then
			' CInt rounds to the nearest integer, with halves going to the even value: 2.5 gives 2
			' and 3.5 gives 4.
			scsModel.DT = CInt(nudDT.Value)
		End If
	End Sub

	Private Sub btnPioggia_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnPioggia.Click
		If scsModel.InputPioggia IsNot Nothing Then
			' The rainfall input itself is passed as sender, not the button.
			RaiseEvent RefLinkInvoke(scsModel.InputPioggia, EventArgs.Empty)
		End If
	End Sub

	Private Sub btnRipristinaGrafico_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnRipristinaGrafico.Click
		scsModel.ImpostazioniGrafico.Reset()
		scsModel.Ricalcola()
		Me.AggiornaGrafico()
		' The dialog shows after the reset is done, so it cannot cancel it.
		If ModuloGlobale.Opzioni.MostraAvvisoRipristinoGrafico Then
			Dim frm As New ConfermaImpGrafico()
			frm.ShowDialog(Me)
		End If
	End Sub

	Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnHelp.Click
		Help.ShowHelp(Me, helpProvider.HelpNamespace, HelpNavigator.Topic, helpProvider.GetHelpKeyword(Me))
	End Sub
End Class
End Namespace
