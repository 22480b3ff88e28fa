Imports System.IO
Imports DormeTo.Common.Report
Imports DormeTo.Common.Report.Enums
Imports Xunit

''' <summary>
''' Each test writes a real RTF file in the temporary folder and checks the raw text for RTF control
''' words.
''' </summary>
Public Class ReportTests

    ''' <summary>
    ''' Close asks whether to open the file. A timer started before Close answers the question
    ''' by closing the message box, so nothing is opened.
    ''' </summary>
    Private Shared Sub Chiudi(rep As Report)
        ' A WinForms timer ticks on the UI thread, so it fires while Close is waiting in its modal
        ' message box. Closing works on a copy, since closing forms changes OpenForms.
        Dim t As New Timer With {.Interval = 200}
        AddHandler t.Tick, Sub()
                               For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
                                   f.Close()
                               Next
                           End Sub
        t.Start()
        Try
            rep.Close()
        Finally
            ' Disposing stops the timer, so it cannot close forms that later tests open.
            t.Dispose()
        End Try
    End Sub

    Private Shared Function Scrivi(riempi As Action(Of Report)) As String
        ' A new GUID name per call keeps tests apart. The Finally block deletes the file even when
        ' writing or reading fails.
        Dim path = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString() & ".rtf")
        Try
            Dim rep As New Report(path, Orientamento.Portrait, "Intestazione", True)
            riempi(rep)
            Chiudi(rep)
            ' The text is read before Finally deletes the file.
            Return File.ReadAllText(path)
        Finally
            File.Delete(path)
        End Try
    End Function

    <Fact>
    Public Sub ReportWritesHeaderFooterTableParagraphAndImage()
        Dim rtf = Scrivi(Sub(rep)
                             ' EndTableHeader comes after the two header cells, which is what the
                             ' \trhdr check below needs.
                             rep.CreateTable(2, 100, 1, 0, 2, 30, 70)
                             rep.AddCell("Nome", 9, StileCarattere.Bold, TextAlignment.Center, True, 0.8F)
                             rep.AddCell("Valore", 9, StileCarattere.Bold, TextAlignment.Center, True, 0.8F)
                             rep.EndTableHeader()
                             rep.AddCell("Pioggia", 9, , TextAlignment.Left)
                             rep.AddCell(rep.NumberToString(12.5, 2), 9)
                             rep.AddTable()
                             rep.AddParagraph("Paragrafo di prova", StileTesto.Normale)
                             rep.AddImage(New Bitmap(40, 20), 50, TextAlignment.Center)
                         End Sub)
        ' The checks cover the header and footer groups, the PAGE field for page numbers, table
        ' rows, the header-row flag, cell text, the paragraph and the PNG picture.
        Assert.Contains("{\header", rtf)
        Assert.Contains("Intestazione", rtf)
        Assert.Contains("{\footer", rtf)
        Assert.Contains("\fldinst PAGE", rtf)
        Assert.Contains("\trowd", rtf)
        Assert.Contains("\trhdr", rtf)
        Assert.Contains("Nome", rtf)
        Assert.Contains("Pioggia", rtf)
        Assert.Contains("Paragrafo di prova", rtf)
        Assert.Contains("\pngblip", rtf)
    End Sub

    <Fact>
    Public Sub OptReportMarginIsSavedAndUsed()
        Dim impostazioni = DormeTo.Common.Report.My.MySettings.Default
        Try
            Using frm As New Form(), opt As New Dialogs.optReport()
                frm.Controls.Add(opt)
                frm.Show()
                ' Changing the control is enough to save MarginLeft. Reload rereads the stored
                ' settings, so the assert proves the value was saved and not just held in memory.
                opt.MargSxNumericUpDown.Value = 4D
            End Using
            impostazioni.Reload()
            Assert.Equal(4.0F, impostazioni.MarginLeft)

            ' 4 cm are 2267.7 twips, which the RTF writer truncates.
            Dim rtf = Scrivi(Sub(rep) rep.AddParagraph("Margine", StileTesto.Normale))
            ' 4 cm ÷ 2.54 = 1.5748 in, and 1.5748 in × 1440 twips per inch = 2267.7.
            Assert.Contains("\margl2267", rtf)
        Finally
            ' Reset restores the default margin, so later reports are not affected.
            impostazioni.Reset()
        End Try
    End Sub

    <Fact>
    Public Sub HelperUnitsAndFonts()
        ' 2.54 cm is one inch, which is 72 points.
        Assert.Equal(72.0F, Helper.ConvertCmInPoint(2.54F), 3)
        Assert.Equal(iTextSharp.text.Font.SYMBOL, Helper.GetStyle(FontType.Symbol, 10, StileCarattere.Normale).Family)
    End Sub

End Class
