' Plain stand-in for the FastReport report engine (not served as a package): only what
' frmPrintAllDoku calls. A report's definition (ReportResourceString) is a small XML text of this
' stand-in's own, not FastReport's FRX:
'   <Report Title="Hardware" List="false">
'     <DataSource Name="Hardware" SelectCommand="select t.* from tHardware t">
'       <Column Name="fNetbiosname" Title="Hostname" />
'       <Column Name="fMemo" Title="Notiz" Rtf="true" />
'     </DataSource>
'   </Report>
' The program reads and extends SelectCommand, fills the table itself and registers it under the
' data source's name. Export writes the title and the registered rows into a PDF through PDFsharp
' (each row a block of "Title: value" lines, or with List="true" one line per row), protected by
' the export's UserPassword when it is set; Show lists the rows in a plain window.
Imports System.Collections.Generic
Imports System.ComponentModel
Imports System.Data
Imports System.IO
Imports System.Windows.Forms
Imports System.Xml
Imports PdfSharp.Drawing
Imports PdfSharp.Fonts
Imports PdfSharp.Pdf

Namespace FastReport

    Public Class Report
        Inherits Component
        Implements ISupportInitialize

        Private _definition As String = ""
        Private _title As String = ""
        Private _list As Boolean
        Private ReadOnly _sources As New List(Of Data.TableDataSource)
        Private ReadOnly _registered As New Dictionary(Of String, DataTable)

        Public Property ReportResourceString As String
            Get
                Return _definition
            End Get
            Set(ByVal value As String)
                _definition = value
                Dim doc As New XmlDocument
                doc.LoadXml(value)
                _title = doc.DocumentElement.GetAttribute("Title")
                _list = doc.DocumentElement.GetAttribute("List") = "true"
                _sources.Clear()
                For Each ds As XmlElement In doc.DocumentElement.SelectNodes("DataSource")
                    Dim source As New Data.TableDataSource With {.Name = ds.GetAttribute("Name"), .SelectCommand = ds.GetAttribute("SelectCommand")}
                    For Each col As XmlElement In ds.SelectNodes("Column")
                        source.Columns.Add(New Data.Column With {.Name = col.GetAttribute("Name"), .Title = col.GetAttribute("Title"), .Rtf = col.GetAttribute("Rtf") = "true"})
                    Next
                    _sources.Add(source)
                Next
            End Set
        End Property

        Public ReadOnly Property Report As Report
            Get
                Return Me
            End Get
        End Property

        Public Function GetDataSource(ByVal name As String) As Data.TableDataSource
            Return _sources.Find(Function(s) s.Name = name)
        End Function

        ''' <summary>
        ''' The table is only stored here and is bound to a source in Prepare, so a name that
        ''' matches no DataSource of the definition is never printed; FastReport's RegisterData adds
        ''' the table to the report's dictionary as a data source.
        ''' </summary>
        Public Sub RegisterData(ByVal table As DataTable, ByVal name As String)
            _registered(name) = table
        End Sub

        ' Connects each data source to the table registered under its name; one without such a
        ' table prints no rows.
        Public Function Prepare() As Boolean
            For Each source As Data.TableDataSource In _sources
                source.Table = Nothing
                _registered.TryGetValue(source.Name, source.Table)
            Next
            Return True
        End Function

        Public Sub Export(ByVal export As Export.Pdf.PDFExport, ByVal fileName As String)
            If GlobalFontSettings.FontResolver Is Nothing Then GlobalFontSettings.FontResolver = New DejaVuFonts
            Dim pdf As New PdfDocument
            pdf.Info.Title = export.Title
            pdf.Info.Author = export.Author
            pdf.Info.Creator = export.Creator
            pdf.Info.Subject = export.Subject
            pdf.ViewerPreferences.DisplayDocTitle = export.DisplayDocTitle
            If Not String.IsNullOrEmpty(export.UserPassword) Then pdf.SecuritySettings.UserPassword = export.UserPassword
            Dim w As New PageWriter(pdf)
            ' When the export's Title is set, it replaces the definition's Title as the printed
            ' heading; FastReport's PDFExport.Title only fills the document information.
            w.Write(If(export.Title <> "", export.Title, _title), w.TitleFont)
            For Each source As Data.TableDataSource In _sources
                Dim titles As List(Of String) = source.Columns.ConvertAll(Function(c) c.Title)
                If _list Then w.Cells(titles, w.BoldFont)
                For Each values As List(Of String) In source.Values
                    If _list Then
                        w.Cells(values, w.Font)
                    Else
                        w.Separator()
                        For i As Integer = 0 To values.Count - 1
                            w.Field(titles(i), values(i))
                        Next
                    End If
                Next
            Next
            w.Close()
            pdf.Save(fileName)
        End Sub

        Public Sub Show(ByVal modal As Boolean)
            Prepare()
            Dim rows As New DataTable
            For Each source As Data.TableDataSource In _sources
                For Each c As Data.Column In source.Columns
                    If Not rows.Columns.Contains(c.Title) Then rows.Columns.Add(c.Title)
                Next
                For Each values As List(Of String) In source.Values
                    Dim row As DataRow = rows.NewRow
                    For i As Integer = 0 To values.Count - 1
                        row(source.Columns(i).Title) = values(i)
                    Next
                    rows.Rows.Add(row)
                Next
            Next
            Dim f As New Form With {.Text = _title, .Width = 900, .Height = 500}
            f.Controls.Add(New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, _
                                                  .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.AllCells, .DataSource = rows})
            If modal Then
                f.ShowDialog()
            Else
                f.Show()
            End If
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

    End Class

    ' Lays text out on A4 pages from the top down, starting a new page when one is full.
    Friend Class PageWriter
        Private Const Margin As Double = 40
        Private Const TitleWidth As Double = 140
        Private ReadOnly _pdf As PdfDocument
        Private _g As XGraphics
        Private _y As Double
        Public ReadOnly Font As New XFont("Arial", 9)
        Public ReadOnly BoldFont As New XFont("Arial", 9, XFontStyleEx.Bold)
        Public ReadOnly TitleFont As New XFont("Arial", 14, XFontStyleEx.Bold)

        Public Sub New(ByVal pdf As PdfDocument)
            _pdf = pdf
            NewPage()
        End Sub

        Private ReadOnly Property Width As Double
            Get
                Return _g.PageSize.Width - 2 * Margin
            End Get
        End Property

        Private Sub NewPage()
            If _g IsNot Nothing Then _g.Dispose()
            _g = XGraphics.FromPdfPage(_pdf.AddPage())
            _y = Margin
        End Sub

        Private Sub Room(ByVal height As Double)
            If _y + height > _g.PageSize.Height - Margin Then NewPage()
        End Sub

        Public Sub Write(ByVal text As String, ByVal font As XFont)
            Room(font.Height * 2)
            _g.DrawString(text, font, XBrushes.Black, Margin, _y + font.Height)
            _y += font.Height * 2
        End Sub

        Public Sub Separator()
            Room(Font.Height * 2)
            _y += Font.Height / 2
            _g.DrawLine(XPens.Gray, Margin, _y, Margin + Width, _y)
            _y += Font.Height / 2
        End Sub

        ' The title on the left, the value wrapped into the column beside it.
        Public Sub Field(ByVal title As String, ByVal value As String)
            Dim first As Boolean = True
            For Each line As String In Wrap(value, Width - TitleWidth)
                Room(Font.Height)
                If first Then _g.DrawString(title, BoldFont, XBrushes.Black, Margin, _y + Font.Height)
                _g.DrawString(line, Font, XBrushes.Black, Margin + TitleWidth, _y + Font.Height)
                _y += Font.Height
                first = False
            Next
        End Sub

        ' One line in columns of equal width, each value cut to its column.
        Public Sub Cells(ByVal values As List(Of String), ByVal font As XFont)
            Room(font.Height)
            Dim cell As Double = Width / Math.Max(1, values.Count)
            For i As Integer = 0 To values.Count - 1
                Dim s As String = values(i).Replace(vbCr, " ").Replace(vbLf, " ")
                While s.Length > 0 AndAlso _g.MeasureString(s, font).Width > cell - 4
                    s = s.Substring(0, s.Length - 1)
                End While
                _g.DrawString(s, font, XBrushes.Black, Margin + i * cell, _y + font.Height)
            Next
            _y += font.Height
        End Sub

        Private Function Wrap(ByVal text As String, ByVal width As Double) As List(Of String)
            Dim lines As New List(Of String)
            For Each paragraph As String In text.Replace(vbCr, "").Split(ControlChars.Lf)
                Dim line As String = ""
                For Each word As String In paragraph.Split(" "c)
                    If line <> "" AndAlso _g.MeasureString(line & " " & word, Font).Width > width Then
                        lines.Add(line)
                        line = word
                    Else
                        line = If(line = "", word, line & " " & word)
                    End If
                Next
                lines.Add(line)
            Next
            Return lines
        End Function

        Public Sub Close()
            _g.Dispose()
        End Sub
    End Class

    ' PDFsharp finds no fonts of its own outside Windows: DejaVu Sans (Debian's fonts-dejavu-core)
    ' serves every font name.
    Friend Class DejaVuFonts
        Implements IFontResolver

        Public Function ResolveTypeface(ByVal familyName As String, ByVal bold As Boolean, ByVal italic As Boolean) As FontResolverInfo Implements IFontResolver.ResolveTypeface
            Return New FontResolverInfo(If(bold, "DejaVuSans-Bold", "DejaVuSans"))
        End Function

        Public Function GetFont(ByVal faceName As String) As Byte() Implements IFontResolver.GetFont
            Return File.ReadAllBytes("/usr/share/fonts/truetype/dejavu/" & faceName & ".ttf")
        End Function
    End Class

End Namespace

Namespace FastReport.Data

    Public Class TableDataSource
        Public Property Name As String = ""
        Public Property SelectCommand As String = ""
        Public ReadOnly Property Columns As New List(Of Column)
        Friend Table As DataTable

        ' The printed text of each row, one value per column.
        Friend Function Values() As List(Of List(Of String))
            Dim rows As New List(Of List(Of String))
            If Table Is Nothing Then Return rows
            For Each row As DataRow In Table.Rows
                rows.Add(Columns.ConvertAll(Function(c) c.Text(row(c.Name))))
            Next
            Return rows
        End Function
    End Class

    Public Class Column
        Public Property Name As String = ""
        Public Property Title As String = ""
        Public Property Rtf As Boolean

        Friend Function Text(ByVal value As Object) As String
            If IsDBNull(value) Then Return ""
            If TypeOf value Is Date Then
                Dim d As Date = CDate(value)
                Return If(d.TimeOfDay = TimeSpan.Zero, d.ToShortDateString, d.ToString("g"))
            End If
            Dim s As String = Convert.ToString(value)
            If Rtf AndAlso s.StartsWith("{\rtf") Then
                Using box As New RichTextBox
                    box.Rtf = s
                    s = box.Text
                End Using
            End If
            Return s
        End Function
    End Class

End Namespace

Namespace FastReport.Export.Pdf

    Public Class PDFExport
        Public Property Author As String = ""
        Public Property Creator As String = ""
        Public Property Subject As String = ""
        Public Property Title As String = ""
        Public Property DisplayDocTitle As Boolean
        Public Property UserPassword As String = ""
    End Class

End Namespace
