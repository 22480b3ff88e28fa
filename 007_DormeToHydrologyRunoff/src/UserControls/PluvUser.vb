Imports System.ComponentModel
Imports System.Globalization
Imports DormeTo.Hydrology.Common
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Common.HydrologicGraph

Namespace UserControls
    <Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
    Partial Public Class PluvUser : Inherits UserControl
        Implements ICtrl

        'Richiesto da Progettazione Windows Form
        Private components As System.ComponentModel.IContainer

        ''' <summary>
        ''' With WithEvents, Handles clauses in this class bind to these fields. Assigning a new
        ''' control to one of them moves its handlers from the old control to the new one.
        ''' </summary>
        Friend WithEvents PosPiccoGroupBox As System.Windows.Forms.GroupBox
        Friend WithEvents Label6 As System.Windows.Forms.Label
        Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
        Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
        Friend WithEvents Label5 As System.Windows.Forms.Label
        Friend WithEvents IntPiccoComboBox As System.Windows.Forms.ComboBox
        Friend WithEvents Label3 As System.Windows.Forms.Label
        Friend WithEvents TipoPluvComboBox As System.Windows.Forms.ComboBox
        Friend WithEvents Label2 As System.Windows.Forms.Label
        Friend WithEvents Label1 As System.Windows.Forms.Label
        Friend WithEvents DurataTextBox As System.Windows.Forms.TextBox
        Friend WithEvents TrackBarR As System.Windows.Forms.TrackBar
        Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
        Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
        Friend WithEvents LabelPos As System.Windows.Forms.Label
        Friend WithEvents Panel1 As System.Windows.Forms.Panel
        Friend WithEvents DecPioggiaButton As System.Windows.Forms.Button
        Friend WithEvents Panel2 As System.Windows.Forms.Panel
        Friend WithEvents ListView1 As System.Windows.Forms.ListView
        Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
        Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
        Friend WithEvents Label7 As System.Windows.Forms.Label
        Friend WithEvents TextBoxNome As System.Windows.Forms.TextBox
        Friend WithEvents Panel4 As System.Windows.Forms.Panel
        Friend WithEvents IntervalloNumericUpDown As System.Windows.Forms.NumericUpDown
        Friend WithEvents Label10 As System.Windows.Forms.Label
        Friend WithEvents TextBoxNIntervalli As System.Windows.Forms.TextBox
        Friend WithEvents TextBoxAltezzaTotale As System.Windows.Forms.TextBox
        Friend WithEvents DecAltezzaButton As System.Windows.Forms.Button
        Friend WithEvents Label9 As System.Windows.Forms.Label
        Friend WithEvents Label11 As System.Windows.Forms.Label
        Friend WithEvents ToolStripTextBoxCurvaPioggia As System.Windows.Forms.ToolStripTextBox
        Friend WithEvents ToolStripButtonSelezione As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripButtonAnnullaSelezione As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripButtonGoRef As System.Windows.Forms.ToolStripButton
        Friend WithEvents ToolStripDropDownButtonGrafico As System.Windows.Forms.ToolStripButton
        Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
        Friend WithEvents GraficoToolStripButton As System.Windows.Forms.ToolStripSplitButton
        Friend WithEvents RipristinaImpostazioniToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
        Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton

        ''' <summary>
        ''' This format has no group separator and uses the invariant "." decimal separator, so
        ''' 1234.5 is written as "1234.5" in any user culture, never "1,234.5" or "1234,5".
        ''' </summary>
        Private _myNumberFormat As NumberFormatInfo
        Private _curveoPluviometriche As BaseObjectCollection(Of ICurvaPioggia)
        Private _grafico As Grafico
        Private _FormGrf As FormGrafico

        ''' <summary>
        ''' InitializeComponent runs first so the controls exist, and _myNumberFormat is set before
        ''' Inizializza so that call never sees it as Nothing.
        ''' </summary>
        Public Sub New()

            ' Chiamata richiesta da Progettazione Windows Form.
            InitializeComponent()

            ' Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata InitializeComponent().
            _myNumberFormat = New NumberFormatInfo With {
                .NumberGroupSeparator = "",
                .NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
            }
            ' This call must stay after both the control setup and the number format assignment.
            Inizializza()
        End Sub

        'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub Dispose(ByVal disposing As Boolean)
            ' Finally makes the base Dispose run even if disposing the components throws.
            Try
                ' Components are released only on an explicit Dispose, not from the finalizer, and
                ' only when the container was created.
                If disposing AndAlso components IsNot Nothing Then
                    components.Dispose()
                End If
            Finally
                MyBase.Dispose(disposing)
            End Try
        End Sub

        ''' <summary>
        ''' Because of Implements, a handler added through ICtrl and one added through this class
        ''' share the same event.
        ''' </summary>
        Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

        Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke
    End Class
End Namespace
