Imports System.Globalization
Imports Undo
Imports Utility
Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class SerieUser
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' Components are disposed only on an explicit Dispose call, not from the finalizer,
            ' because other managed objects may already be finalized by then. The Nothing check
            ' covers a control that never created a container.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' The base Dispose sits in Finally so the control still releases its own handle and
            ' resources even when disposing the components throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private _components As System.ComponentModel.IContainer

    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents BindingNavigator1 As System.Windows.Forms.BindingNavigator
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ApriToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SalvaToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ChiudiToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingSourceDati As System.Windows.Forms.BindingSource
    Friend WithEvents CurrTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DimTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MinTextBox As System.Windows.Forms.TextBox
    Friend WithEvents MaxTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents MediaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents SqmTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents CoeffVarTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AsimmetriaTextBox As System.Windows.Forms.TextBox
    Friend WithEvents DecMinButton As System.Windows.Forms.Button
    Friend WithEvents DecMaxButton As System.Windows.Forms.Button
    Friend WithEvents DecMediaButton As System.Windows.Forms.Button
    Friend WithEvents DecDevStdButton As System.Windows.Forms.Button
    Friend WithEvents DecCoeffVarButton As System.Windows.Forms.Button
    Friend WithEvents DecAsimmetriaButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As Button
    Friend WithEvents DecDatoButton As Button
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents SortAscButton As Button
    Friend WithEvents SortDescButton As Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents TableLayoutPanel4 As TableLayoutPanel
    Friend WithEvents TableLayoutPanel5 As TableLayoutPanel
    Friend WithEvents Label10 As Label
    Friend WithEvents SommaTextBox As TextBox
    Friend WithEvents DecSommaButton As Button
    Friend WithEvents AddDatiToolStripButton As ToolStripButton
    Friend WithEvents EditDatiToolStripButton As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator

#Region "Variabili"
    Private _serie As Serie
    ''' <summary>
    ''' Imposta il formato numerico per i dati inseriti,
    ''' in questo caso senza separatore di migliaia
    ''' e con il punto decimale
    ''' </summary>
    ''' <remarks></remarks>
    Private _numberFormat As NumberFormatInfo
    Private _isAdding As Boolean = False
    Public Event StatoSerieModificato As StatoSerieModificatoEventHandler
#End Region
#Region "New"
    ''' <summary>
    ''' The controls are created inside InitializeComponent, so the number format is assigned only
    ''' after that call. Reaching the list box any earlier would find it Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()


        ' Aggiungi qualsiasi inizializzazione dopo la chiamata a InitializeComponent().
        _numberFormat = New NumberFormatInfo
        ' An empty group separator stops thousands from being split into groups, so a value keeps
        ' one unbroken run of digits.
        _numberFormat.NumberGroupSeparator = ""
        ' The invariant decimal separator is ".", so 1234.5 is shown as "1234.5" and never as
        ' "1.234,5" under an Italian culture.
        _numberFormat.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' The list box applies this provider when it formats each value, so the shown numbers
        ' never depend on the user's regional settings. It only takes effect while formatting is
        ' enabled on the list.
        SerieListBox.FormatInfo = _numberFormat

    End Sub
#End Region
End Class

End Namespace
