' Builds an RTF document at a given path through iTextSharp and offers to open it once finished.
' The constructor sets page orientation, creates the output file, installs the optional header and
' footer, and opens the document, so every Add method needs that state. Paragraphs built from
' phrases and tables built from cells are assembled in pending fields (par, tab) by a Create call,
' filled by Add calls, and written only when the matching AddParagraph() or AddTable() flushes
' them. Close ends the document and then asks the user whether to open the file.
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms
Imports iTextSharp.text
Imports iTextSharp.text.pdf
Imports iTextSharp.text.rtf
Imports DormeTo.Common.Report.Enums
Imports System.Drawing.Imaging
Imports DormeTo.Common.Report.Xml

Public Class Report

    ''' <summary>
    ''' Culture-neutral separators used only by NumberToString, so formatted numbers do not follow
    ''' the current thread culture.
    ''' </summary>
    Private nf As NumberFormatInfo

    Private doc As Document

    Private filePath As String


    ''' <summary>
    ''' Pending phrase paragraph; Nothing until CreateParagraph and again after AddParagraph()
    ''' writes it.
    ''' </summary>
    Private par As Paragraph

    ''' <summary>
    ''' Pending table; Nothing until CreateTable and again after AddTable() writes it.
    ''' </summary>
    Private tab As Table

#Region "Constructors"

    Public Sub New(fullFilePath As String, orientation As Orientamento, intestazione As String, ByVal numerazione As Boolean)
        filePath = fullFilePath

        ' Copies the invariant group (",") and decimal (".") separators into a fresh format
        ' object.
        nf = New NumberFormatInfo()
        nf.NumberGroupSeparator = NumberFormatInfo.InvariantInfo.NumberGroupSeparator
        nf.NumberDecimalSeparator = NumberFormatInfo.InvariantInfo.NumberDecimalSeparator

        ' The writer, header/footer and Open below all act on doc, so this call must run first.
        Helper.GetPageOrientation(doc, orientation)

        ' FileMode.Create overwrites any existing file at the path.
        RtfWriter2.GetInstance(doc, New FileStream(fullFilePath, FileMode.Create))

        ' Header and footer are installed before Open so they are in place from the first page.
        InsIntestPie(intestazione, numerazione)
        doc.Open()

    End Sub

#End Region
    Public ReadOnly Property File As String
        Get
            Return filePath
        End Get
    End Property

    Private Sub InsIntestPie(ByVal Intestazione As String, ByVal Numerazione As Boolean)
        ' An empty header string leaves the document without a header.
        If Intestazione <> String.Empty Then
            Dim hdr As HeaderFooter = New HeaderFooter(New Phrase(Intestazione, Helper.CarattereIntestazione), False)
            hdr.Alignment = Element.ALIGN_RIGHT
            Me.doc.Header = hdr
        End If

        If Numerazione Then
            ' The True argument makes iTextSharp append the page number after the phrase.
            Dim ftr As HeaderFooter = New HeaderFooter(New Phrase(GetDefString(905), Helper.CarattereIntestazione), True)
            ftr.Alignment = Element.ALIGN_CENTER
            Me.doc.Footer = ftr
        End If
    End Sub

#Region "Insert Methods"

#Region "Paragraph Methods"
    Public Sub AddParagraph(text As String, style As StileTesto, Optional alignment As TextAlignment = TextAlignment.Left)
        ' This local shadows the par field, so this overload writes at once and leaves any pending
        ' phrase paragraph untouched.
        Dim par As New Paragraph(text, Helper.GetStyle(style))

        par.Alignment = Helper.GetAlignment(alignment)
        doc.Add(par)
    End Sub

    ''' <summary>
    ''' Scales the image to perc percent of the text width between the margins. With perc 50 and
    ''' margins of 2 cm each, the target is half of 17 cm in points; an image 400 pt wide whose
    ''' target is 241 pt gets ScalePercent of about 60. The 21 cm page width is fixed and does not
    ''' follow the orientation given to the constructor.
    ''' </summary>
    Private Function InsertImage(img As System.Drawing.Image, perc As Integer, alignment As TextAlignment) As Image
        Dim png As New MemoryStream()
        ' Re-encoding to PNG in memory hands iTextSharp bytes in one format whatever the source
        ' image format was.
        img.Save(png, ImageFormat.Png)
        Dim immagine As Image = Image.GetInstance(png.ToArray())
        Dim tmp As Single = immagine.Width
        Dim tabWidth As Single = perc / 100.0 * (Helper.ConvertCmInPoint(21) - Helper.ConvertCmInPoint(PageSetup.MarginLeft) - Helper.ConvertCmInPoint(PageSetup.MarginRight))
        immagine.ScalePercent(tabWidth / tmp * 100)
        Select Case alignment
            Case TextAlignment.Left
                immagine.Alignment = Element.ALIGN_LEFT
            Case TextAlignment.Right
                immagine.Alignment = Element.ALIGN_RIGHT
            Case TextAlignment.Center
                immagine.Alignment = Element.ALIGN_CENTER
            Case Else
                immagine.Alignment = Element.ALIGN_CENTER
        End Select


        Return immagine
    End Function



    ''' <summary>
    ''' Unlike InsertImage, perc here is a percent of the image's own size, not of the text width,
    ''' so 100 keeps it unscaled.
    ''' </summary>
    Private Function InsertBMP(ByVal img As System.Drawing.Image, ByVal perc As Integer, ByVal align As TextAlignment) As Image
        Dim png As New MemoryStream()
        img.Save(png, ImageFormat.Png)
        Dim bmp As Image = Image.GetInstance(png.ToArray())
        bmp.ScalePercent(perc)
        Select Case align
            Case TextAlignment.Left
                bmp.Alignment = Element.ALIGN_LEFT
            Case TextAlignment.Right
                bmp.Alignment = Element.ALIGN_RIGHT
            Case TextAlignment.Center
                bmp.Alignment = Element.ALIGN_CENTER
            Case Else
                bmp.Alignment = Element.ALIGN_CENTER
        End Select
        Return bmp

    End Function

    ''' <summary>
    ''' Always centres the image; a non-empty caption follows as its own centred paragraph in the
    ''' caption style.
    ''' </summary>
    Public Sub AddImage(ByVal img As System.Drawing.Image, ByVal didascalia As String, ByVal widthPerc As Integer)
        Dim New_par As New Paragraph

        New_par.Alignment = Element.ALIGN_CENTER
        New_par.Add(InsertImage(img, widthPerc, TextAlignment.Center))
        Me.doc.Add(New_par)

        If didascalia <> String.Empty Then
            AddParagraph(didascalia, StileTesto.Didascalia, TextAlignment.Center)
        End If
    End Sub

    Public Sub AddImage(img As System.Drawing.Bitmap, widthPerc As Integer, alignment As TextAlignment)
        Dim par As New Paragraph

        ' Any value outside Center, Left and Right falls back to centre, both in this outer Select
        ' and in the inner If chain.
        Select Case alignment
            Case TextAlignment.Center, TextAlignment.Left, TextAlignment.Right
                If alignment = TextAlignment.Center Then
                    par.Alignment = Element.ALIGN_CENTER
                ElseIf alignment = TextAlignment.Left Then
                    par.Alignment = Element.ALIGN_LEFT
                ElseIf alignment = TextAlignment.Right Then
                    par.Alignment = Element.ALIGN_RIGHT
                Else
                    par.Alignment = Element.ALIGN_CENTER
                End If
            Case Else
                par.Alignment = Element.ALIGN_CENTER
        End Select

        par.Add(InsertBMP(img, widthPerc, alignment))
        Me.doc.Add(par)
    End Sub

#End Region

#Region "Phrases Methods"
    ''' <summary>
    ''' Starts a new pending paragraph; a previous one not yet written by AddParagraph() is dropped.
    ''' </summary>
    Public Sub CreateParagraph(alignment As TextAlignment)
        Dim tPar As New Paragraph()
        tPar.Alignment = Helper.GetAlignment(alignment)
        par = tPar

    End Sub


    Public Sub AddPhrase(text As String, dimension As Integer, Optional style As StileCarattere = StileCarattere.Normale)
        Dim nPhrase As New Phrase(text, Helper.GetStyle(dimension, style))

        ' Phrases added with no pending paragraph are silently discarded.
        If par IsNot Nothing Then
            par.Add(nPhrase)
        End If

    End Sub

    Public Sub AddPhrase(text As String, font As FontType, dimension As Integer, style As StileCarattere)
        Dim nPhrase As New Phrase(text, Helper.GetStyle(font, dimension, style))

        If par IsNot Nothing Then
            par.Add(nPhrase)
        End If
    End Sub

    Public Sub AddPhrase(text As String, dimension As Integer, style As StileCarattere, textRiseType As TextRise)
        Dim nChunk As New Chunk(text, Helper.GetStyle(dimension, style))

        ' Subscript lowers the text by 3 points; every other TextRise value raises it by 3.
        Select Case textRiseType
            Case TextRise.Subscript
                nChunk.SetTextRise(-3)
            Case Else
                nChunk.SetTextRise(3)
        End Select
        Dim nPhrase As New Phrase(nChunk)

        If par IsNot Nothing Then
            par.Add(nPhrase)
        End If
    End Sub


    ''' <summary>
    ''' Writes the pending paragraph and clears it, so a second call without CreateParagraph does
    ''' nothing.
    ''' </summary>
    Public Sub AddParagraph()

        If par IsNot Nothing Then
            doc.Add(par)
            par = Nothing

        End If

    End Sub

