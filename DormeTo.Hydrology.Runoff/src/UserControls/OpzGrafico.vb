' Shows chart display options for a single chart type and keeps them in My.Settings, with no local
' copy of any value. The TipoGrafico passed to the constructor picks the group of setting names
' used. When the control loads, setControlls copies that group into the check boxes and text
' boxes. After that, two shared event handlers write each text or check change straight back,
' choosing the setting field by which control raised the event. The three Y2 controls are enabled
' and stored only for Probabilistico and Idrogramma. ResetButton restores the settings defaults
' and refills the controls.
Imports DormeTo.Hydrology.Runoff.Enums
Imports DormeTo.Hydrology.Runoff.Common

Namespace UserControls
''' <summary>
''' Options for one chart type, chosen at construction. Every edit in a control is written straight
''' into the matching My.Settings field for that type, with no apply or cancel step. Both handlers and
''' setControlls branch on tipo in the same five-way pattern. A new field or chart type must be
''' added in all three places to be both shown and stored.
''' </summary>
Public Class OpzGrafico

    ''' <summary>
    ''' Set once in the constructor and never reassigned. It picks which family of My.Settings fields (stz,
    ''' prb, cur, plu, idr) the controls read and write.
    ''' </summary>
    Private tipo As TipoGrafico

    Public Sub New(ByVal tipoGrafico As TipoGrafico)
        InitializeComponent()
        ' InitializeComponent runs before tipo is stored, so any change event raised while the
        ' designer code sets initial control properties sees tipo at the enum's default value. The
        ' real values arrive only later, when Load calls setControlls after tipo has been set.
        Me.tipo = tipoGrafico
    End Sub

    ''' <summary>
    ''' Shared TextChanged handler for the four title text boxes. It first picks the field group by
    ''' tipo, then the field by testing which box is the sender. TextChanged fires on every edit, so
    ''' the setting follows the box keystroke by keystroke: typing "Q" and then "m" stores "Q" and
    ''' then "Qm". Nothing in this class calls My.Settings.Save, so these writes change only the
    ''' in-memory settings object.
    ''' </summary>
    Private Sub TestoPreseWithAssociated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TitoloAsseYTextBox.TextChanged, TitoloAsseXTextBox.TextChanged, TitoloLegendaTextBox.TextChanged, TitoloAsseY2TextBox.TextChanged
        ' A tipo that is none of the five values tested below matches no branch, so nothing is
        ' written. The check box handler and setControlls behave the same way for such a value.
        If Me.tipo = TipoGrafico.SerieOsservazioni Then
            ' Is compares references. All four boxes raise this one handler, and the sender's
            ' identity is the only thing that tells them apart.
            If sender Is Me.TitoloLegendaTextBox Then
                My.Settings.gr_stz_legenda_titolo = Me.TitoloLegendaTextBox.Text
            ElseIf sender Is Me.TitoloAsseXTextBox Then
                My.Settings.gr_stz_titolo_assex = Me.TitoloAsseXTextBox.Text
            ElseIf sender Is Me.TitoloAsseYTextBox Then
                My.Settings.gr_stz_titolo_assey = Me.TitoloAsseYTextBox.Text
            End If
        ElseIf Me.tipo = TipoGrafico.Probabilistico Then
            If sender Is Me.TitoloLegendaTextBox Then
                My.Settings.gr_prb_legenda_titolo = Me.TitoloLegendaTextBox.Text
            ElseIf sender Is Me.TitoloAsseXTextBox Then
                My.Settings.gr_prb_titolo_assex = Me.TitoloAsseXTextBox.Text
            ElseIf sender Is Me.TitoloAsseYTextBox Then
                My.Settings.gr_prb_titolo_assey = Me.TitoloAsseYTextBox.Text
            ElseIf sender Is Me.TitoloAsseY2TextBox Then
                My.Settings.gr_prb_titolo_assey2 = Me.TitoloAsseY2TextBox.Text
            End If
        ElseIf Me.tipo = TipoGrafico.CurvaPioggia Then
            If sender Is Me.TitoloLegendaTextBox Then
                My.Settings.gr_cur_legenda_titolo = Me.TitoloLegendaTextBox.Text
            ElseIf sender Is Me.TitoloAsseXTextBox Then
                My.Settings.gr_cur_titolo_assex = Me.TitoloAsseXTextBox.Text
            ElseIf sender Is Me.TitoloAsseYTextBox Then
                My.Settings.gr_cur_titolo_assey = Me.TitoloAsseYTextBox.Text
            End If

        ElseIf Me.tipo = TipoGrafico.Pluviogramma Then
            If sender Is Me.TitoloLegendaTextBox Then
                My.Settings.gr_plu_legenda_titolo = Me.TitoloLegendaTextBox.Text
            ElseIf sender Is Me.TitoloAsseXTextBox Then
                My.Settings.gr_plu_titolo_assex = Me.TitoloAsseXTextBox.Text
            ElseIf sender Is Me.TitoloAsseYTextBox Then
                My.Settings.gr_plu_titolo_assey = Me.TitoloAsseYTextBox.Text
            End If
        ElseIf Me.tipo = TipoGrafico.Idrogramma Then
            If sender Is Me.TitoloLegendaTextBox Then
                My.Settings.gr_idr_legenda_titolo = Me.TitoloLegendaTextBox.Text
            ElseIf sender Is Me.TitoloAsseXTextBox Then
                My.Settings.gr_idr_titolo_assex = Me.TitoloAsseXTextBox.Text
            ElseIf sender Is Me.TitoloAsseYTextBox Then
                My.Settings.gr_idr_titolo_assey = Me.TitoloAsseYTextBox.Text
            ElseIf sender Is Me.TitoloAsseY2TextBox Then
                My.Settings.gr_idr_titolo_assey2 = Me.TitoloAsseY2TextBox.Text
            End If

        End If
    End Sub

    ''' <summary>
    ''' Same dispatch as the text handler, for the thirteen check boxes in the Handles list, copying
    ''' the Boolean Checked state into the type's flag. A new check box must appear in the Handles
    ''' list and in every branch that should store it. If it is missing from either, toggling it
    ''' leaves My.Settings unchanged.
    ''' </summary>
    Private Sub TestoPreseWithAssociatedCheck(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisegnaTitoloLegendaCheckBox.CheckedChanged, DisegnaLegendaCheckBox.CheckedChanged, DisegnaTitoloCheckBox.CheckedChanged, DisegnaTitoloAsseYCheckBox.CheckedChanged, DisegnaTitoloAsseXCheckBox.CheckedChanged, DisegnaTitoloAsseY2CheckBox.CheckedChanged, TracciaEtichetteY2CheckBox.CheckedChanged, TracciaEtichetteXCheckBox.CheckedChanged, TracciaEtichetteYCheckBox.CheckedChanged, GrigliaYsCheckBox.CheckedChanged, GrigliaYpCheckBox.CheckedChanged, GrigliaXsCheckBox.CheckedChanged, GrigliaXpCheckBox.CheckedChanged
        ' SerieOsservazioni stores eleven flags. DisegnaTitoloAsseY2CheckBox and
        ' TracciaEtichetteY2CheckBox match no branch here and are ignored.
        If Me.tipo = TipoGrafico.SerieOsservazioni Then
            If sender Is Me.DisegnaTitoloCheckBox Then
                My.Settings.gr_stz_titolo_presente = Me.DisegnaTitoloCheckBox.Checked
            ElseIf sender Is Me.GrigliaXpCheckBox Then
                My.Settings.gr_stz_grigliaxP = Me.GrigliaXpCheckBox.Checked
            ElseIf sender Is Me.GrigliaXsCheckBox Then
                My.Settings.gr_stz_grigliaxS = Me.GrigliaXsCheckBox.Checked
            ElseIf sender Is Me.GrigliaYpCheckBox Then
                My.Settings.gr_stz_grigliayP = Me.GrigliaYpCheckBox.Checked
            ElseIf sender Is Me.GrigliaYsCheckBox Then
                My.Settings.gr_stz_grigliayS = Me.GrigliaYsCheckBox.Checked
            ElseIf sender Is Me.DisegnaLegendaCheckBox Then
                My.Settings.gr_stz_draw_legenda = Me.DisegnaLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloLegendaCheckBox Then
                My.Settings.gr_stz_draw_titolo_legenda = Me.DisegnaTitoloLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseXCheckBox Then
                My.Settings.gr_stz_titolo_presente_assex = Me.DisegnaTitoloAsseXCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteXCheckBox Then
                My.Settings.gr_stz_etichette_presenti_assex = Me.TracciaEtichetteXCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseYCheckBox Then
                My.Settings.gr_stz_titolo_presente_assey = Me.DisegnaTitoloAsseYCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteYCheckBox Then
                My.Settings.gr_stz_etichette_presenti_assey = Me.TracciaEtichetteYCheckBox.Checked
            End If
        ElseIf Me.tipo = TipoGrafico.Probabilistico Then
            If sender Is Me.DisegnaTitoloCheckBox Then
                My.Settings.gr_prb_titolo_presente = Me.DisegnaTitoloCheckBox.Checked
            ElseIf sender Is Me.GrigliaXpCheckBox Then
                My.Settings.gr_prb_grigliaxP = Me.GrigliaXpCheckBox.Checked
            ElseIf sender Is Me.GrigliaXsCheckBox Then
                My.Settings.gr_prb_grigliaxS = Me.GrigliaXsCheckBox.Checked
            ElseIf sender Is Me.GrigliaYpCheckBox Then
                My.Settings.gr_prb_grigliayP = Me.GrigliaYpCheckBox.Checked
            ElseIf sender Is Me.GrigliaYsCheckBox Then
                My.Settings.gr_prb_grigliayS = Me.GrigliaYsCheckBox.Checked
            ElseIf sender Is Me.DisegnaLegendaCheckBox Then
                My.Settings.gr_prb_draw_legenda = Me.DisegnaLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloLegendaCheckBox Then
                My.Settings.gr_prb_draw_titolo_legenda = Me.DisegnaTitoloLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseXCheckBox Then
                My.Settings.gr_prb_titolo_presente_assex = Me.DisegnaTitoloAsseXCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteXCheckBox Then
                My.Settings.gr_prb_etichette_presenti_assex = Me.TracciaEtichetteXCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseYCheckBox Then
                My.Settings.gr_prb_titolo_presente_assey = Me.DisegnaTitoloAsseYCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteYCheckBox Then
                My.Settings.gr_prb_etichette_presenti_assey = Me.TracciaEtichetteYCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseY2CheckBox Then
                My.Settings.gr_prb_titolo_presente_assey2 = Me.DisegnaTitoloAsseY2CheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteY2CheckBox Then
                My.Settings.gr_prb_etichette_presenti_assey2 = Me.TracciaEtichetteY2CheckBox.Checked
            End If
        ElseIf Me.tipo = TipoGrafico.CurvaPioggia Then
            If sender Is Me.DisegnaTitoloCheckBox Then
                My.Settings.gr_cur_titolo_presente = Me.DisegnaTitoloCheckBox.Checked
            ElseIf sender Is Me.GrigliaXpCheckBox Then
                My.Settings.gr_cur_grigliaxP = Me.GrigliaXpCheckBox.Checked
            ElseIf sender Is Me.GrigliaXsCheckBox Then
                My.Settings.gr_cur_grigliaxS = Me.GrigliaXsCheckBox.Checked
            ElseIf sender Is Me.GrigliaYpCheckBox Then
                My.Settings.gr_cur_grigliayP = Me.GrigliaYpCheckBox.Checked
            ElseIf sender Is Me.GrigliaYsCheckBox Then
                My.Settings.gr_cur_grigliayS = Me.GrigliaYsCheckBox.Checked
            ElseIf sender Is Me.DisegnaLegendaCheckBox Then
                My.Settings.gr_cur_draw_legenda = Me.DisegnaLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloLegendaCheckBox Then
                My.Settings.gr_cur_draw_titolo_legenda = Me.DisegnaTitoloLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseXCheckBox Then
                My.Settings.gr_cur_titolo_presente_assex = Me.DisegnaTitoloAsseXCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteXCheckBox Then
                My.Settings.gr_cur_etichette_presenti_assex = Me.TracciaEtichetteXCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseYCheckBox Then
                My.Settings.gr_cur_titolo_presente_assey = Me.DisegnaTitoloAsseYCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteYCheckBox Then
                My.Settings.gr_cur_etichette_presenti_assey = Me.TracciaEtichetteYCheckBox.Checked
            End If
        ElseIf Me.tipo = TipoGrafico.Pluviogramma Then
            If sender Is Me.DisegnaTitoloCheckBox Then
                My.Settings.gr_plu_titolo_presente = Me.DisegnaTitoloCheckBox.Checked
            ElseIf sender Is Me.GrigliaXpCheckBox Then
                My.Settings.gr_plu_grigliaxP = Me.GrigliaXpCheckBox.Checked
            ElseIf sender Is Me.GrigliaXsCheckBox Then
                My.Settings.gr_plu_grigliaxS = Me.GrigliaXsCheckBox.Checked
            ElseIf sender Is Me.GrigliaYpCheckBox Then
                My.Settings.gr_plu_grigliayP = Me.GrigliaYpCheckBox.Checked
            ElseIf sender Is Me.GrigliaYsCheckBox Then
                My.Settings.gr_plu_grigliayS = Me.GrigliaYsCheckBox.Checked
            ElseIf sender Is Me.DisegnaLegendaCheckBox Then
                My.Settings.gr_plu_draw_legenda = Me.DisegnaLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloLegendaCheckBox Then
                My.Settings.gr_plu_draw_titolo_legenda = Me.DisegnaTitoloLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseXCheckBox Then
                My.Settings.gr_plu_titolo_presente_assex = Me.DisegnaTitoloAsseXCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteXCheckBox Then
                My.Settings.gr_plu_etichette_presenti_assex = Me.TracciaEtichetteXCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseYCheckBox Then
                My.Settings.gr_plu_titolo_presente_assey = Me.DisegnaTitoloAsseYCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteYCheckBox Then
                My.Settings.gr_plu_etichette_presenti_assey = Me.TracciaEtichetteYCheckBox.Checked
            End If
        ElseIf Me.tipo = TipoGrafico.Idrogramma Then
            If sender Is Me.DisegnaTitoloCheckBox Then
                My.Settings.gr_idr_titolo_presente = Me.DisegnaTitoloCheckBox.Checked
            ElseIf sender Is Me.GrigliaXpCheckBox Then
                My.Settings.gr_idr_grigliaxP = Me.GrigliaXpCheckBox.Checked
            ElseIf sender Is Me.GrigliaXsCheckBox Then
                My.Settings.gr_idr_grigliaxS = Me.GrigliaXsCheckBox.Checked
            ElseIf sender Is Me.GrigliaYpCheckBox Then
                My.Settings.gr_idr_grigliayP = Me.GrigliaYpCheckBox.Checked
            ElseIf sender Is Me.GrigliaYsCheckBox Then
                My.Settings.gr_idr_grigliayS = Me.GrigliaYsCheckBox.Checked
            ElseIf sender Is Me.DisegnaLegendaCheckBox Then
                My.Settings.gr_idr_draw_legenda = Me.DisegnaLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloLegendaCheckBox Then
                My.Settings.gr_idr_draw_titolo_legenda = Me.DisegnaTitoloLegendaCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseXCheckBox Then
                My.Settings.gr_idr_titolo_presente_assex = Me.DisegnaTitoloAsseXCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteXCheckBox Then
                My.Settings.gr_idr_etichette_presenti_assex = Me.TracciaEtichetteXCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseYCheckBox Then
                My.Settings.gr_idr_titolo_presente_assey = Me.DisegnaTitoloAsseYCheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteYCheckBox Then
                My.Settings.gr_idr_etichette_presenti_assey = Me.TracciaEtichetteYCheckBox.Checked
            ElseIf sender Is Me.DisegnaTitoloAsseY2CheckBox Then
                My.Settings.gr_idr_titolo_presente_assey2 = Me.DisegnaTitoloAsseY2CheckBox.Checked
            ElseIf sender Is Me.TracciaEtichetteY2CheckBox Then
                My.Settings.gr_idr_etichette_presenti_assey2 = Me.TracciaEtichetteY2CheckBox.Checked
            End If

        End If

    End Sub

    ''' <summary>
    ''' Filling the controls here rather than in the constructor means they show the My.Settings values
    ''' present when the control first loads, not when it was created.
    ''' </summary>
    Private Sub OpzGrafico_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The help provider goes to the shared Helper before the fields are read. setControlls
        ' itself does not use HelpProvider1.
        DormeTo.Hydrology.Runoff.Common.Helper.SetHelp(HelpProvider1)
        ' By the time Load runs, the constructor has stored tipo. The fill therefore reads the
        ' right group, and every echo event it raises writes back into that same group.
        Me.setControlls()
    End Sub

    ''' <summary>
    ''' Copies the My.Settings fields for the current type into the controls. Each assignment that changes a
    ''' value raises the matching handler above, which writes the same value straight back into My.Settings.
    ''' That round trip is harmless only while the handlers store exactly the control's own value
    ''' and touch no other field. Values that are already equal raise no event.
    ''' </summary>
    Private Sub setControlls()

        ' Worked example: for Probabilistico, the three tests are False, so enabled is Not False,
        ' which is True. For Pluviogramma, the third test is True, so enabled is False. Idrogramma
        ' and any value outside the named five also give True.
        Dim enabled As Boolean = Not (Me.tipo = TipoGrafico.SerieOsservazioni OrElse Me.tipo = TipoGrafico.CurvaPioggia OrElse Me.tipo = TipoGrafico.Pluviogramma)
        ' The Y2 controls are disabled but never cleared. For the three types without Y2 fields
        ' they keep whatever text and check state they already had, because no branch below
        ' assigns them. Disabling them stops the user from editing controls whose changes the
        ' handlers would drop.
        Me.TitoloAsseY2TextBox.Enabled = enabled
        Me.DisegnaTitoloAsseY2CheckBox.Enabled = enabled
        Me.TracciaEtichetteY2CheckBox.Enabled = enabled
        ' Each line pairs a control with the field that the matching handler branch writes for
        ' that control. The pairs must stay aligned. If gr_stz_grigliaxS were read into
        ' GrigliaXpCheckBox, the echo event would copy that value into gr_stz_grigliaxP and
        ' overwrite it.
        If Me.tipo = TipoGrafico.SerieOsservazioni Then
            ' Check boxes are filled before and between the text boxes in a fixed order. Each
            ' assignment may run a handler before the next line, but every handler touches only
            ' the field just read, so the order does not change the final settings.
            Me.DisegnaTitoloCheckBox.Checked = My.Settings.gr_stz_titolo_presente
            Me.GrigliaXpCheckBox.Checked = My.Settings.gr_stz_grigliaxP
            Me.GrigliaXsCheckBox.Checked = My.Settings.gr_stz_grigliaxS
            Me.GrigliaYpCheckBox.Checked = My.Settings.gr_stz_grigliayP
            Me.GrigliaYsCheckBox.Checked = My.Settings.gr_stz_grigliayS
            Me.DisegnaLegendaCheckBox.Checked = My.Settings.gr_stz_draw_legenda
            Me.TitoloLegendaTextBox.Text = My.Settings.gr_stz_legenda_titolo
            Me.DisegnaTitoloLegendaCheckBox.Checked = My.Settings.gr_stz_draw_titolo_legenda
            Me.TitoloAsseXTextBox.Text = My.Settings.gr_stz_titolo_assex
            Me.DisegnaTitoloAsseXCheckBox.Checked = My.Settings.gr_stz_titolo_presente_assex
            Me.TracciaEtichetteXCheckBox.Checked = My.Settings.gr_stz_etichette_presenti_assex
            Me.TitoloAsseYTextBox.Text = My.Settings.gr_stz_titolo_assey
            Me.DisegnaTitoloAsseYCheckBox.Checked = My.Settings.gr_stz_titolo_presente_assey
            Me.TracciaEtichetteYCheckBox.Checked = My.Settings.gr_stz_etichette_presenti_assey
        ElseIf Me.tipo = TipoGrafico.Probabilistico Then
            Me.DisegnaTitoloCheckBox.Checked = My.Settings.gr_prb_titolo_presente
            Me.GrigliaXpCheckBox.Checked = My.Settings.gr_prb_grigliaxP
            Me.GrigliaXsCheckBox.Checked = My.Settings.gr_prb_grigliaxS
            Me.GrigliaYpCheckBox.Checked = My.Settings.gr_prb_grigliayP
            Me.GrigliaYsCheckBox.Checked = My.Settings.gr_prb_grigliayS
            Me.DisegnaLegendaCheckBox.Checked = My.Settings.gr_prb_draw_legenda
            Me.TitoloLegendaTextBox.Text = My.Settings.gr_prb_legenda_titolo
            Me.DisegnaTitoloLegendaCheckBox.Checked = My.Settings.gr_prb_draw_titolo_legenda
            Me.TitoloAsseXTextBox.Text = My.Settings.gr_prb_titolo_assex
            Me.DisegnaTitoloAsseXCheckBox.Checked = My.Settings.gr_prb_titolo_presente_assex
            Me.TracciaEtichetteXCheckBox.Checked = My.Settings.gr_prb_etichette_presenti_assex
            Me.TitoloAsseYTextBox.Text = My.Settings.gr_prb_titolo_assey
            Me.DisegnaTitoloAsseYCheckBox.Checked = My.Settings.gr_prb_titolo_presente_assey
            Me.TracciaEtichetteYCheckBox.Checked = My.Settings.gr_prb_etichette_presenti_assey
            Me.TitoloAsseY2TextBox.Text = My.Settings.gr_prb_titolo_assey2
            Me.DisegnaTitoloAsseY2CheckBox.Checked = My.Settings.gr_prb_titolo_presente_assey2
            Me.TracciaEtichetteY2CheckBox.Checked = My.Settings.gr_prb_etichette_presenti_assey2
        ElseIf Me.tipo = TipoGrafico.CurvaPioggia Then
            Me.DisegnaTitoloCheckBox.Checked = My.Settings.gr_cur_titolo_presente
            Me.GrigliaXpCheckBox.Checked = My.Settings.gr_cur_grigliaxP
            Me.GrigliaXsCheckBox.Checked = My.Settings.gr_cur_grigliaxS
            Me.GrigliaYpCheckBox.Checked = My.Settings.gr_cur_grigliayP
            Me.GrigliaYsCheckBox.Checked = My.Settings.gr_cur_grigliayS
            Me.DisegnaLegendaCheckBox.Checked = My.Settings.gr_cur_draw_legenda
            Me.TitoloLegendaTextBox.Text = My.Settings.gr_cur_legenda_titolo
            Me.DisegnaTitoloLegendaCheckBox.Checked = My.Settings.gr_cur_draw_titolo_legenda
            Me.TitoloAsseXTextBox.Text = My.Settings.gr_cur_titolo_assex
            Me.DisegnaTitoloAsseXCheckBox.Checked = My.Settings.gr_cur_titolo_presente_assex
            Me.TracciaEtichetteXCheckBox.Checked = My.Settings.gr_cur_etichette_presenti_assex
            Me.TitoloAsseYTextBox.Text = My.Settings.gr_cur_titolo_assey
            Me.DisegnaTitoloAsseYCheckBox.Checked = My.Settings.gr_cur_titolo_presente_assey
            Me.TracciaEtichetteYCheckBox.Checked = My.Settings.gr_cur_etichette_presenti_assey

        ElseIf Me.tipo = TipoGrafico.Pluviogramma Then
            Me.DisegnaTitoloCheckBox.Checked = My.Settings.gr_plu_titolo_presente
            Me.GrigliaXpCheckBox.Checked = My.Settings.gr_plu_grigliaxP
            Me.GrigliaXsCheckBox.Checked = My.Settings.gr_plu_grigliaxS
            Me.GrigliaYpCheckBox.Checked = My.Settings.gr_plu_grigliayP
            Me.GrigliaYsCheckBox.Checked = My.Settings.gr_plu_grigliayS
            Me.DisegnaLegendaCheckBox.Checked = My.Settings.gr_plu_draw_legenda
            Me.TitoloLegendaTextBox.Text = My.Settings.gr_plu_legenda_titolo
            Me.DisegnaTitoloLegendaCheckBox.Checked = My.Settings.gr_plu_draw_titolo_legenda
            Me.TitoloAsseXTextBox.Text = My.Settings.gr_plu_titolo_assex
            Me.DisegnaTitoloAsseXCheckBox.Checked = My.Settings.gr_plu_titolo_presente_assex
            Me.TracciaEtichetteXCheckBox.Checked = My.Settings.gr_plu_etichette_presenti_assex
            Me.TitoloAsseYTextBox.Text = My.Settings.gr_plu_titolo_assey
            Me.DisegnaTitoloAsseYCheckBox.Checked = My.Settings.gr_plu_titolo_presente_assey
            Me.TracciaEtichetteYCheckBox.Checked = My.Settings.gr_plu_etichette_presenti_assey
        ElseIf Me.tipo = TipoGrafico.Idrogramma Then
            Me.DisegnaTitoloCheckBox.Checked = My.Settings.gr_idr_titolo_presente
            Me.GrigliaXpCheckBox.Checked = My.Settings.gr_idr_grigliaxP
            Me.GrigliaXsCheckBox.Checked = My.Settings.gr_idr_grigliaxS
            Me.GrigliaYpCheckBox.Checked = My.Settings.gr_idr_grigliayP
            Me.GrigliaYsCheckBox.Checked = My.Settings.gr_idr_grigliayS
            Me.DisegnaLegendaCheckBox.Checked = My.Settings.gr_idr_draw_legenda
            Me.TitoloLegendaTextBox.Text = My.Settings.gr_idr_legenda_titolo
            Me.DisegnaTitoloLegendaCheckBox.Checked = My.Settings.gr_idr_draw_titolo_legenda
            Me.TitoloAsseXTextBox.Text = My.Settings.gr_idr_titolo_assex
            Me.DisegnaTitoloAsseXCheckBox.Checked = My.Settings.gr_idr_titolo_presente_assex
            Me.TracciaEtichetteXCheckBox.Checked = My.Settings.gr_idr_etichette_presenti_assex
            Me.TitoloAsseYTextBox.Text = My.Settings.gr_idr_titolo_assey
            Me.DisegnaTitoloAsseYCheckBox.Checked = My.Settings.gr_idr_titolo_presente_assey
            Me.TracciaEtichetteYCheckBox.Checked = My.Settings.gr_idr_etichette_presenti_assey
            Me.TitoloAsseY2TextBox.Text = My.Settings.gr_idr_titolo_assey2
            Me.DisegnaTitoloAsseY2CheckBox.Checked = My.Settings.gr_idr_titolo_presente_assey2
            Me.TracciaEtichetteY2CheckBox.Checked = My.Settings.gr_idr_etichette_presenti_assey2
        End If

    End Sub

    ''' <summary>
    ''' My.Settings.Reset acts on the whole settings object, not only this type's group. Every other
    ''' chart type's options, and any other setting, go back to their defaults as well. Only this
    ''' panel's controls are refilled, because only the fields for tipo are shown here.
    ''' </summary>
    Private Sub ResetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' The controls must be refilled after this call. Without that step they would keep showing
        ' the old values, and the next edit would write back only the one field it touches,
        ' leaving the panel and My.Settings out of step. Only values that Reset changed raise events
        ' during the refill, and those events echo the same values into My.Settings.
        My.Settings.Reset()
        ' Calling setControlls also reapplies the Y2 Enabled states. These are unchanged, since
        ' tipo is fixed for the life of the control.
        Me.setControlls()

    End Sub


End Class
End Namespace
