Imports iTextSharp.text
Imports DormeTo.Common.Report.Enums

''' <summary>
''' Caratteri, allineamenti e pagina del rapporto secondo le impostazioni (vedi optReport), la
''' scelta del file e l'attesa mentre il rapporto viene scritto.
''' </summary>
Public Module Helper

#Region "Fonts"
    ''' <summary>
    ''' Carattere di intestazione e piè di pagina.
    ''' </summary>
    Public ReadOnly Property CarattereIntestazione As Font
        Get
            Return GetStyle(DimTestoNormale, StileCarattere.Corsivo)
        End Get
    End Property

    ''' <summary>
    ''' Dimensione del testo normale dalle impostazioni.
    ''' </summary>
    Public ReadOnly Property DimTestoNormale As Single
        Get
            Return My.Settings.DimTestoNormale
        End Get
    End Property

    ''' <summary>
    ''' Carattere di uno stile di paragrafo, raggruppato per ruolo: titoli, sottotitoli, corpo del
    ''' testo, didascalia, testo piccolo.
    ''' </summary>
    Public Function GetStyle(ByVal style As StileTesto) As Font
        Select Case style
            Case StileTesto.Titolo, StileTesto.Titolo1, StileTesto.Heading
                Return GetStyle(My.Settings.DimTitolo1, StileCarattere.Grassetto)
            Case StileTesto.Titolo2, StileTesto.Stile3
                Return GetStyle(My.Settings.DimTitolo2, StileCarattere.Grassetto)
            Case StileTesto.Titolo3
                Return GetStyle(My.Settings.DimTitolo3, StileCarattere.Grassetto)
            Case StileTesto.Titolo4
                Return GetStyle(My.Settings.DimTitolo4, StileCarattere.Grassetto)
            Case StileTesto.subHeading, StileTesto.SubTitolo1, StileTesto.Sottotitolo2, StileTesto.Sottotitolo3, StileTesto.Stile4, StileTesto.NormalBoldTitolo
                Return GetStyle(DimTestoNormale, StileCarattere.Grassetto)
            Case StileTesto.Didascalia
                Return GetStyle(DimTestoNormale, StileCarattere.Corsivo)
            Case StileTesto.normalsmall, StileTesto.Dettaglio
                Return GetStyle(DimTestoNormale - 1, StileCarattere.Normale)
            Case Else
                Return GetStyle(DimTestoNormale, StileCarattere.Normale)
        End Select
    End Function

    ''' <summary>
    ''' Carattere della famiglia scelta nelle impostazioni.
    ''' </summary>
    Public Function GetStyle(ByVal size As Single, ByVal style As StileCarattere) As Font
        Return GetStyle(My.Settings.Font, size, style)
    End Function

    Public Function GetStyle(ByVal famiglia As FontType, ByVal size As Single, ByVal style As StileCarattere) As Font
        Dim family As Integer
        Select Case famiglia
            Case FontType.Times
                family = Font.TIMES_ROMAN
            Case FontType.Courier
                family = Font.COURIER
            Case FontType.Symbol
                family = Font.SYMBOL
            Case Else
                family = Font.HELVETICA
        End Select
        ' StileCarattere ha i valori degli stili di iTextSharp.
        Return New Font(family, size, style)
    End Function

    Public Function GetAlignment(ByVal alignment As TextAlignment) As Integer
        Select Case alignment
            Case TextAlignment.Left
                Return Element.ALIGN_LEFT
            Case TextAlignment.Right
                Return Element.ALIGN_RIGHT
            Case TextAlignment.Justified
                Return Element.ALIGN_JUSTIFIED
            Case Else
                Return Element.ALIGN_CENTER
        End Select
    End Function
#End Region

#Region "Page"
    ''' <summary>
    ''' Crea il documento A4, ruotato per Landscape, con i margini delle impostazioni.
    ''' </summary>
    Public Sub GetPageOrientation(ByRef doc As Document, ByVal orientation As Orientamento)
        Dim size As Rectangle = PageSize.A4
        If orientation = Orientamento.Landscape Then
            size = size.Rotate()
        End If
        doc = New Document(size, ConvertCmInPoint(My.Settings.MarginLeft), ConvertCmInPoint(My.Settings.MarginRight), ConvertCmInPoint(My.Settings.MarginTop), ConvertCmInPoint(My.Settings.MarginBottom))
    End Sub

    ''' <summary>
    ''' Centimetri in punti tipografici (72 per pollice).
    ''' </summary>
    Public Function ConvertCmInPoint(ByVal cm As Single) As Single
        Return cm / 2.54F * 72.0F
    End Function
#End Region

#Region "File and wait"
    ''' <summary>
    ''' Chiede il file .rtf del rapporto. Restituisce "" se l'utente annulla.
    ''' </summary>
    Public Function GetFullPath(ByVal nome As String, ByVal folder As String) As String
        Using dlg As New SaveFileDialog()
            dlg.InitialDirectory = folder
            dlg.FileName = nome
            dlg.DefaultExt = "rtf"
            dlg.AddExtension = True
            If dlg.ShowDialog() = DialogResult.OK Then
                Return dlg.FileName
            End If
        End Using
        Return String.Empty
    End Function

    ''' <summary>
    ''' Mostra l'attesa su un thread proprio mentre il rapporto viene scritto. Il thread restituito
    ''' va passato a ReportCreated.
    ''' </summary>
    Public Function ReportStarted() As Threading.Thread
        Return Global.AlroNix.Common.WaitTask.Wait.ShowWait(String.Empty)
    End Function

    ''' <summary>
    ''' Chiude l'attesa aperta da ReportStarted.
    ''' </summary>
    Public Sub ReportCreated(ByVal th As Threading.Thread)
        Global.AlroNix.Common.WaitTask.Wait.HideWait(th, String.Empty)
    End Sub
#End Region

End Module