#End Region

#Region "Tables Methods"

    ''' <summary>
    ''' Replaces any pending table not yet written by AddTable(); colsWidths are the relative column
    ''' widths and widthPerc is the table width as a percentage.
    ''' </summary>
    Public Sub CreateTable(colums As Integer, widthPerc As Single, borderWidth As Single, spacing As Single, padding As Single, ParamArray colsWidths As Single())
        Dim nTable As New Table(colums)
        nTable.BorderWidth = borderWidth
        nTable.BorderColor = New BaseColor(0, 0, 0)
        nTable.Padding = padding
        nTable.Spacing = spacing
        nTable.Widths = colsWidths
        nTable.Width = widthPerc


        tab = nTable
    End Sub

    Public Sub AddCell(text As String, dimension As Integer, Optional style As StileCarattere = StileCarattere.Normale, Optional alignment As TextAlignment = TextAlignment.Center, Optional header As Boolean = True, Optional gray As Single = 1, Optional colSpan As Integer = 1, Optional rowSpan As Integer = 1)
        ' The paragraph is built even when no table is pending, but it is then thrown away.
        Dim nPar As New Paragraph(text, Helper.GetStyle(dimension, style))
        Select Case alignment
            Case TextAlignment.Left
                nPar.Alignment = Element.ALIGN_LEFT
            Case TextAlignment.Right
                nPar.Alignment = Element.ALIGN_RIGHT
            Case TextAlignment.Center
                nPar.Alignment = Element.ALIGN_CENTER
            Case TextAlignment.Justified
                nPar.Alignment = Element.ALIGN_JUSTIFIED
            Case Else
                nPar.Alignment = Element.ALIGN_CENTER
        End Select
        If tab IsNot Nothing Then
            Dim nCell As New Cell(nPar)
            ' header defaults to True, so cells count as header cells until the caller passes
            ' False or calls EndTableHeader.
            nCell.Header = header
            ' GrayFill 1 is white and 0 black, so the default leaves the cell unshaded.
            nCell.GrayFill = gray
            nCell.Colspan = colSpan
            nCell.Rowspan = rowSpan
            nCell.VerticalAlignment = Element.ALIGN_MIDDLE
            tab.AddCell(nCell)
        End If
    End Sub

    Public Sub AddCell(img As System.Drawing.Image, widthPerc As Integer, gray As Single, colSpan As Integer, rowSpan As Integer, alignment As TextAlignment)
        If tab IsNot Nothing Then
            Dim nCell As Cell
            ' widthPerc is taken as a percent of the page text width, not of the cell width.
            Dim tabImg As Image = InsertImage(img, widthPerc, alignment)
            nCell = New Cell(tabImg)
            nCell.Header = False
            nCell.GrayFill = gray
            nCell.Colspan = colSpan
            nCell.Rowspan = rowSpan
            nCell.VerticalAlignment = Element.ALIGN_MIDDLE
            Select Case alignment
                Case TextAlignment.Left
                    nCell.HorizontalAlignment = Element.ALIGN_LEFT
                Case TextAlignment.Right
                    nCell.HorizontalAlignment = Element.ALIGN_RIGHT
                Case TextAlignment.Center
                    nCell.HorizontalAlignment = Element.ALIGN_CENTER
                Case Else
                    nCell.HorizontalAlignment = Element.ALIGN_CENTER
            End Select


            tab.AddCell(nCell)

        End If
    End Sub

    Public Sub EndTableHeader()
        If tab IsNot Nothing Then
            ' Marks the cells added so far as the table's header rows.
            tab.EndHeaders()

        End If

    End Sub
    Public Sub AddTable()

        If tab IsNot Nothing Then
            ' Writes the pending table and clears it; cells added afterwards are ignored until
            ' CreateTable runs again.
            doc.Add(tab)
            tab = Nothing

        End If

    End Sub

