Imports System.IO
Imports System.IO.Compression
Imports System.Xml.Linq
Imports ObredexCommon
Imports ObredexCommon.Obredex.Editors

Namespace ObredexForms

    ''' <summary>
    ''' Import into a grid: reads a file the export wrote (Excel .xlsx, or the .xls XML table) and adds
    ''' its rows to the grid's table. The first row names the columns, by caption or field name;
    ''' columns the grid does not have are skipped.
    ''' </summary>
    Public Class FrmImports
        Inherits DevExpress.XtraEditors.XtraForm

        ReadOnly View As DevExpress.XtraGrid.Views.Grid.GridView
        Dim Msg As New Messages(Islemler.ApplicationName)
        Dim WithEvents btnDosya As New DevExpress.XtraEditors.SimpleButton With {.Text = "Dosya Seç ve İçeri Al"}
        Dim lblSonuc As New DevExpress.XtraEditors.LabelControl

        Public Sub New(_View As DevExpress.XtraGrid.Views.Grid.GridView, _Modul As Obredex.Enums.Moduller)
            View = _View
            Text = "Dışarıdan Al"
            Size = New Size(420, 160)
            StartPosition = FormStartPosition.CenterScreen
            MaximizeBox = False
            MinimizeBox = False
            btnDosya.Dock = DockStyle.Top
            btnDosya.Height = 36
            lblSonuc.Dock = DockStyle.Fill
            lblSonuc.AutoSize = False
            lblSonuc.Padding = New Padding(8)
            Controls.Add(lblSonuc)
            Controls.Add(btnDosya)
        End Sub

        Private Sub btnDosya_Click(sender As Object, e As EventArgs) Handles btnDosya.Click
            Try
                Using Dlg As New OpenFileDialog With {.Filter = "Excel (*.xlsx;*.xls)|*.xlsx;*.xls"}
                    If Dlg.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
                    Dim Say = Al(Dlg.FileName)
                    lblSonuc.Text = Say & " satır eklendi (" & Path.GetFileName(Dlg.FileName) & ")"
                End Using
            Catch ex As Exception
                Msg.Hata(ex)
            End Try
        End Sub

        ''' <summary>Adds the file's rows to the grid's table and returns how many were added.</summary>
        Public Function Al(Dosya As String) As Integer
            Dim Dt = TryCast(View.GridControl.DataSource, System.Data.DataTable)
            If Dt Is Nothing Then Throw New InvalidOperationException("Listede içeri alınacak tablo yok ...")
            Dim Satirlar = If(Path.GetExtension(Dosya).ToLower = ".xlsx", XlsxOku(Dosya), XmlTabloOku(Dosya))
            If Satirlar.Count = 0 Then Return 0

            ' The header's cells name table columns: a grid column's caption or a field name.
            Dim Alanlar As New List(Of DataColumn)
            For Each Baslik In Satirlar(0)
                Dim Alan As String = Baslik.Trim
                For Each col As DevExpress.XtraGrid.Columns.GridColumn In View.Columns
                    If String.Equals(col.Caption, Alan, StringComparison.CurrentCultureIgnoreCase) Then Alan = col.FieldName : Exit For
                Next
                Alanlar.Add(If(Dt.Columns.Contains(Alan), Dt.Columns(Alan), Nothing))
            Next

            Dim Say As Integer = 0
            For i = 1 To Satirlar.Count - 1
                Dim Yeni = Dt.NewRow
                For j = 0 To Math.Min(Alanlar.Count, Satirlar(i).Length) - 1
                    If Alanlar(j) IsNot Nothing Then Yeni(Alanlar(j)) = Deger(Satirlar(i)(j), Alanlar(j).DataType)
                Next
                Dt.Rows.Add(Yeni)
                Say += 1
            Next
            Return Say
        End Function

        ''' <summary>The cell text as the column's type (Excel keeps numbers in invariant form); empty text is DBNull.</summary>
        Private Shared Function Deger(Metin As String, Tip As Type) As Object
            If Metin Is Nothing OrElse Metin.Trim = "" Then Return DBNull.Value
            If Tip Is GetType(String) Then Return Metin
            If Tip Is GetType(Boolean) Then Return Metin = "1" OrElse Metin.ToLower = "true"
            If Tip Is GetType(Date) Then Return Date.Parse(Metin)
            Return System.Convert.ChangeType(Decimal.Parse(Metin, Globalization.NumberStyles.Any, Globalization.CultureInfo.InvariantCulture), Tip)
        End Function

        ''' <summary>The first sheet of an Excel 2003 XML workbook (.xls as the export writes it), row by row.</summary>
        Private Shared Function XmlTabloOku(Dosya As String) As List(Of String())
            Dim ss As XNamespace = "urn:schemas-microsoft-com:office:spreadsheet"
            Dim Sayfa = XDocument.Load(Dosya).Descendants(ss + "Worksheet").First
            Return Sayfa.Descendants(ss + "Row").Select(Function(r) r.Elements(ss + "Cell").Select(Function(c) If(c.Element(ss + "Data") Is Nothing, "", c.Element(ss + "Data").Value)).ToArray).ToList
        End Function

        ''' <summary>The first sheet of an .xlsx workbook, row by row.</summary>
        Private Shared Function XlsxOku(Dosya As String) As List(Of String())
            Dim Satirlar As New List(Of String())
            Dim s As XNamespace = "http://schemas.openxmlformats.org/spreadsheetml/2006/main"
            Using Zip As New ZipArchive(File.OpenRead(Dosya), ZipArchiveMode.Read)
                Dim Ortak As New List(Of String)
                Dim OrtakGiris = Zip.GetEntry("xl/sharedStrings.xml")
                If OrtakGiris IsNot Nothing Then
                    Using St = OrtakGiris.Open
                        For Each si In XDocument.Load(St).Root.Elements(s + "si")
                            Ortak.Add(String.Concat(si.Descendants(s + "t").Select(Function(t) t.Value)))
                        Next
                    End Using
                End If
                Using St = Zip.Entries.First(Function(g) g.FullName.StartsWith("xl/worksheets/") AndAlso g.FullName.EndsWith(".xml")).Open
                    For Each Row In XDocument.Load(St).Descendants(s + "row")
                        Dim Hucreler As New List(Of String)
                        For Each Cell In Row.Elements(s + "c")
                            ' A cell reference (B3) may skip empty cells; without one the cells follow each other.
                            Dim Sutun = 0
                            For Each ch In If(CStr(Cell.Attribute("r")), "").TakeWhile(Function(x) Char.IsLetter(x))
                                Sutun = Sutun * 26 + (AscW(Char.ToUpper(ch)) - 64)
                            Next
                            While Hucreler.Count < Sutun - 1
                                Hucreler.Add("")
                            End While
                            Dim Tip = CStr(Cell.Attribute("t"))
                            Dim V = If(Cell.Element(s + "v") Is Nothing, "", Cell.Element(s + "v").Value)
                            If Tip = "s" Then
                                Hucreler.Add(Ortak(CInt(V)))
                            ElseIf Tip = "inlineStr" Then
                                Hucreler.Add(String.Concat(Cell.Descendants(s + "t").Select(Function(t) t.Value)))
                            Else
                                Hucreler.Add(V)
                            End If
                        Next
                        Satirlar.Add(Hucreler.ToArray)
                    Next
                End Using
            End Using
            Return Satirlar
        End Function

    End Class

End Namespace
