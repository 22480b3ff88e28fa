Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports System.Globalization

Namespace UserControls
Partial Class ScsUser
    Inherits System.Windows.Forms.UserControl
    Implements ICtrl

    Private numFormatInfo As NumberFormatInfo

    Private _inputPluviogrammi As BaseObjectCollection(Of IPluviogramma)

    Private _graph As Grafico

    Private _formGrafico As FormGrafico

    ''' <summary>
    ''' Evento che viene lanciato per aggiornare le combo 
    ''' contenente il pluviogramma 
    ''' </summary>
    Public Event ChanveRefPluviogramma As ICtrl.ChangeRefEventHandler

    Private Sub disegnaGrafico(sender As Object, e As System.EventArgs) Handles btn_VisualizzaIdrogramma.ButtonClick

        Me._formGrafico.PanelGrafico.Hide()
        ' The panel is hidden while the hydrograph is drawn into the shared graph and shown again
        ' afterwards, so the chart appears only once drawing is complete.
        Me._scs.DisegnaIdrogramma(Me._graph)
        Me._formGrafico.PanelGrafico.Show()
        If Me._formGrafico.Visible = False Then
            ' The chart form is shown with this control as owner only when it is not already open.
            ' A second click redraws into the same window.
            Me._formGrafico.Show(Me)
        End If
        ' The menu is refreshed after drawing so it reflects the chart just drawn.
        Me._formGrafico.UpdateMenu()

    End Sub

    Private Sub scs_IdrogrammaError(sender As Object, e As IdrogrammaErroreEventArgs) Handles ctl_Idrogramma.Paint
        ' On a calculation error every result field is emptied, so values from an earlier run are
        ' not shown next to the error.
        cmb_SelezioneMetodoAnalisi.Items.Clear()
        Me.botx_PrecipitazioneNettaPortata.Text = ""
        Me.botx_TempoBaseIdrogrammaPiena.Text = ""
        Me.botx_BaseTime.Text = ""
        Me.botx_PrecipitazioneNettaVolume.Text = ""
        Me.botx_PrecipitazioneLorda.Text = ""
        Me.botx_PrecipitazioneNettaAltezza.Text = ""
        Me.botx_PrecipitazioneNuovoMetodoAnalisi.Text = ""
        Me.tbx_CoefficienteDiDeflusso.Text = ""
        Me.tbx_CoeffUdometrico.Text = ""

        Me.msg_warning.Image = My.Resources.bei

        ' The message reads as the error code, " : ", then its description.
        Me.msg_warning.Text = e.Errore.ToString() & " : " & e.Descrizione

        ' The hydrograph button stays disabled and any open chart is hidden until a new result
        ' exists.
        Me.btn_VisualizzaIdrogramma.Enabled = False
        If Me._formGrafico.Visible = True Then
            Me._formGrafico.Hide()
        End If
    End Sub

    Private Sub SCSCN_InputPluviogrammaChanged(sender As Object, e As EventArgs)

        ' Visible is true only when a rainfall input is linked. It enables the rainfall buttons.
        Dim visible As Boolean = (CType(sender, SCSCN).InputPioggia IsNot Nothing)

        If visible Then
            Me.menu_ImpostaGeneraleNome4.Text = CType(sender, SCSCN).InputPioggia.Nome
        Else
            Me.menu_ImpostaGeneraleNome4.Text = ""
        End If

        Me.btn_ModificaPluviogramma.Enabled = visible
        ' AndAlso keeps IsPluviogrammaCalcolato from being read when no rainfall input is linked.
        Me.btn_VisualizzaPluviogramma.Enabled = visible AndAlso CType(sender, SCSCN).InputPioggia.IsPluviogrammaCalcolato

        Me.btn_SeparaPluviogramma.Enabled = visible

        If Not visible Then GoTo none

        ' Only a plottable input has chart settings to link to the undo method.
        If (TypeOf CType(sender, SCSCN).InputPioggia Is IPlottable) Then
            Me._scs.UndoReference.LinkToUndoMethod(CType(CType(sender, SCSCN).InputPioggia, IPlottable).ImpostazioniGrafico)
        End If

