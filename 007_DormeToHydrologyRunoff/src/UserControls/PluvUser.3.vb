Imports DormeTo.Hydrology.Runoff.Common
Imports DormeTo.Hydrology.Runoff.Delegates
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Common.Interfaces
Imports DormeTo.Hydrology.Runoff.UserControls

Namespace UserControls
    Partial Public Class PluvUser
        Inherits System.Windows.Forms.UserControl
        Implements ICtrl

        Private aco As System.Globalization.NumberFormatInfo
        Private acr As DormeTo.Hydrology.Common.HydrologicGraph.UserControls.FormGrafico

        Private Sub acu(ByVal a As Boolean)
            If acn IsNot Nothing Then
                ' The same flag is passed for all three handlers on acn. Nothing happens while acn
                ' is Nothing.
                acn.PluviogrammaErrore(a) = New PluviogrammaErroreDelegate(AddressOf acu)
                acn.PluviogrammaCalcolato(a) = New GenericEventDelegate(AddressOf adc)
                acn(a) = New GenericEventDelegate(AddressOf adb)
            End If
        End Sub

        Private Sub acw(ByVal sender As Object, ByVal e As EventArgs) Handles bpa.SelectedIndexChanged
            Dim posizione As PosizionePicco
            ' The slider is editable only for Chicago (4) and the step list only for a chosen peak
            ' position (3). Indexes 0 to 2 are fixed presets.
            bpe.Enabled = bpa.SelectedIndex = 4
            bot.Enabled = bpa.SelectedIndex = 3
            If bpa.SelectedIndex = 0 Then
                bpe.Value = 50
                posizione = PosizionePicco.Centrale
            ElseIf bpa.SelectedIndex = 1 Then
                bpe.Value = 0
                posizione = PosizionePicco.Iniziale
            ElseIf bpa.SelectedIndex = 2 Then
                bpe.Value = 100
                posizione = PosizionePicco.Finale
            ElseIf bpa.SelectedIndex = 3 Then
                acx()
                If boy.SelectedIndex <> -1 Then
                    ' The selected step maps to a percentage, e.g. index 2 of 5 items gives 2 / 4
                    ' * 100 = 50.
                    bpe.Value = CInt(boy.SelectedIndex / (boy.Items.Count - 1) * 100)
                Else
                    bpe.Value = 0
                End If
                posizione = PosizionePicco.PosizionePicco
                acu(acn.Durata, acn.Intervallo)
                acx(boy, EventArgs.Empty)
            ElseIf bpa.SelectedIndex = 4 Then
                If acn IsNot Nothing AndAlso acn.Tipo = PosizionePicco.Chicago Then
                    ' An existing Chicago ratio (0 to 1) is kept only when the type is already
                    ' Chicago. Otherwise the slider restarts at 0.5.
                    bpe.Value = CInt(acn.r * 100)
                Else
                    bpe.Value = 50
                End If
                posizione = PosizionePicco.Chicago
                ' The Scroll handler is called directly because assigning bpe.Value does not raise
                ' Scroll. Without this call acn.r would keep its previous value.
                ade(bpe, EventArgs.Empty)
            End If
            ' This runs for every index; an index outside 0 to 4 stores the default value of
            ' PosizionePicco.
            acn.Tipo = posizione
        End Sub

        Private Sub acx(ByVal sender As Object, ByVal e As EventArgs) Handles boy.SelectedIndexChanged
            Dim verso As Direzione
            Dim picco As Integer
            If boy.SelectedIndex <> -1 Then
                bpe.Value = CInt(boy.SelectedIndex / (boy.Items.Count - 1) * 100)
                verso = CType(IIf(bow.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                If boy.SelectedItem IsNot Nothing Then
                    ' Items are the step numbers 1 to punti, so picco is 1-based; -1 marks no
                    ' selection.
                    picco = CInt(boy.SelectedItem)
                Else
                    picco = -1
                End If
                acn.PosPicco = picco
                acn.Direzione = verso
            End If
        End Sub

        Private Sub acx()
            boy.SelectedItem = acn.PosPicco
        End Sub

        Private Sub acy(ByVal sender As Object, ByVal e As EventArgs) Handles bow.CheckedChanged
            Dim verso As Direzione
            If acn IsNot Nothing Then
                verso = CType(IIf(bow.Checked, Direzione.Destra, Direzione.Sinistra), Direzione)
                acn.Direzione = verso
            End If
        End Sub

        Private Sub acz(ByVal sender As Object, ByVal e As EventArgs) Handles bpd.TextChanged
            bpf.Clear()
            acn.Durata = Helper.bf(bpd, aco, bpf)
            ' The duration changes the number of steps, so the list is rebuilt before the stored
            ' peak position is selected again.
            acu(acn.Durata, acn.Intervallo)
            acx()
        End Sub

        Private Sub ada(ByVal sender As Object, ByVal e As EventArgs) Handles bpw.ValueChanged
            If acn IsNot Nothing Then
                acn.Intervallo = CInt(bpw.Value)
                acu(acn.Durata, acn.Intervallo)
                acx()
            End If
        End Sub

        Private Sub acu(ByVal durata As Double, ByVal intervallo As Integer)
            Dim punti As Integer = PluvBase.ir(durata, intervallo)
            If punti > 0 Then
                ' The list is rebuilt only when the point count changes, so an unchanged count
                ' keeps the current selection. Zero or fewer points leaves the list empty.
                If boy.Items.Count <> punti Then
                    boy.Items.Clear()
                    For i As Integer = 1 To punti
                        boy.Items.Add(i)
                    Next
                End If
            Else
                boy.Items.Clear()
            End If
        End Sub

        Private Sub adb(ByVal sender As Object, ByVal e As EventArgs)
            Dim grafico As DormeTo.Hydrology.Runoff.Interfaces.IPlottable
            Dim presente As Boolean = CType(sender, Pluviogramma).Pioggia IsNot Nothing
            If presente Then
                bqi.Text = CType(sender, Pluviogramma).Pioggia.Nome
            Else
                bqi.Text = k.aud(28563)
            End If
            bqm.Enabled = presente
            bqo.Enabled = presente AndAlso CType(sender, Pluviogramma).Pioggia.CurvaCalcolata
            bql.Enabled = presente
            ' Only a plottable rainfall links its chart settings to the undo list.
            If presente AndAlso TypeOf CType(sender, Pluviogramma).Pioggia Is DormeTo.Hydrology.Runoff.Interfaces.IPlottable Then
                grafico = CType(CType(sender, Pluviogramma).Pioggia, DormeTo.Hydrology.Runoff.Interfaces.IPlottable)
                acn.UndoReference.LinkToUndoMethod(CType(grafico.ImpostazioniGrafico, DormeTo.Common.Undo.Interfaces.IRecordable))
            End If
            acx()
        End Sub

        Private Sub adc(ByVal sender As Object, ByVal e As EventArgs)
            Dim subItem As ListViewItem.ListViewSubItem
            Dim pluv As Pluviogramma = CType(sender, Pluviogramma)
            Dim valore As Double
            bpo.Items.Clear()
            For i As Integer = 1 To pluv.PuntiPluviogramma
                Dim item As New ListViewItem(i.ToString())
                ' Each row spans one step: with Intervallo 10, row 3 runs from 20 / 60 = 0.33 to
                ' 30 / 60 = 0.5.
                valore = (i - 1) * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), aco))
                item.SubItems.Add(subItem)
                valore = i * pluv.Intervallo / 60
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), aco))
                item.SubItems.Add(subItem)
                ' Rows are numbered from 1, while the rainfall array is indexed from 0.
                valore = pluv.Pluviogramma(i - 1)
                subItem = New ListViewItem.ListViewSubItem(item, valore.ToString(Helper.StringaFormato(j.ccg.nbDecPiogge), aco))
                item.SubItems.Add(subItem)
                bpo.Items.Add(item)
            Next
            bqr.Enabled = True
            ' An open chart is redrawn through the chart button so it matches the new table.
            If acr.Visible Then
                bqr.PerformButtonClick()
            End If
            bpz.Text = acn.PuntiPluviogramma.ToString()
            bqa.Text = acn.AltezzaTotale.ToString(Helper.StringaFormato(j.ccg.nbDecPiogge), aco)
            bpi.Image = My.Resources.beh
            bpi.Text = k.aud(28019)
        End Sub

        Private Sub acu(ByVal sender As Object, ByVal e As PluviogrammaErroreEventArgs)
            bpo.Items.Clear()
            bpz.Text = ""
            bqa.Text = ""
            bpi.Image = My.Resources.bei
            bpi.Text = e.Errore.ToString() & k.aud(26604) & e.Descrizione
            ' After an error the chart button is disabled and any open chart is hidden, so no
            ' chart of the old rainfall stays on screen.
            bqr.Enabled = False
            If acr.Visible Then
                acr.Hide()
            End If
        End Sub

        Private Sub ade(ByVal sender As Object, ByVal e As EventArgs) Handles bpe.Scroll
            bpk.Text = k.aud(28583) & (bpe.Value / 100).ToString(k.aud(28599))
            Dim rapporto As Double = bpe.Value / 100
            ' Only the Scroll handler writes acn.r. The ValueChanged handler in adf refreshes the
            ' label only, so setting bpe.Value in code leaves the ratio unchanged.
            acn.r = rapporto
        End Sub

        Private Sub adf(ByVal sender As Object, ByVal e As EventArgs) Handles bpe.ValueChanged
            bpk.Text = k.aud(28583) & (bpe.Value / 100).ToString(k.aud(28599))
        End Sub

        Private Sub adg(ByVal sender As Object, ByVal e As EventArgs) Handles bpm.Click
            Dim durata As Double
            Dim dlg As New Decimali(TipoCifreDecimali.Tempo, Helper.bf(bpd, aco, bpf), aco)
            If dlg IsNot Nothing Then
                dlg.ShowDialog(Me)
                If dlg.DialogResult = DialogResult.OK Then
                    durata = Helper.bf(bpd, aco, bpf)
                    If Not Double.IsNaN(durata) Then
                        ' Assigning the text raises TextChanged, so acz recalculates the duration.
                        ' A NaN parse leaves the text untouched.
                        bpd.Text = durata.ToString(Helper.StringaFormato(j.ccg.nbDecTempi), aco)
                    End If
                End If
            End If
        End Sub

    End Class
End Namespace
