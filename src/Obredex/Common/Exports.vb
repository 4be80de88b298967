Imports System.IO
Imports System.Xml
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports DocumentFormat.OpenXml
Imports DocumentFormat.OpenXml.Packaging
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf
Imports X = DocumentFormat.OpenXml.Spreadsheet
Imports W = DocumentFormat.OpenXml.Wordprocessing

Namespace ObredexCommon.Obredex.Editors

    ''' <summary>
    ''' Writes a grid view's visible columns and rows, as shown, to an Excel, Word or PDF file the user names.
    ''' </summary>
    Public Class Exports
        ''' <summary>
        ''' Picks the Excel writer: Xlsx writes an Open XML workbook, and xls writes the Excel 2003
        ''' XML spreadsheet under an .xls name.
        ''' </summary>
        Public Enum ExcelFormat
            Xlsx
            xls
        End Enum

        Public Enum WordFormat
            Docx
        End Enum

        ''' <summary>
        ''' Asks for a path first and writes only when one was given. A cancelled dialog yields "",
        ''' so nothing is written.
        ''' </summary>
        Public Sub Excel(view As GridView, baslik As String, format As ExcelFormat)
            If format = ExcelFormat.xls Then
                Dim Yol = DosyaSor(baslik, "Excel 2003 XML Tablosu (*.xls)|*.xls")
                If Yol <> "" Then XmlTabloYaz(view, baslik, Yol)
            Else
                Dim Yol = DosyaSor(baslik, "Excel Dosyası (*.xlsx)|*.xlsx")
                If Yol <> "" Then XlsxYaz(view, baslik, Yol)
            End If
        End Sub

        ''' <summary>
        ''' Every call produces a .docx. The format argument does not change the output.
        ''' </summary>
        Public Sub Word(view As GridView, baslik As String, format As WordFormat)
            Dim Yol = DosyaSor(baslik, "Word Dosyası (*.docx)|*.docx")
            If Yol <> "" Then DocxYaz(view, baslik, Yol)
        End Sub

        Public Sub Pdf(view As GridView, baslik As String)
            Dim Yol = DosyaSor(baslik, "PDF Dosyası (*.pdf)|*.pdf")
            If Yol <> "" Then PdfYaz(view, baslik, Yol)
        End Sub

        ''' <summary>
        ''' The suggested file name and the dialog title are both the export title. OverwritePrompt
        ''' makes the user confirm before an existing file is replaced. Cancel returns "", which
        ''' each caller treats as "do not write".
        ''' </summary>
        Private Shared Function DosyaSor(baslik As String, filtre As String) As String
            Using Kaydet As New SaveFileDialog With {.Title = baslik, .Filter = filtre, .FileName = baslik, .OverwritePrompt = True}
                Return If(Kaydet.ShowDialog() = DialogResult.OK, Kaydet.FileName, "")
            End Using
        End Function

        Private Shared Function Kolonlar(view As GridView) As List(Of GridColumn)
            ' Hidden columns are dropped, and the rest are sorted by VisibleIndex so the file's
            ' columns follow the grid's left-to-right order rather than the order they were added.
            Return view.Columns.Cast(Of GridColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.VisibleIndex).ToList()
        End Function

        ''' <summary>The view's data rows in their shown order.</summary>
        Private Shared Function Satirlar(view As GridView) As IEnumerable(Of Integer)
            ' Data row handles run from 0 to DataRowCount-1 in the order the view shows them,
            ' after sorting and filtering, so group rows are never exported.
            Return Enumerable.Range(0, view.DataRowCount)
        End Function

        ''' <summary>A number written as a number; a look-up column's stored code is written as the text the grid shows.</summary>
        Private Shared Function SayiMi(deger As Object, kolon As GridColumn) As Boolean
            ' A look-up column holds a code such as 2, but the grid shows its caption. Returning
            ' False here sends the value down the display-text path, so the caption is written.
            If TypeOf kolon.ColumnEdit Is DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit Then Return False
            Return TypeOf deger Is Decimal OrElse TypeOf deger Is Double OrElse TypeOf deger Is Single OrElse
                   TypeOf deger Is Integer OrElse TypeOf deger Is Long OrElse TypeOf deger Is Short
        End Function

        Private Shared Sub XlsxYaz(view As GridView, baslik As String, yol As String)
            Dim Sutunlar = Kolonlar(view)
            ' The header row, then one row per data row, is appended to SheetData before the
            ' Sheets list is built. The single sheet is then linked to its worksheet part by
            ' relationship id.
            Using Belge = SpreadsheetDocument.Create(yol, SpreadsheetDocumentType.Workbook)
                Dim Kitap = Belge.AddWorkbookPart()
                Kitap.Workbook = New X.Workbook()
                Dim Sayfa = Kitap.AddNewPart(Of WorksheetPart)()
                Dim Veri As New X.SheetData()
                Sayfa.Worksheet = New X.Worksheet(Veri)
                ' Captions go in as inline strings, so the workbook needs no shared-string part.
                Veri.AppendChild(New X.Row(Sutunlar.Select(Function(c) MetinHucre(c.GetCaption()))))
                For Each Handle In Satirlar(view)
                    Dim Satir As New X.Row()
                    For Each c In Sutunlar
                        Dim Deger = view.GetRowCellValue(Handle, c)
                        If SayiMi(Deger, c) Then
                            ' Numbers are written with the invariant culture because the cell
                            ' value must use "." as its decimal mark. Under a Turkish culture,
                            ' 1234,5 would otherwise be written as "1234,5", which is not a valid
                            ' number in the file.
                            Satir.AppendChild(New X.Cell With {.DataType = X.CellValues.Number,
                                              .CellValue = New X.CellValue(System.Convert.ToDecimal(Deger).ToString(Globalization.CultureInfo.InvariantCulture))})
                        Else
                            Satir.AppendChild(MetinHucre(view.GetRowCellDisplayText(Handle, c)))
                        End If
                    Next
                    Veri.AppendChild(Satir)
                Next
                Dim Sayfalar = Kitap.Workbook.AppendChild(New X.Sheets())
                ' Excel refuses sheet names that contain []:*?/\ or are longer than 31 characters.
                ' Those characters are removed, the name is cut to 31, and a title made only of
                ' such characters falls back to "Sayfa1".
                Dim Ad = New String(baslik.Where(Function(h) Not "[]:*?/\".Contains(h)).ToArray())
                Sayfalar.AppendChild(New X.Sheet With {.Id = Kitap.GetIdOfPart(Sayfa), .SheetId = 1UI,
                                     .Name = If(Ad = "", "Sayfa1", Ad.Substring(0, System.Math.Min(31, Ad.Length)))})
                Kitap.Workbook.Save()
            End Using
        End Sub

        ''' <summary>
        ''' A null text becomes an empty cell rather than failing.
        ''' </summary>
        Private Shared Function MetinHucre(metin As String) As X.Cell
            Return New X.Cell(New X.InlineString(New X.Text(If(metin, "")))) With {.DataType = X.CellValues.InlineString}
        End Function

        ''' <summary>The Excel 2003 XML spreadsheet, which Excel opens as an .xls workbook.</summary>
        Private Shared Sub XmlTabloYaz(view As GridView, baslik As String, yol As String)
            Dim Sutunlar = Kolonlar(view)
            Const Ss = "urn:schemas-microsoft-com:office:spreadsheet"
            ' The document is built as a stream, so each WriteStart must be matched by a WriteEnd
            ' in reverse order.
            Using Yaz = XmlWriter.Create(yol, New XmlWriterSettings With {.Indent = True})
                ' The mso-application instruction marks the XML as an Excel sheet, so Windows
                ' hands the file to Excel despite the .xls extension.
                Yaz.WriteProcessingInstruction("mso-application", "progid=""Excel.Sheet""")
                Yaz.WriteStartElement("Workbook", Ss)
                ' Binds the ss prefix to the spreadsheet namespace, so attributes written in that
                ' namespace come out as ss:Name and ss:Type.
                Yaz.WriteAttributeString("xmlns", "ss", Nothing, Ss)
                Yaz.WriteStartElement("Worksheet", Ss)
                ' Only the length is limited here; the title's characters are kept as they are.
                Yaz.WriteAttributeString("Name", Ss, If(baslik.Length > 31, baslik.Substring(0, 31), baslik))
                Yaz.WriteStartElement("Table", Ss)
                ' Writes one Row whose cells each hold a Data element. The first tuple item is the
                ' ss:Type ("String" or "Number"), and the second is the text.
                Dim SatirYaz = Sub(hucreler As IEnumerable(Of Tuple(Of String, String)))
                                   Yaz.WriteStartElement("Row", Ss)
                                   For Each h In hucreler
                                       Yaz.WriteStartElement("Cell", Ss)
                                       Yaz.WriteStartElement("Data", Ss)
                                       Yaz.WriteAttributeString("Type", Ss, h.Item1)
                                       Yaz.WriteString(h.Item2)
                                       Yaz.WriteEndElement()
                                       Yaz.WriteEndElement()
                                   Next
                                   Yaz.WriteEndElement()
                               End Sub
                SatirYaz(Sutunlar.Select(Function(c) Tuple.Create("String", c.GetCaption())))
                For Each Handle In Satirlar(view)
                    SatirYaz(Sutunlar.Select(Function(c)
                                                 Dim Deger = view.GetRowCellValue(Handle, c)
                                                 ' Same number test and invariant formatting as the
                                                 ' .xlsx writer, so both Excel outputs agree.
                                                 If SayiMi(Deger, c) Then Return Tuple.Create("Number", System.Convert.ToDecimal(Deger).ToString(Globalization.CultureInfo.InvariantCulture))
                                                 Return Tuple.Create("String", If(view.GetRowCellDisplayText(Handle, c), ""))
                                             End Function))
                Next
                ' Closes Table, Worksheet and Workbook, in that order.
                Yaz.WriteEndElement()
                Yaz.WriteEndElement()
                Yaz.WriteEndElement()
            End Using
        End Sub

        Private Shared Sub DocxYaz(view As GridView, baslik As String, yol As String)
            Dim Sutunlar = Kolonlar(view)
            Using Belge = WordprocessingDocument.Create(yol, WordprocessingDocumentType.Document)
                Dim Ana = Belge.AddMainDocumentPart()
                Dim Govde As New W.Body()
                Govde.AppendChild(New W.Paragraph(New W.Run(New W.RunProperties(New W.Bold()), New W.Text(baslik))))
                ' A function rather than one object, because an Open XML element can have only one
                ' parent. Size 4 is in eighths of a point, giving half-point single lines on the
                ' outside and between cells.
                Dim Kenar = Function() New W.TableBorders(
                    New W.TopBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.BottomBorder With {.Val = W.BorderValues.Single, .Size = 4},
                    New W.LeftBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.RightBorder With {.Val = W.BorderValues.Single, .Size = 4},
                    New W.InsideHorizontalBorder With {.Val = W.BorderValues.Single, .Size = 4}, New W.InsideVerticalBorder With {.Val = W.BorderValues.Single, .Size = 4})
                Dim Tablo As New W.Table(New W.TableProperties(Kenar()))
                Dim Hucre = Function(metin As String, kalin As Boolean)
                                ' Preserve keeps leading and trailing spaces of the cell text,
                                ' which Word would otherwise drop.
                                Dim Parca As New W.Run(New W.Text(If(metin, "")) With {.Space = SpaceProcessingModeValues.Preserve})
                                ' Run properties must come before the text inside a run, so bold
                                ' is prepended rather than appended.
                                If kalin Then Parca.PrependChild(New W.RunProperties(New W.Bold()))
                                Return New W.TableCell(New W.Paragraph(Parca))
                            End Function
                Tablo.AppendChild(New W.TableRow(Sutunlar.Select(Function(c) Hucre(c.GetCaption(), True))))
                For Each Handle In Satirlar(view)
                    ' Every cell, numbers included, is written as the text the grid shows.
                    Tablo.AppendChild(New W.TableRow(Sutunlar.Select(Function(c) Hucre(view.GetRowCellDisplayText(Handle, c), False))))
                Next
                Govde.AppendChild(Tablo)
                Ana.Document = New W.Document(Govde)
                Ana.Document.Save()
            End Using
        End Sub

        Private Shared Sub PdfYaz(view As GridView, baslik As String, yol As String)
            ' A font resolver is installed only when none is set yet, so one already configured by
            ' the application is kept.
            If GlobalFontSettings.FontResolver Is Nothing AndAlso GlobalFontSettings.FallbackFontResolver Is Nothing Then
                GlobalFontSettings.UseWindowsFontsUnderWindows = True
                GlobalFontSettings.FallbackFontResolver = New PdfSharp.Snippets.Font.FailsafeFontResolver()
            End If
            Dim Sutunlar = Kolonlar(view)
            Dim Yazi As New XFont("Arial", 8)
            Dim Kalin As New XFont("Arial", 8, XFontStyleEx.Bold)
            Dim Belge As New PdfDocument()
            Belge.Info.Title = baslik
            ' Margin and row height are in points.
            Const Kenar = 30.0, SatirYuk = 14.0
            Dim Sayfa As PdfPage = Nothing
            Dim Cizim As XGraphics = Nothing
            Dim Y As Double = 0
            ' Disposes the previous page's graphics before opening the next, draws the title, and
            ' puts Y 12 points below it, so every page starts with the title.
            Dim YeniSayfa = Sub()
                                Cizim?.Dispose()
                                Sayfa = Belge.AddPage()
                                Sayfa.Orientation = PdfSharp.PageOrientation.Landscape
                                Cizim = XGraphics.FromPdfPage(Sayfa)
                                Cizim.DrawString(baslik, New XFont("Arial", 12, XFontStyleEx.Bold), XBrushes.Black, New XPoint(Kenar, Kenar))
                                Y = Kenar + 12
                            End Sub
            YeniSayfa()
            ' Each column at its grid width; the columns are cut into bands a page wide, and each band after the first
            ' goes on pages of its own, as a grid's print carries the columns that do not fit.
            Dim Alan = Sayfa.Width.Point - 2 * Kenar
            ' Widths are clamped to at least 20 and at most the printable width, so even a very
            ' wide column fits in one band.
            Dim Genislik = Function(c As GridColumn) System.Math.Min(System.Math.Max(c.Width, 20), Alan)
            Dim Bantlar As New List(Of List(Of GridColumn))
            ' Dolu starts full so the first column always opens a band. With Alan 700 and widths
            ' 300, 300, 200: 300 opens band 1, 600 still fits, and 800 > 700 opens band 2 for the
            ' last column.
            Dim Dolu = Alan
            For Each c In Sutunlar
                If Dolu + Genislik(c) > Alan Then
                    Bantlar.Add(New List(Of GridColumn))
                    Dolu = 0
                End If
                Bantlar.Last().Add(c)
                Dolu += Genislik(c)
            Next
            Dim SatirCiz = Sub(bant As List(Of GridColumn), metin As Func(Of GridColumn, String), font As XFont)
                               ' A row that would cross the bottom margin moves to a fresh page.
                               ' The header row is drawn once per band, at its start.
                               If Y + SatirYuk > Sayfa.Height.Point - Kenar Then YeniSayfa()
                               Dim X = Kenar
                               For Each c In bant
                                   ' Each cell's text is clipped to its column.
                                   Dim Kutu As New XRect(X + 2, Y, Genislik(c) - 4, SatirYuk)
                                   ' Save and Restore undo the clip after each cell, so the next
                                   ' cell is not drawn inside the previous one's box.
                                   Dim Durum = Cizim.Save()
                                   Cizim.IntersectClip(Kutu)
                                   Cizim.DrawString(If(metin(c), ""), font, XBrushes.Black, Kutu, XStringFormats.CenterLeft)
                                   Cizim.Restore(Durum)
                                   Cizim.DrawRectangle(XPens.Gray, X, Y, Genislik(c), SatirYuk)
                                   X += Genislik(c)
                               Next
                               Y += SatirYuk
                           End Sub
            For Each Bant In Bantlar
                ' Compares by reference, so only the first band shares the first page; each later
                ' band starts on a new page.
                If Bant IsNot Bantlar(0) Then YeniSayfa()
                SatirCiz(Bant, Function(c) c.GetCaption(), Kalin)
                For Each Handle In Satirlar(view)
                    SatirCiz(Bant, Function(c) view.GetRowCellDisplayText(Handle, c), Yazi)
                Next
            Next
            ' The last page's graphics are disposed before the document is saved.
            Cizim?.Dispose()
            Belge.Save(yol)
        End Sub
    End Class

End Namespace
