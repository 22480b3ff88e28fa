Imports Rtf = DormeTo.Hydrology.Runoff.RtfStringBuilder
Imports DormeTo.Hydrology.Runoff.Metodi
Imports DormeTo.Hydrology.Runoff.Interfaces
Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls

Namespace UserControls
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ScsUser
    Inherits System.Windows.Forms.UserControl
    Implements ICtrl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TextBoxNome As TextBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents DecSupButton As Button
    Friend WithEvents SuperficieTextBox As TextBox
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents Label2 As Label
    Friend WithEvents NumericUpDownIA As NumericUpDown
    Friend WithEvents Label3 As Label
    Friend WithEvents NumericUpDownCN As NumericUpDown
    Friend WithEvents Label5 As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents DecTlagButton As Button
    Friend WithEvents TlagTextBox As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents NumericUpDownDt As NumericUpDown
    Friend WithEvents ToolStripStatusLabel1 As ToolStripStatusLabel
    Friend WithEvents ListView1 As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents ColumnHeader2 As ColumnHeader
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents ColumnHeader4 As ColumnHeader
    Friend WithEvents ColumnHeader5 As ColumnHeader
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents TableLayoutPanel2 As TableLayoutPanel
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents TextBoxQmax As TextBox
    Friend WithEvents DecQButton As Button
    Friend WithEvents Label11 As Label
    Friend WithEvents TextBoxVolAfflusso As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents TextBoxVolDeflusso As TextBox
    Friend WithEvents DecVolButton1 As Button
    Friend WithEvents DecVolButton2 As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents TextBoxHAfflusso As TextBox
    Friend WithEvents DecHAfflButton As Button
    Friend WithEvents Label14 As Label
    Friend WithEvents TextBoxHDeflusso As TextBox
    Friend WithEvents DecHDeflButton As Button
    Friend WithEvents Label15 As Label
    Friend WithEvents TextBoxCoeffDeflusso As TextBox
    Friend WithEvents DecCoeffDeflButton As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents TextBoxCoeffUdom As TextBox
    Friend WithEvents DecCoeffUdomButton As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents DescrUser1 As DescrUser
    Friend WithEvents Label17 As Label
    Friend WithEvents TextBoxTPicco As TextBox
    Friend WithEvents DecTPiccoButton As Button
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBoxDurata As TextBox
    Friend WithEvents DecDurataButton As Button
    Friend WithEvents ToolStrip1 As ToolStrip
    Friend WithEvents ToolStripLabel1 As ToolStripLabel
    Friend WithEvents ToolStripTextBoxPluviogramma As ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As ToolStripSeparator
    Friend WithEvents ToolStripButtonSelezione As ToolStripButton
    Friend WithEvents ToolStripButtonAnnullaSelezione As ToolStripButton
    Friend WithEvents ToolStripButtonGoRef As ToolStripButton
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents ToolStripDropDownButtonGrafico As ToolStripButton
    Friend WithEvents TableLayoutPanel3 As TableLayoutPanel
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents ToolStrip2 As ToolStrip
    Friend WithEvents GraficoToolStripButto As ToolStripSplitButton
    Friend WithEvents RipristinaImpostazioniToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As ToolStripSeparator
    Friend WithEvents HelpToolStripButton As ToolStripButton
    Friend WithEvents HelpProvider1 As HelpProvider

#Region "Variabili"
    ''' <summary>
    ''' Set in the constructor before Inizializza runs, and Nothing until then.
    ''' </summary>
    Private numinfo As System.Globalization.NumberFormatInfo
    ''' <summary>
    ''' Collection Pluviogramma Interface
    ''' </summary>
    ''' <remarks></remarks>
    Private _IPluviogrammacollection As BaseObjectCollection(Of IPluviogramma)
    Private myGraph As Grafico
    Private myGrafico As FormGrafico
#End Region

#Region "Eventhandler ChangeRef"
    ''' <summary>
    ''' Declared with Implements ICtrl.ChangeRef, so handlers attached through the ICtrl interface
    ''' receive the events raised here.
    ''' </summary>
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef

    ''' <summary>
    ''' sono presenti collegamenti nella scheda di calcolo
    ''' </summary>
    ''' <remarks></remarks>
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

#End Region


    Public Sub New()

        ' Chiamata richiesta dalla finestra di progettazione.
        InitializeComponent()
        'Aggiungere le eventuali istruzioni di inizializzazione dopo la chiamata a InitializeComponent().

        Me.numinfo = New System.Globalization.NumberFormatInfo()
        ' Only the invariant decimal separator is copied in, so numbers formatted with numinfo do
        ' not depend on the user's regional settings.
        Me.numinfo.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        ' An empty group separator keeps thousands separators out of formatted numbers, so a value
        ' written with numinfo reads back as a single number.
        numinfo.NumberGroupSeparator = ""
        ' Runs after InitializeComponent and after numinfo is set, so Inizializza can use both the
        ' designer-created controls and the number format.
        Inizializza()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose always runs, even if disposing the component
        ' container throws.
        Try
            ' components stays Nothing when the designer added no components. When disposing is
            ' False, as on the finalizer path, the managed components are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' disposing is passed through unchanged, so the base class can tell an explicit
            ' Dispose call from finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
