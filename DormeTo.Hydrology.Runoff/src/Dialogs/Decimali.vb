' Dialog for choosing how many decimal digits one category of quantity is shown with, previewing a
' sample value at that precision. The constructor reads the category's current digit count from
' application settings into nm, the Load handler puts it into the spinner and preview, and each
' spinner change updates nm and redraws the preview. OK writes nm back to the same setting and
' saves; Cancel closes without writing anything.
Option Strict Off
Option Explicit On
Imports System.Globalization
Imports DormeTo.Hydrology.Runoff.Common

Namespace Dialogs
<System.Runtime.InteropServices.ComVisible(False)> Public Class Decimali
    ''' <summary>
    ''' Working digit count, shared by the constructor, Load, the spinner handler and OK.
    ''' </summary>
    Dim nm As Integer
    Dim _valore As Double
    Dim Formato As NumberFormatInfo
    Private _tipo As Enums.TipoCifreDecimali

    Sub New(tipo As Enums.TipoCifreDecimali, valore As Double, provider As NumberFormatInfo)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' A NaN sample becomes 0, so the preview still shows digits to count.
        Me._valore = IIf(Double.IsNaN(valore), 0, valore)
        Formato = provider
        Me._tipo = tipo
        ' Add any initialization after the InitializeComponent() call.

        Select Case _tipo
            Case Enums.TipoCifreDecimali.AltezzaPioggia
                nm = My.Settings.nbDecPiogge
            Case Enums.TipoCifreDecimali.Tempo
                nm = My.Settings.nbDecTempi
            Case Enums.TipoCifreDecimali.CurvaA
                nm = My.Settings.nbDecA
            Case Enums.TipoCifreDecimali.CurvaN
                nm = My.Settings.nbDecN
            Case Enums.TipoCifreDecimali.CurvaR
                nm = My.Settings.nbDecR
            Case Enums.TipoCifreDecimali.Superficie
                nm = My.Settings.nbDecSuperfici
            Case Enums.TipoCifreDecimali.Portata
                nm = My.Settings.nbDecPortate
            Case Enums.TipoCifreDecimali.Volume
                nm = My.Settings.nbDecVolumi
            Case Enums.TipoCifreDecimali.CoefficienteDeflusso
                nm = My.Settings.nbDecCoeffDeflusso
            Case Enums.TipoCifreDecimali.CoefficienteUdometrico
                nm = My.Settings.nbDecCoeffUdometrico
        End Select
    End Sub

    Private Sub Decimali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Setting Value can raise ValueChanged, which redraws the preview again; a stored count
        ' outside the spinner's Minimum/Maximum makes this assignment throw.
        NumericUpDown1.Value = nm
        TextBox1.Text = _valore.ToString(Helper.StringaFormato(nm), Formato)

    End Sub
    ''' <summary>
    ''' Writes to the same setting the constructor read. A tipo with no matching Case changes
    ''' nothing, but Save still runs.
    ''' </summary>
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Select Case _tipo
            Case Enums.TipoCifreDecimali.AltezzaPioggia
                My.Settings.nbDecPiogge = nm
            Case Enums.TipoCifreDecimali.Tempo
                My.Settings.nbDecTempi = nm
            Case Enums.TipoCifreDecimali.CurvaA
                My.Settings.nbDecA = nm
            Case Enums.TipoCifreDecimali.CurvaN
                My.Settings.nbDecN = nm
            Case Enums.TipoCifreDecimali.CurvaR
                My.Settings.nbDecR = nm
            Case Enums.TipoCifreDecimali.Superficie
                My.Settings.nbDecSuperfici = nm
            Case Enums.TipoCifreDecimali.Portata
                My.Settings.nbDecPortate = nm
            Case Enums.TipoCifreDecimali.Volume
                My.Settings.nbDecVolumi = nm
            Case Enums.TipoCifreDecimali.CoefficienteDeflusso
                My.Settings.nbDecCoeffDeflusso = nm
            Case Enums.TipoCifreDecimali.CoefficienteUdometrico
                With My.Settings
                    .nbDecCoeffUdometrico = nm
                End With
        End Select
        ' Persists the change so later sessions start with it.
        My.Settings.Save()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' Only nm changed while the dialog was open, so closing here leaves the settings as they were.
    ''' </summary>
    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub NumericUpDown1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged
        ' Value is Decimal; the implicit conversion to Integer compiles only because Option Strict
        ' is Off.
        nm = NumericUpDown1.Value
        TextBox1.Text = _valore.ToString(Helper.StringaFormato(nm), Formato)
    End Sub
End Class
End Namespace
