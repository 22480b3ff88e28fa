Imports System.IO
Imports AlroNix.Common.Service.Wmi
Imports Xunit

''' <summary>
''' Stato della licenza senza file di licenza e senza server: la versione di valutazione.
''' Un'unica classe, perché ServiceManager tiene il suo stato in campi Shared. Senza chiavi
''' ogni file di licenza presente è rifiutato e cancellato già alla creazione di ServiceManager.
''' </summary>
Public Class LicenzaTests

    <Fact>
    Public Sub SenzaFileDiLicenza_ServizioInizializzato_NonLicenziato()
        Dim sm As New ServiceManager(8, 1, False)
        Assert.True(sm.IsServizioInizializzato)
        Assert.False(sm.License.Check)
        Assert.False(sm.License.CheckWithoutTimeLimit)
        Assert.Equal(String.Empty, sm.License.SoftwareCode)
        Assert.False(sm.ConnessioneDisponibile)
    End Sub

    <Fact>
    Public Sub FileDiLicenzaNonDecodificabile_Rifiutato()
        Dim sm As New ServiceManager(8, 1, False)
        Dim percorso As String = LicenseSW.GetLcenseFilePath
        File.WriteAllBytes(percorso, New Byte() {1, 2, 3, 4, 5, 6, 7, 8})
        sm.License.ReadLicense()
        Assert.False(sm.License.CheckWithoutTimeLimit)
        Assert.False(File.Exists(percorso))
    End Sub

    <Fact>
    Public Sub Sistema_ImprontaStabile()
        Dim a As Sistema = Sistema.CreateSystem
        Dim b As Sistema = Sistema.CreateSystem
        Assert.False(String.IsNullOrEmpty(a.DiskDriveID))
        Assert.Equal(a.DiskDriveID, b.DiskDriveID)
        Assert.Equal(a.LogicalDiskID, b.LogicalDiskID)
        Assert.Equal(a.MacAddress, b.MacAddress)
        Assert.Equal(a.ProcessorID, b.ProcessorID)
    End Sub

    <Fact>
    Public Sub Attivazione_NonInLinea_OffreIlPercorsoSuFile()
        Dim sm As New ServiceManager(8, 1, False)
        Using f As New Attivazione(sm)
            f.Show()
            Dim limite As DateTime = Now.AddSeconds(20)
            Do Until f.ButtonInserisciFile.Enabled OrElse Now > limite
                Application.DoEvents()
                Threading.Thread.Sleep(20)
            Loop
            Assert.True(f.ButtonInserisciFile.Enabled)
            Assert.True(f.ButtonCreaRichiesta.Enabled)
            Assert.False(f.ButtonRichiestaAttivazione.Visible)
            Assert.True(f.GroupBox1.Visible)
            Assert.False(f.GroupBox2.Visible)
            f.Close()
        End Using
    End Sub

End Class
