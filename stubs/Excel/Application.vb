' Stand-in for Microsoft Excel's COM class Excel.Application, which modSys.ExportGrid2Excel makes
' with CreateObject and drives late bound: a workbook with one sheet that keeps the cells written
' to it. Making the application visible writes the active sheet as a CSV file named after the
' sheet (<sheet name>.csv, ";"-separated, UTF-8) into the temp folder, where Excel would show it.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Excel

    <ProgId("Excel.Application")>
    Public Class Application

        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Public Property Selection As Range

        Public ReadOnly Property Application As Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Workbooks.Active.ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Cells(Optional ByVal row As Integer = 0, Optional ByVal column As Integer = 0) As Range
            Get
                Return ActiveSheet.Cells(row, column)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal address As String) As Range
            Get
                Return ActiveSheet.Range(address)
            End Get
        End Property

        Private _visible As Boolean
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(ByVal value As Boolean)
                _visible = value
                If value Then ActiveSheet.SaveCsv(Path.Combine(Path.GetTempPath(), ActiveSheet.Name & ".csv"))
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Private ReadOnly _books As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function Add() As Workbook
            _books.Add(New Workbook(_app))
            Return Active
        End Function

        Friend ReadOnly Property Active As Workbook
            Get
                Return _books(_books.Count - 1)
            End Get
        End Property
    End Class

    Public Class Workbook
        Public ReadOnly Property ActiveSheet As Worksheet

        Friend Sub New(ByVal app As Application)
            ActiveSheet = New Worksheet(app)
        End Sub
    End Class

    Public Class Worksheet
        Friend ReadOnly App As Application
        Private ReadOnly _cells As New Dictionary(Of Long, Range)
        Public Property Name As String = "Tabelle1"
        Public ReadOnly Property PageSetup As New PageSetup

        Friend Sub New(ByVal app As Application)
            Me.App = app
        End Sub

        ' Row and column 0: the whole sheet (Cells without arguments).
        Public ReadOnly Property Cells(Optional ByVal row As Integer = 0, Optional ByVal column As Integer = 0) As Range
            Get
                ' Cells without arguments gives a new range tied to no cell, so values written to
                ' it are lost; Excel returns all cells of the sheet.
                If row = 0 Then Return New Range(Me)
                Dim key As Long = CLng(row) << 16 Or column
                If Not _cells.ContainsKey(key) Then _cells(key) = New Range(Me)
                Return _cells(key)
            End Get
        End Property

        ' An address of one cell such as "A1".
        Public ReadOnly Property Range(ByVal address As String) As Range
            Get
                ' Only single-cell addresses work here; a range like "A1:B2" makes CInt fail,
                ' while Excel accepts it.
                Dim column As Integer = 0, i As Integer = 0
                While Char.IsLetter(address(i))
                    column = column * 26 + AscW(Char.ToUpperInvariant(address(i))) - AscW("A"c) + 1
                    i += 1
                End While
                Return Cells(CInt(address.Substring(i)), column)
            End Get
        End Property

        Friend Sub SaveCsv(ByVal file As String)
            Dim rows As Integer = 0, columns As Integer = 0
            For Each key As Long In _cells.Keys
                rows = Math.Max(rows, CInt(key >> 16))
                columns = Math.Max(columns, CInt(key And &HFFFF))
            Next
            Dim text As New StringBuilder
            For r As Integer = 1 To rows
                Dim line As New List(Of String)
                For c As Integer = 1 To columns
                    Dim cell As Range = Nothing
                    _cells.TryGetValue(CLng(r) << 16 Or c, cell)
                    Dim s As String = If(cell Is Nothing, "", Convert.ToString(cell.Value))
                    If s.IndexOfAny(New Char() {";"c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    line.Add(s)
                Next
                text.AppendLine(String.Join(";", line))
            Next
            IO.File.WriteAllText(file, text.ToString(), Encoding.UTF8)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Public ReadOnly Property Font As New Font
        Public ReadOnly Property Interior As New Interior
        Public Property ColumnWidth As Double
        Public Property Value As Object

        Friend Sub New(ByVal sheet As Worksheet)
            _sheet = sheet
        End Sub

        Public ReadOnly Property EntireColumn As Range
            Get
                ' Returns the same range, where Excel returns the whole column, so width settings
                ' reach nothing beyond this object.
                Return Me
            End Get
        End Property

        Public Sub [Select]()
            _sheet.App.Selection = Me
        End Sub

        ''' <summary>
        ''' AutoFit and AutoFilter do nothing in this stub; Excel resizes the columns and adds
        ''' filter buttons.
        ''' </summary>
        Public Sub AutoFit()
        End Sub

        Public Sub AutoFilter()
        End Sub
    End Class

    Public Class Font
        Public Property Bold As Boolean
        Public Property Color As Integer
    End Class

    Public Class Interior
        Public Property ColorIndex As Integer
    End Class

    Public Class PageSetup
        Public Property CenterHeader As String = ""
        Public Property RightHeader As String = ""
        Public Property LeftFooter As String = ""
        Public Property CenterFooter As String = ""
        Public Property RightFooter As String = ""
        Public Property PrintTitleRows As String = ""
        Public Property PrintGridlines As Boolean
        Public Property PrintHeadings As Boolean
        Public Property CenterHorizontally As Boolean
        Public Property CenterVertically As Boolean
        Public Property Orientation As Integer
        Public Property Draft As Boolean
    End Class

End Namespace
