' Dialog for pasting or editing a series of numbers, one per line. The list given to the
' constructor is written into the text box on Load. OK parses the lines back into a new list,
' which RetValues exposes. Cancel leaves RetValues as the list that was passed in. The field nfi
' formats the shown values, and Tabella_to_Values uses invariant parsing, so both sides agree on
' '.' as the decimal separator.
Imports System.Globalization.NumberFormatInfo
Imports System.Globalization.CultureInfo

Namespace Dialogs
''' <summary>
''' Input Utente
''' </summary>
''' <remarks></remarks>
Public Class TextInput
    Private nfi As New Globalization.NumberFormatInfo
#Region "Costruttori"

    ''' <summary>
    ''' Costruttore di default
    ''' </summary>
    ''' <remarks></remarks>
    Sub New()
        InitializeComponent()
        ' With no group separator, formatted values contain no thousands marks, so each line
        ' parses back as a single number.
        nfi.NumberGroupSeparator = ""
        nfi.NumberDecimalSeparator = Globalization.NumberFormatInfo.InvariantInfo.NumberDecimalSeparator
    End Sub

    ''' <summary>
    ''' Costruttore
    ''' </summary>
    ''' <param name="editList"></param>
    ''' <remarks></remarks>
    Sub New(ByVal editList As List(Of Double))
        Me.New()
        ' The caller's list is kept by reference; OK later swaps in a new list rather than editing
        ' this one.
        Me.m_values = editList
    End Sub

#End Region

#Region "Variabili Private"
    Private m_values As List(Of Double)
#End Region

#Region "Proprietà"
    ''' <summary>
    ''' Valori restituiti
    ''' </summary>
    ''' <value>Elenco modificato dei valori</value>
    ''' <returns>Elenco modificato dei valori</returns>
    ''' <remarks></remarks>
    Public ReadOnly Property RetValues() As List(Of Double)
        Get
            Return m_values
        End Get
    End Property

#End Region

#Region "Subs e Functions Private"

    ''' <summary>
    ''' Converte la lista della textbox in una lista double
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Tabella_to_Values()
        ' This local shadows the field and uses the invariant culture, whose decimal separator is
        ' '.'.
        Dim nfi As System.Globalization.NumberFormatInfo = System.Globalization.CultureInfo.InvariantCulture.NumberFormat
        m_values = New List(Of Double)
        For Each s As String In SerieDatiTextBox.Lines
            Try
                ' Commas become dots first, so "3,5" parses as 3.5, while "1,234.5" turns into
                ' "1.234.5" and fails.
                Dim val As Double = Double.Parse(s.Replace(","c, "."c), nfi)
                ' Zero is rejected like bad text, so zero lines, blank lines and unparseable lines
                ' are all silently dropped.
                If val = 0 Then Throw New System.FormatException
                m_values.Add(val)
            Catch ex As System.FormatException

            Catch ex As Exception

            End Try
        Next

    End Sub

#End Region

#Region "Subs e Function Form"
    Private Sub TextInput_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AddHandler SerieDatiTextBox.KeyPress, AddressOf KeyPressFilter.AllowOnlyDecimal
        'valori trasferiti nella textbox
        If Not m_values Is Nothing Then
            ' For an empty list this declares values(-1), a zero-length array, so the text box is
            ' cleared.
            Dim values(m_values.Count - 1) As String
            'converte in numero arrotondato 
            For i As Integer = 0 To m_values.Count - 1
                values(i) = m_values(i).ToString(KeyPressFilter.CreateZeroPrefix(SettingsAccessor.Settings.nbDecDato), nfi)
            Next
            SerieDatiTextBox.Lines = values
        End If
    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Parsing happens before the dialog closes, so RetValues is ready when ShowDialog returns
        ' OK.
        Tabella_to_Values()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SerieDatiTextBox_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SerieDatiTextBox.KeyDown
        Dim tx = CType(sender, TextBox)
        If e.Control Then
            If e.KeyCode = Keys.C Then
                If tx.Text <> "" Then
                    ' Ctrl+C with nothing selected copies the whole text.
                    If tx.SelectedText = "" Then
                        Clipboard.SetText(tx.Text)
                    Else
                        Clipboard.SetText(tx.SelectedText)
                    End If
                End If
            ElseIf e.KeyCode = Keys.V Then
                If Clipboard.ContainsText() Then
                    tx.Paste()
                End If
            End If
        End If

    End Sub

    Private Sub TextInput_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles PictureBox1.Paint
        Using f As New System.Drawing.Font(System.Drawing.FontFamily.GenericSansSerif, 18, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Pixel)
            Using b As New System.Drawing.SolidBrush(System.Drawing.Color.WhiteSmoke)
                ' Draws a fixed prompt asking the user to paste the data series.
                e.Graphics.DrawString("Incollare la serie di dati da analizzare", f, b, 10, 8)
            End Using
        End Using
    End Sub
#End Region

End Class
End Namespace