none:
    End Sub

    Private Sub scs_UpdateValue(sender As System.Object, e As System.EventArgs) Handles btnx_CNEstensivo.Click, btnx_PrecipitazioneNettaVolume.Click, btnx_PrecipitazioneNettaPortata.Click, btnx_PrecipitazioneNettaMetodoAnalisi.Click, btnx_PrecipitazioneNettaAltezza.Click, btnx_PrecipitazioneLorda.Click, btnx_CoeffUdometrico.Click, btnx_CoefficienteDiDeflusso.Click, btnx_CN2.Click, btnx_Btpicco.Click, btnx_BaseTime.Click

        ' frm stays Nothing for any sender not listed below, and the handler then does nothing.
        Dim frm As Decimali = Nothing

        If sender Is Me.btnx_CNEstensivo Then
            frm = New Decimali(TipoCifreDecimali.Superficie, Helper.LeggiDouble(Me.tbx_Area, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_CN2 Then
            ' tbx_CN2 holds the lag time (see tbx_tlag_TextChanged), so it uses the time decimals.
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.tbx_CN2, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_PrecipitazioneNettaPortata Then

            frm = New Decimali(TipoCifreDecimali.Portata, Helper.LeggiDouble(Me.botx_PrecipitazioneNettaPortata, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)

        ElseIf sender Is Me.btnx_PrecipitazioneNettaVolume Then

            frm = New Decimali(TipoCifreDecimali.Volume, Helper.LeggiDouble(Me.botx_PrecipitazioneNettaVolume, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_PrecipitazioneLorda Then

            ' Gross rainfall uses the same volume decimals as net volume.
            frm = New Decimali(TipoCifreDecimali.Volume, Helper.LeggiDouble(Me.botx_PrecipitazioneLorda, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_PrecipitazioneNettaAltezza Then

            frm = New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(Me.botx_PrecipitazioneNettaAltezza, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_PrecipitazioneNettaMetodoAnalisi Then
            ' This field uses the rainfall-height decimals.
            frm = New Decimali(TipoCifreDecimali.AltezzaPioggia, Helper.LeggiDouble(Me.botx_PrecipitazioneNuovoMetodoAnalisi, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_CoefficienteDiDeflusso Then
            frm = New Decimali(TipoCifreDecimali.CoefficienteDeflusso, Helper.LeggiDouble(Me.tbx_CoefficienteDiDeflusso, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_CoeffUdometrico Then
            frm = New Decimali(TipoCifreDecimali.CoefficienteUdometrico, Helper.LeggiDouble(Me.tbx_CoeffUdometrico, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_Btpicco Then
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.botx_TempoBaseIdrogrammaPiena, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_BaseTime Then
            frm = New Decimali(TipoCifreDecimali.Tempo, Helper.LeggiDouble(Me.botx_BaseTime, Me.numFormatInfo, Me.errorProvider1), Me.numFormatInfo)
        End If

        If frm Is Nothing Then Exit Sub

        frm.ShowDialog(Me)

        ' Cancelling the dialog leaves the field text unchanged.
        If (frm.DialogResult <> Windows.Forms.DialogResult.OK) Then Exit Sub

        ' After OK, the same field is read again and rewritten with the decimal count stored in
        ' CommonClassManager.Stai for its category.
        If sender Is Me.btnx_CNEstensivo Then

            Dim tu As Double = Helper.LeggiDouble(Me.tbx_Area, Me.numFormatInfo, Me.errorProvider1)
            ' A NaN reading leaves the text as typed rather than writing NaN into the field.
            If Double.IsNaN(tu) Then Exit Sub
            ' numFormatInfo is used for both reading and writing, so the decimal separator stays
            ' consistent.
            Me.tbx_Area.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecSuperfici), Me.numFormatInfo)

        ElseIf sender Is Me.btnx_CN2 Then


            Dim tu As Double = Helper.LeggiDouble(Me.tbx_CN2, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.tbx_CN2.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecTempi), Me.numFormatInfo)


        ElseIf sender Is Me.btnx_PrecipitazioneNettaPortata Then

            Dim tu As Double = Helper.LeggiDouble(Me.botx_PrecipitazioneNettaPortata, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.botx_PrecipitazioneNettaPortata.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecPortate), Me.numFormatInfo)

        ElseIf sender Is Me.btnx_PrecipitazioneNettaVolume Then

            Dim tu As Double = Helper.LeggiDouble(Me.botx_PrecipitazioneNettaVolume, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.botx_PrecipitazioneNettaVolume.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecVolumi), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_PrecipitazioneLorda Then
            Dim tu As Double = Helper.LeggiDouble(Me.botx_PrecipitazioneLorda, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.botx_PrecipitazioneLorda.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecVolumi), Me.numFormatInfo)

        ElseIf sender Is Me.btnx_PrecipitazioneNettaAltezza Then
            Dim tu As Double = Helper.LeggiDouble(Me.botx_PrecipitazioneNettaAltezza, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.botx_PrecipitazioneNettaAltezza.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecPiogge), Me.numFormatInfo)

        ElseIf sender Is Me.btnx_PrecipitazioneNettaMetodoAnalisi Then
            Dim tu As Double = Helper.LeggiDouble(Me.botx_PrecipitazioneNuovoMetodoAnalisi, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.botx_PrecipitazioneNuovoMetodoAnalisi.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecPiogge), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_CoefficienteDiDeflusso Then
            Dim tu As Double = Helper.LeggiDouble(Me.tbx_CoefficienteDiDeflusso, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub
            Me.tbx_CoefficienteDiDeflusso.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecCoeffDeflusso), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_CoeffUdometrico Then

            Dim tu As Double = Helper.LeggiDouble(Me.tbx_CoeffUdometrico, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.tbx_CoeffUdometrico.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecCoeffUdometrico), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_Btpicco Then
            Dim tu As Double = Helper.LeggiDouble(Me.botx_TempoBaseIdrogrammaPiena, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(tu) Then Exit Sub

            Me.botx_TempoBaseIdrogrammaPiena.Text = tu.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecTempi), Me.numFormatInfo)
        ElseIf sender Is Me.btnx_BaseTime Then

            Dim f As Double = Helper.LeggiDouble(Me.botx_BaseTime, Me.numFormatInfo, Me.errorProvider1)
            If Double.IsNaN(f) Then Exit Sub
            Me.botx_BaseTime.Text = f.ToString(Helper.StringaFormato(CommonClassManager.Stai.nbDecTempi), Me.numFormatInfo)

        End If

    End Sub

    Private Sub NomeMetodoCN_textchanged(sender As Object, e As System.EventArgs) Handles txt_NomeMetodoSCSCN.TextChanged
        ' The model name follows every keystroke.
        Me._scs.Nome = Me.txt_NomeMetodoSCSCN.Text
    End Sub

    ''' <summary>
    ''' Set the name 
    ''' </summary>
    Public Overloads Sub SetName(value As String)
        Me.txt_NomeMetodoSCSCN.Text = Me._scs.Nome
    End Sub

    Private Sub SelezionaPluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SelezionaPluviogramma.Click
        ' The dialog receives the available rainfall inputs and the current link.
        Dim slp As New SelezioneOggetti(Me._inputPluviogrammi, Me._scs.InputPioggia)
        With slp
            Dim dlt As DialogResult
            dlt = slp.ShowDialog(Me)
            ' Only a non-Nothing Selezione changes the link. The dialog result itself is not
            ' tested.
            If (slp.Selezione IsNot Nothing) Then
                Me.menu_ImpostaGeneraleNome4.Text = slp.Selezione.Nome
                Me._scs.InputPioggia = slp.Selezione
                ' The new input is sent as sender so listeners can update their combos.
                RaiseEvent ChanveRefPluviogramma(Me._scs.InputPioggia, EventArgs.Empty)
            End If

        End With
    End Sub

    Private Sub AssociatoAPluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_SeparaPluviogramma.Click
        ' Unlinking raises the same event with Nothing as sender.
        Me._scs.InputPioggia = Nothing
        RaiseEvent ChanveRefPluviogramma(Me._scs.InputPioggia, EventArgs.Empty)

    End Sub

    Private Sub CalcoloIdrogrammaPluviogramma(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_VisualizzaPluviogramma.Click

        Dim p As IPluviogramma = Me._scs.InputPioggia
        If p Is Nothing Then Exit Sub
        ' A chart is drawn only for a linked rainfall that has already been calculated.
        If Not Me._scs.InputPioggia.IsPluviogrammaCalcolato Then Exit Sub
        ' Each click opens a new chart window, separate from the hydrograph form.
        Dim frm As New FormGrafico
        frm.Graph = PluvBase.CreaGrafico(frm.PanelGrafico)
        Me._scs.InputPioggia.DisegnaPluviogramma(frm.Graph)

        frm.Show(Me)

    End Sub

    Private Sub InDragEnter(sender As System.Object, e As System.Windows.Forms.DragEventArgs) Handles menu_ImpostaGeneraleNome4.DragEnter
        ' Only a dragged List(Of Object) is considered, and only its first item decides the drop
        ' effect.
        Dim canDragAndDrop As Boolean = e.Data.GetDataPresent(GetType(List(Of Object)))
        If Not canDragAndDrop Then Exit Sub
        Dim lst As List(Of Object) = e.Data.GetData(GetType(List(Of Object)))
        Dim pg As IPluviogramma = TryCast(lst(0), IPluviogramma)
        If Not pg Is Nothing Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub tbx_tlag_TextChanged(sender As Object, e As System.EventArgs) Handles tbx_Area.TextChanged, tbx_CN2.TextChanged
        Dim d As Double

        ' The error marks on all controls are cleared on every edit. Only the field being read can
        ' be flagged again.
        Me.errorProvider1.Clear()

        If sender Is Me.tbx_Area Then

            d = Helper.LeggiDouble(Me.tbx_Area, Me.numFormatInfo, Me.errorProvider1)
            ' Area and lag time go to the model on every edit, not on leaving the field.
            Me._scs.Area = d

        Else

            Dim tlag As Double = Helper.LeggiDouble(Me.tbx_CN2, Me.numFormatInfo, Me.errorProvider1)
            Me._scs.Tlag = tlag

        End If

    End Sub

End Class
End Namespace
