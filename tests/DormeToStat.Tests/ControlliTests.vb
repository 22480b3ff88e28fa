Imports System.Globalization
Imports DormeTo.Stat.Dialogs
Imports DormeTo.Stat.Enums
Imports DormeTo.Stat.UserControls
Imports Xunit

''' <summary>
''' Drives the series controls and dialogs through their own buttons with PerformClick, then checks
''' the bound sample, the count text box, the raised states and the saved setting. Most tests first
''' host the control in a shown form through Ospita and close that form at the end. The decimals
''' test depends on a WinForms timer that keeps ticking inside the modal dialogs' own message loop.
''' The settings test writes the real user setting and restores the old value in Finally.
''' </summary>
Public Class ControlliTests

    ''' <summary>
    ''' Shows the control in a new form and pumps pending messages, so handles and bindings exist
    ''' before the test clicks or reads anything; the caller disposes the returned form.
    ''' </summary>
    Private Shared Function Ospita(c As Control) As Form
        Dim f As New Form
        f.Controls.Add(c)
        f.Show()
        Application.DoEvents()
        Return f
    End Function

    <Fact>
    Public Sub SerieUser_AggiungeConIPropriPulsantiEMostraIlConteggio()
        Dim su As New SerieUser
        Using f = Ospita(su)
            Dim stati As New List(Of TipoStatoSerie)
            ' Setting SerieDati below must not add to this list, since after the add and confirm
            ' only DatoImmesso is expected.
            AddHandler su.StatoSerieModificato, Sub(o, e) stati.Add(e.Stato)
            su.SerieDati = New Serie(New List(Of Double) From {1, 2}, Nothing)
            Assert.Equal("2", su.FirstDetailTextBox.Text)
            ' Add, then typing in NameTextBox and confirming, appends 3.5 as the third value, so
            ' the binding position moves to index 2.
            su.AddButton.PerformClick()
            su.NameTextBox.Text = "3.5"
            su.ConfirmButton2.PerformClick()
            Assert.Equal({1.0, 2.0, 3.5}, su.SerieDati.Campione)
            Assert.Equal("3", su.FirstDetailTextBox.Text)
            Assert.Equal(2, su.SerieBindingSource.Position)
            Assert.Equal(New TipoStatoSerie() {TipoStatoSerie.DatoImmesso}, stati.ToArray())
            ' Delete removes the current row and the count falls back to 2; Refresh then leaves it
            ' at 0.
            su.DeleteButton.PerformClick()
            Assert.Equal("2", su.FirstDetailTextBox.Text)
            su.RefreshButton.PerformClick()
            Assert.Equal("0", su.FirstDetailTextBox.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SerieUser_ModificaDiUnoDiDueValoriUgualiCambiaQuello()
        Dim su As New SerieUser
        Using f = Ospita(su)
            su.SerieDati = New Serie(New List(Of Double) From {5, 5}, Nothing)
            ' With two equal values, position 1 selects the second one, and the edit must change
            ' that row rather than the first value found equal to it, giving {5, 7}.
            su.SerieBindingSource.Position = 1
            su.EditButton.PerformClick()
            su.NameTextBox.Text = "7"
            su.ConfirmButton2.PerformClick()
            Assert.Equal({5.0, 7.0}, su.SerieDati.Campione)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub SerieUserEReadOnly_SerieVuota_IDecimaliDelValoreSiAprono()
        Dim su As New SerieUser
        Dim ro As New ReadOnlySerieUser
        Using f = Ospita(su)
            f.Controls.Add(ro)
            su.SerieDati = New Serie(New List(Of Double), Nothing)
            ro.SerieDati = New Serie(Nothing)
            ro.AggiornaDati()
            Dim aperti As Integer = 0
            ' Each button opens a modal Decimali that blocks PerformClick. This timer closes every
            ' open Decimali and counts it, so both clicks return and the test expects two dialogs
            ' even for empty series.
            Using t As New Timer With {.Interval = 100}
                AddHandler t.Tick, Sub()
                                       For Each d In Application.OpenForms.OfType(Of Decimali).ToList()
                                           aperti += 1 : d.Close()
                                       Next
                                   End Sub
                t.Start()
                su.DecDatoButton.PerformClick()
                ro.DecimalsDataButton.PerformClick()
            End Using
            Assert.Equal(2, aperti)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ReadOnlySerieUser_OrdinaCrescente()
        Dim ro As New ReadOnlySerieUser
        Using f = Ospita(ro)
            ro.SerieDati = New Serie(Nothing)
            ro.SerieDati.AddDato(New List(Of Double) From {3, 1, 2})
            ro.AggiornaDati()
            ' After sorting, the first item of the binding source and the size text also show that
            ' the view follows the reordered sample.
            ro.SortAscending()
            Assert.Equal({1.0, 2.0, 3.0}, ro.SerieDati.Campione)
            Assert.Equal(1.0, ro.DataBindingSource(0))
            Assert.Equal("3", ro.DimensionTextBox.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub Decimali_OkSalvaLImpostazione()
        ' Kept so the persisted value can be restored whatever the assertions do.
        Dim prima As Integer = SettingsAccessor.Settings.nbDecMedia
        Try
            Using d As New Decimali(TipoCifreDecimali.Media, 1.23456, NumberFormatInfo.InvariantInfo)
                d.Show()
                ' Picks a value that differs from the stored one (5, or 6 when it is already 5),
                ' so the check after Reload proves that OK saved it.
                d.DecimalsUpDown.Value = If(prima = 5, 6, 5)
                d.OkButton.PerformClick()
                Assert.Equal(DialogResult.OK, d.DialogResult)
            End Using
            SettingsAccessor.Settings.Reload()
            Assert.Equal(If(prima = 5, 6, 5), SettingsAccessor.Settings.nbDecMedia)
        Finally
            SettingsAccessor.Settings.nbDecMedia = prima
            SettingsAccessor.Settings.Save()
        End Try
    End Sub

    <Fact>
    Public Sub TextInput_OkLeggeLeRigheIncollate()
        Using t As New TextInput
            t.Show()
            ' "1,5" is read as 1.5, while "0" and "x" are missing from RetValues, which leaves
            ' {1.5, 2.0}.
            t.SerieDatiTextBox.Lines = {"1,5", "0", "x", "2"}
            t.OK_Button.PerformClick()
            Assert.Equal(DialogResult.OK, t.DialogResult)
            Assert.Equal({1.5, 2.0}, t.RetValues)
        End Using
    End Sub

End Class
