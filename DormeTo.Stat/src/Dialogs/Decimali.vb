' Lets the user choose how many decimal digits one kind of statistic is shown with, previewing a
' sample value in that format. The constructor reads the current digit count for the given kind
' from the shared settings into cifre. On load, that count is pushed into the up-down control, and
' each change to the control updates cifre and reformats valore with the given number format. OK
' writes cifre back to the same setting and saves; Cancel only closes.
Imports DormeTo.Stat.Enums

Namespace Dialogs
Public Class Decimali
    ''' <summary>
    ''' Digit count being edited; it stays 0 when tipo matches none of the cases in the constructor.
    ''' </summary>
    Private cifre As Integer
    Private valore As Double
    Private provider As Globalization.NumberFormatInfo
    Private type As TipoCifreDecimali
    Public Sub New(ByVal tipo As TipoCifreDecimali, ByVal valore As Double, ByVal provider As Globalization.NumberFormatInfo)
        MyBase.New()
        InitializeComponent()
        Me.type = tipo
        Me.valore = valore
        Me.provider = provider
        ' Maps the kind to its settings field; OKButton_Click must use the same mapping so the
        ' value written back goes to the field it was read from.
        Select Case Me.type
            Case TipoCifreDecimali.Minimo
                cifre = SettingsAccessor.Settings.nbDecMin
            Case TipoCifreDecimali.Massimo
                cifre = SettingsAccessor.Settings.nbDecMax
            Case TipoCifreDecimali.DatoSerie
                cifre = SettingsAccessor.Settings.nbDecDato
            Case TipoCifreDecimali.Media
                cifre = SettingsAccessor.Settings.nbDecMedia
            Case TipoCifreDecimali.DevStd
                cifre = SettingsAccessor.Settings.nbDecDevStd
            Case TipoCifreDecimali.CoeffVariazione
                cifre = SettingsAccessor.Settings.nbDecCoeffVariazione
            Case TipoCifreDecimali.Asimmetria
                cifre = SettingsAccessor.Settings.nbDecAsimmetria
        End Select
    End Sub
    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Select Case Me.type
            Case TipoCifreDecimali.Minimo
                SettingsAccessor.Settings.nbDecMin = Me.cifre
            Case TipoCifreDecimali.Massimo
                SettingsAccessor.Settings.nbDecMax = Me.cifre
            Case TipoCifreDecimali.DatoSerie
                SettingsAccessor.Settings.nbDecDato = Me.cifre
            Case TipoCifreDecimali.Media
                SettingsAccessor.Settings.nbDecMedia = Me.cifre
            Case TipoCifreDecimali.DevStd
                SettingsAccessor.Settings.nbDecDevStd = Me.cifre
            Case TipoCifreDecimali.CoeffVariazione
                SettingsAccessor.Settings.nbDecCoeffVariazione = Me.cifre
            Case TipoCifreDecimali.Asimmetria
                SettingsAccessor.Settings.nbDecAsimmetria = Me.cifre
        End Select
        ' Settings are saved only here, so changes made in the up-down control are lost on Cancel.
        SettingsAccessor.Settings.Save()
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub
    Private Sub NumericUpDown1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DecimalsUpDown.ValueChanged
        ' Keeps cifre in step with the control, so OK stores the last digit count chosen.
        cifre = Convert.ToInt32(DecimalsUpDown.Value)
        Me.ValueTextBox.Text = Me.valore.ToString(KeyPressFilter.CreateZeroPrefix(cifre), Me.provider)
    End Sub

    Private Sub Initialize() Handles MyBase.Load
        ' Setting Value can raise ValueChanged, which fills the preview; the next line still fills
        ' it when the value is unchanged and no event fires.
        DecimalsUpDown.Value = cifre
        Me.ValueTextBox.Text = Me.valore.ToString(KeyPressFilter.CreateZeroPrefix(cifre), Me.provider)
    End Sub
End Class
End Namespace
