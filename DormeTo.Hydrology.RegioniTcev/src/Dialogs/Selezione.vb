' A dialog that lets the user pick a zone and, in three-parameter mode, a subzone, then shows the
' ls, ts and l1 values looked up for a duration and returns them. Load fills the zone list.
' Picking a zone sets the effective duration, looks up ls and ts, refills the subzones and clears
' l1. Picking a subzone looks up l1 for the same effective duration. The check box switches the
' lookups to duration 0 by replaying both selection handlers, and the caller reads the Ret*
' properties after OK.
Imports DormeTo.Hydrology.RegioniTcev.Common
Imports DormeTo.Hydrology.RegioniTcev.Enums
Namespace Dialogs
Public Class Selezione

    Private _regionalsradio As NumParametriReg
    Private _durata As Integer
    ''' <summary>
    ''' The decimal separator is taken from the invariant culture and grouping is removed, so the
    ''' text in the input boxes does not depend on the user's regional settings.
    ''' </summary>
    Private nfi As Globalization.NumberFormatInfo
    Private _regioni As Regioni
    Private reg As String
    Private _ls As Double
    Private _ts As Double
    Private sot As String
    Private _l1 As Double
    ''' <summary>
    ''' Set to 0 while the single-duration box is checked and to _durata otherwise; every lookup and
    ''' RetDurata use this value, not _durata.
    ''' </summary>
    Private _durataEffettiva As Integer


    Sub New(ByVal tipo As NumParametriReg, ByVal durata As Integer)

        InitializeComponent()

        _durata = durata
        _regionalsradio = tipo


        nfi = New Globalization.NumberFormatInfo()
        nfi.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
        nfi.NumberGroupSeparator = ""
        ' NaN means the value is not yet chosen or the zone has no data for the duration, and
        ' every enabling test of OK checks for it.
        _ls = Double.NaN
        _ts = Double.NaN
        _l1 = Double.NaN
        _regioni = Regioni.LoadDefault()

        Me.ZonaCombo.DisplayMember = My.Resources.Language.Nome
        Me.SottozonaCombo.DisplayMember = My.Resources.Language.Nome

    End Sub

    Private Sub Selezione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddHandler LsInput.KeyPress, AddressOf Helper.Key_Press
        AddHandler TsInput.KeyPress, AddressOf Helper.Key_Press
        AddHandler L1Input.KeyPress, AddressOf Helper.Key_Press

        For Each Zona As Zona In _regioni.Elenco
            ZonaCombo.Items.Add(Zona)
        Next

        ' This uses the class's own default property, so a duration of 120 gives "2 ore" in the
        ' title.
        TitleLabel.Text = "Examined time " & Me(_durata)

        ' Subzones and l1 only matter in three-parameter mode, so their controls stay disabled
        ' otherwise.
        SottozonaCombo.Enabled = (_regionalsradio = NumParametriReg.Tre_parametri)
        OkButton.Enabled = False
        L1Input.Enabled = (_regionalsradio = NumParametriReg.Tre_parametri)
        ' This stays disabled until a zone is picked, because its state is only computed in the
        ' zone handler.
        SingleDurationCheck.Enabled = False

    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub CancelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CancelButton.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub ZonaCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ZonaCombo.SelectedIndexChanged

        Dim Zona As Zona = CType(ZonaCombo.SelectedItem, Zona)
        reg = Zona.Nome
        DescriptionLabel.Text = Zona.Descrizione

        If SingleDurationCheck.Checked Then
            _durataEffettiva = 0
        Else
            _durataEffettiva = _durata
        End If

        _ls = Zona(_durataEffettiva)

        _ts = Zona.Ts(_durataEffettiva)

        Me.LsInput.Text = (_ls.ToString(Helper.StringaFormato(5), Me.nfi))
        Me.TsInput.Text = _ts.ToString(Helper.StringaFormato(5), Me.nfi)

        ' The subzones are cleared and l1 is reset, so a subzone from the previously picked zone
        ' cannot remain. In three-parameter mode OK is then disabled until a new subzone is
        ' chosen.
        SottozonaCombo.Items.Clear()
        Me.L1Input.Text = String.Empty

        _l1 = Double.NaN
        For Each Sottozona As Sottozona In Zona.ElencoSottozone
            SottozonaCombo.Items.Add(Sottozona)
        Next

        ' OK needs ls and ts. In three-parameter mode it also needs l1, which is always NaN at
        ' this point, so OK stays off until the subzone handler runs.
        OkButton.Enabled = ((Not Double.IsNaN(_ls)) AndAlso (Not Double.IsNaN(_ts)))
        If OkButton.Enabled AndAlso _regionalsradio = NumParametriReg.Tre_parametri Then
            OkButton.Enabled = (Not Double.IsNaN(_l1))
        End If

        ' The box is enabled when this zone has both values for duration 0, or while it is checked.
        SingleDurationCheck.Enabled = SingleDurationCheck.Checked OrElse ((Not Double.IsNaN(Zona(0))) AndAlso (Not Double.IsNaN(Zona.Ts(0))))

    End Sub

    Private Sub SottozonaCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles SottozonaCombo.SelectedIndexChanged

        Dim Sottozona As Sottozona = CType(SottozonaCombo.SelectedItem, Sottozona)
        sot = Sottozona.Nome

        ' This uses the effective duration set by the last zone selection, which keeps l1
        ' consistent with ls and ts.
        _l1 = Sottozona(_durataEffettiva)

        Me.L1Input.Text = (_l1.ToString(Helper.StringaFormato(5), Me.nfi))

        Me.OkButton.Enabled = (Not Double.IsNaN(_ls)) AndAlso (Not Double.IsNaN(_ts)) AndAlso (Not Double.IsNaN(_l1))
        Dim zonaSel As Zona = CType(Me.ZonaCombo.SelectedItem, Zona)
        ' The subzone also needs a duration-0 value here before single duration can be turned on,
        ' while the box is never disabled once it is checked, so the user can still uncheck it.
        Me.SingleDurationCheck.Enabled = Me.SingleDurationCheck.Checked OrElse ((Not Double.IsNaN(zonaSel(0))) AndAlso (Not Double.IsNaN(zonaSel.Ts(0))) AndAlso (Not Double.IsNaN(Sottozona(0))))

    End Sub

    Private Sub SingleDurationCheck_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SingleDurationCheck.CheckedChanged
        ' The subzone is saved first, because replaying the zone handler clears the subzone list
        ' and would lose it.
        Dim selezionata As Sottozona = Nothing
        If _regionalsradio = NumParametriReg.Tre_parametri Then
            If Me.SottozonaCombo.SelectedItem IsNot Nothing Then
                selezionata = CType(Me.SottozonaCombo.SelectedItem, Sottozona)
            End If
        End If
        Me.ZonaCombo_SelectedIndexChanged(Me.ZonaCombo, EventArgs.Empty)

        If _regionalsradio = NumParametriReg.Tre_parametri AndAlso selezionata IsNot Nothing Then
            ' Reselecting the saved item and calling the handler directly looks up l1 again for
            ' the new effective duration.
            Me.SottozonaCombo.SelectedItem = selezionata
            Me.SottozonaCombo_SelectedIndexChanged(Me.SottozonaCombo, EventArgs.Empty)
        End If
    End Sub

    ''' <summary>
    ''' These return the values from the last selection. Before any selection, the names are Nothing
    ''' and the numbers are NaN.
    ''' </summary>
    Public ReadOnly Property RetZonaNome() As String
        Get
            Return reg
        End Get
    End Property

    Public ReadOnly Property RetLs() As Double
        Get
            Return _ls
        End Get
    End Property

    Public ReadOnly Property RetTs() As Double
        Get
            Return _ts
        End Get
    End Property

    Public ReadOnly Property RetSottozonaNome() As String
        Get
            Return sot
        End Get
    End Property

    Public ReadOnly Property RetL1() As Double
        Get
            Return _l1
        End Get
    End Property

    Public ReadOnly Property RetDurata() As Integer
        Get
            Return _durataEffettiva
        End Get
    End Property

    Public ReadOnly Property RetDescrDurata() As String
        Get
            Return Me(_durataEffettiva)
        End Get
    End Property

    ''' <summary>
    ''' A value of 0 gives "unica" and 60 gives "1 ora". A whole number of hours, such as 180, gives
    ''' "3 ore" formatted with zero decimals, while 90 becomes 1.5 formatted with StringaFormato(3).
    ''' </summary>
    Default Public ReadOnly Property DescrDurata(ByVal d As Integer) As String
        Get
            If d = 0 Then
                Return "unica"
            ElseIf d < 60 Then
                Return _durata.ToString & " minuti"
            ElseIf d = 60 Then
                Return "1 ora"
            End If
            If d Mod 60 = 0 Then
                Dim durata0 As Double = d / 60.0
                Return durata0.ToString(Helper.StringaFormato(0), Me.nfi) + " ore"
            End If
            Dim durata As Double = d / 60.0
            Return durata.ToString(Helper.StringaFormato(3), Me.nfi) + " ore"
        End Get
    End Property

End Class
End Namespace
