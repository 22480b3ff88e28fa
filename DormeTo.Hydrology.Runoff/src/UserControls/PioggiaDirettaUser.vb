Imports DormeTo.Hydrology.Common.HydrologicGraph
Imports DormeTo.Hydrology.Common.HydrologicGraph.UserControls
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.RunoffEventArgs
Imports DormeTo.Hydrology.Runoff.Dialogs
Imports DormeTo.Hydrology.Runoff.Common

Namespace UserControls
''' <summary>
''' Editor di una curva di pioggia con a e n scritti dall'utente (CurvaPioggiaDiretta): come
''' PioggiaUser, senza la tabella dei punti.
''' </summary>
Public Class PioggiaDirettaUser : Implements ICtrl
    ''' <summary>
    ''' Both events are raised by the program's host code through ICtrl; this editor declares them
    ''' only to satisfy the interface.
    ''' </summary>
    Public Event ChangeRef As ICtrl.ChangeRefEventHandler Implements ICtrl.ChangeRef
    Public Event RefLinkInvoke As ICtrl.RefLinkInvokeEventHandler Implements ICtrl.RefLinkInvoke

    Public Property Curva As CurvaPioggiaDiretta
        Get
            Return _Curva
        End Get
        Set(ByVal value As CurvaPioggiaDiretta)
            ' Handlers are taken off the old curve before it is replaced; SetControlData then
            ' attaches them to the new one. Assigning Nothing detaches them and leaves the
            ' controls showing the old values.
            AddHandlers(True)
            _Curva = value
            SetControlData()
        End Set
    End Property

    Private _Curva As CurvaPioggiaDiretta
    ''' <summary>
    ''' The same format is used to write a and n into the boxes and to parse them back through
    ''' Helper.LeggiDouble, so both directions agree on the separators.
    ''' </summary>
    Private nfi As System.Globalization.NumberFormatInfo
    Private m_Grafico As Grafico
    Private m_Form As FormGrafico

    Public Sub New()
        InitializeComponent()
        ' Stesso formato di PioggiaUser: punto decimale e nessun separatore delle migliaia.
        nfi = New System.Globalization.NumberFormatInfo
        nfi.NumberGroupSeparator = ""
        nfi.NumberDecimalSeparator = System.Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        InizializzaGrafico()
    End Sub

    ''' <summary>
    ''' Runs from the constructor and again after a settings reset, each time building a fresh
    ''' hidden chart form that this control owns and later disposes.
    ''' </summary>
    Private Sub InizializzaGrafico()
        m_Form = New FormGrafico
        m_Grafico = CurvaPioggiaDiretta.CreaGrafico(m_Form.PanelGrafico)
        m_Form.Graph = m_Grafico
    End Sub

    Private Sub PioggiaDirettaUser_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Helper.SetHelp(HelpProvider1)
        ' Each box gets a key filter that matches its content: decimal input for a and n, name
        ' input for the name.
        AddHandler TextBoxA.KeyPress, AddressOf Helper.Decimal_TextBox_KeyPress
        AddHandler TextBoxN.KeyPress, AddressOf Helper.Decimal_TextBox_KeyPress
        AddHandler TextBoxNome.KeyPress, AddressOf Helper.StringName_TextBox_KeyPress
    End Sub

    Private Sub SetControlData()
        If Curva IsNot Nothing Then
            With Curva
                ' Attached here, inside SetControlData, so only a non-null curve gets handlers.
                AddHandlers(False)
                ' Assigning the texts raises the TextChanged handlers, so the name is written back
                ' and a and n are stored again as parsed from the formatted text, not as the
                ' original doubles.
                TextBoxNome.Text = .Nome
                DescrUser1.Element = Curva
                ' Un parametro non ancora scritto (NaN) lascia la casella vuota.
                If Not Double.IsNaN(.a) Then TextBoxA.Text = .a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
                If Not Double.IsNaN(.n) Then TextBoxN.Text = .n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
                ' The chart can only be opened once the curve reports itself calculated.
                GraficoToolStripButton.Enabled = .CurvaCalcolata
                ' Undo is relinked to the chart settings of the curve now shown.
                .UndoReference.LinkToUndoMethod(.ImpostazioniGrafico)
            End With
        End If
    End Sub

    Private Sub Me_PaintControl(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        If Not Curva Is Nothing Then
            Helper.DrawWindowTitle(e.Graphics, Curva.NomeGenerico)
        End If
    End Sub

    Private Sub PioggiaDirettaUser_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Disposed
        ' Detaching lets the curve stop calling into a disposed control; the chart form is
        ' disposed here because this control created it.
        AddHandlers(True)
        m_Form.Dispose()
    End Sub

    ''' <summary>
    ''' rimuovi True removes the four handlers and False adds them, through the curve's indexed
    ''' delegate properties; with no curve nothing happens.
    ''' </summary>
    Private Sub AddHandlers(ByVal rimuovi As Boolean)
        If Curva IsNot Nothing Then
            With Curva
                .CurvaPioggiaCalcolata(rimuovi) = AddressOf CurvaPioggiaCalcolata
                .CurvaPioggiaNoncalcolata(rimuovi) = AddressOf CurvaPioggiaNoncalcolata
                .CurvaPioggiaErrore(rimuovi) = AddressOf CurvaPioggiaErrore
                .CurvaPioggiaAzzerata(rimuovi) = AddressOf CurvaPioggiaAzzerata
            End With
        End If
    End Sub

#Region "Eventi della curva"
    Private Sub CurvaPioggiaAzzerata(ByVal sender As Object, ByVal e As System.EventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        ToolStripStatusLabel1.Text = "Curva azzerata"
        GraficoToolStripButton.Enabled = False
    End Sub

    Private Sub CurvaPioggiaCalcolata(ByVal sender As Object, ByVal e As CurvaPioggiaCalcolataEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgOk16
        ' The calculated values use the same decimal counts and format as the a and n boxes.
        ToolStripStatusLabel1.Text = "Calcolati a= " & e.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi) & " n=" & e.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
        GraficoToolStripButton.Enabled = True
        ' Un grafico aperto viene ridisegnato con i nuovi parametri.
        If m_Form.Visible Then GraficoToolStripButton.PerformButtonClick()
    End Sub

    Private Sub CurvaPioggiaErrore(ByVal sender As Object, ByVal e As CurvaPioggiaErroreEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        ToolStripStatusLabel1.Text = e.Messaggio
    End Sub

    Private Sub CurvaPioggiaNoncalcolata(ByVal sender As Object, ByVal e As CurvaNonCalcolataEventArgs)
        ToolStripStatusLabel1.Image = My.Resources.Resources.be_MsgAvvisoBlack16
        ' The status text joins the reason with the number of data involved.
        ToolStripStatusLabel1.Text = e.Motivo & " N= " & e.NumDati.ToString
        GraficoToolStripButton.Enabled = False
        ' Senza entrambi i parametri non c'è curva da disegnare.
        If m_Form.Visible Then m_Form.Hide()
    End Sub
#End Region

#Region "Parametri"
    Public Sub SetName(ByVal value As String) Implements ICtrl.SetName
        ' The TextChanged handler then carries the new name on to the curve.
        TextBoxNome.Text = value
    End Sub

    Private Sub TextBoxNome_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxNome.TextChanged
        ' Every keystroke renames the curve at once; there is no separate confirm step.
        CType(Curva, BaseObject).Nome = TextBoxNome.Text
    End Sub

    ''' <summary>
    ''' a e n passano alla curva a ogni modifica; un testo non numerico li rende NaN.
    ''' </summary>
    Private Sub Parametro_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBoxA.TextChanged, TextBoxN.TextChanged
        ' Both boxes share this handler, so the sender decides which parameter is set.
        If sender Is TextBoxA Then
            Curva.Set_a(Helper.LeggiDouble(TextBoxA, nfi, ErrorProvider1))
        Else
            Curva.Set_n(Helper.LeggiDouble(TextBoxN, nfi, ErrorProvider1))
        End If
    End Sub

    Private Sub DecButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DecAButton.Click, DecNButton.Click
        Dim d As Decimali
        If sender Is DecAButton Then
            ' The dialog starts from the value parsed from the box. On OK the box is rewritten
            ' from the curve's value using the decimal count now in My.Settings.
            d = New Decimali(TipoCifreDecimali.CurvaA, Helper.LeggiDouble(TextBoxA, nfi, ErrorProvider1), nfi)
        Else
            d = New Decimali(TipoCifreDecimali.CurvaN, Helper.LeggiDouble(TextBoxN, nfi, ErrorProvider1), nfi)
        End If
        d.ShowDialog(Me)
        If d.DialogResult = System.Windows.Forms.DialogResult.OK Then
            If sender Is DecAButton Then
                If Not Double.IsNaN(Curva.a) Then TextBoxA.Text = Curva.a.ToString(Helper.StringaFormato(My.Settings.nbDecA), nfi)
            Else
                If Not Double.IsNaN(Curva.n) Then TextBoxN.Text = Curva.n.ToString(Helper.StringaFormato(My.Settings.nbDecN), nfi)
            End If
        End If
        ' Disposed only after DialogResult has been read.
        d.Dispose()
    End Sub
#End Region

#Region "Grafico"
    Private Sub GraficoToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GraficoToolStripButton.ButtonClick
        ' The panel is hidden during drawing and shown afterwards. The form is shown with this
        ' control as owner only when it is not yet visible, and its menu is refreshed either way.
        m_Form.PanelGrafico.Hide()
        Curva.DisegnaCurva(m_Grafico)
        m_Form.PanelGrafico.Show()
        If Not m_Form.Visible Then
            m_Form.Show(Me)
        End If
        m_Form.UpdateMenu()
    End Sub

    Private Sub RipristinaImpostazioniToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RipristinaImpostazioniToolStripMenuItem.Click
        ' Settings are reset and applied to the curve before the old chart form is disposed and
        ' rebuilt, so the new chart starts from the restored settings.
        Curva.ImpostazioniGrafico.Reset()
        Curva.SetImpostazioniGrafico()
        m_Form.Dispose()
        InizializzaGrafico()
        ' The notice appears only while the setting allows it; its check box can turn it off for
        ' later resets.
        If My.Settings.MostraAvvisoRipristinoGrafico Then
            Dim formConferma As New ConfermaImpGrafico
            formConferma.ShowDialog(Me)
            formConferma.Dispose()
        End If
    End Sub
#End Region

#Region " Help "
    Private Sub HelpToolStripButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles HelpToolStripButton.Click
        ' Help opens the topic given by the keyword registered for this control on HelpProvider1.
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, HelpProvider1.GetHelpKeyword(Me))
    End Sub
#End Region
End Class
End Namespace