#End Region

#End Region

#Region "Close Methods"
    Public Sub AddSpace()
        AddParagraph(GetDefString(913), StileTesto.ParRegular, TextAlignment.Left)
    End Sub

    ''' <summary>
    ''' n of zero or less adds nothing.
    ''' </summary>
    Public Sub AddSpace(n As Integer)
        For i As Integer = 1 To n
            AddSpace()
        Next
    End Sub

    Public Sub NewPage()
        doc.NewPage()
    End Sub

    ''' <summary>
    ''' Must be the last call: the document is closed here, and later Add calls act on a closed
    ''' document.
    ''' </summary>
    Public Sub Close()
        doc.Close()
        OpenFile()
    End Sub

    Public Function NumberToString(value As Double, decPlaces As Integer) As String
        ' The format ends with decPlaces zeros, e.g. decPlaces 3 appends "000" and decPlaces 0
        ' appends none.
        Dim format As String = GetDefString(915) & New String("0"c, decPlaces)
        Return value.ToString(format, nf)
    End Function

    Private Sub OpenFile()
        Dim fi As New FileInfo(filePath)
        ' The open prompt appears only when the file exists and is writable.
        If fi.Exists AndAlso (fi.IsReadOnly = False) Then
            Dim dlgres As DialogResult = MessageBox.Show(GetDefString(918), GetDefString(947), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
            If dlgres = DialogResult.Yes Then
                Try
                    Dim p As New Process()
                    p.StartInfo.FileName = File
                    p.StartInfo.WindowStyle = ProcessWindowStyle.Maximized
                    ' UseShellExecute lets the system open the file with whatever program is
                    ' associated with its extension.
                    p.StartInfo.UseShellExecute = True
                    p.Start()
                Catch ex As Exception
                    MessageBox.Show(ex.Message, GetDefString(947), MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                End Try
            End If
        Else
            ' This Yes/No message's answer is not read, so both buttons have the same effect.
            MessageBox.Show(GetDefString(957), GetDefString(1023), MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        End If

    End Sub

#End Region

End Class
