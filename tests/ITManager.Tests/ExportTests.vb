Imports System.Globalization

''' <summary>
''' The Excel export of a grid (modSys.ExportGrid2Excel through CreateObject("Excel.Application")):
''' the stand-in writes the sheet, named after the list, as a CSV file into the temp folder.
''' </summary>
Public Class ExportTests

    ' Two tickets changed today and one changed in 2020.
    Private Shared Function StartWithTickets() As frmMain
        Dim db As String = NewDatabase()
        Dim today As String = "#" & Now.ToString("yyyy-M-d H:mm", CultureInfo.InvariantCulture) & "#"
        execSQL("insert into tTickets (fSubject, fStatus, fArchiv, fDate1) values ('Drucker defekt', 'offen', 0, " & today & ")")
        execSQL("insert into tTickets (fSubject, fStatus, fArchiv, fDate1) values ('Maus; kabellos', 'neu', 0, " & today & ")")
        execSQL("insert into tTickets (fSubject, fStatus, fArchiv, fDate1) values ('Altlast', 'erledigt', 0, #2020-1-1#)")
        Return StartMain(db)
    End Function

    ' The lines of the sheet that the click exports.
    Private Shared Function Exported(ByVal sheet As String, ByVal click As Action) As String()
        Dim file As String = Path.Combine(Path.GetTempPath, sheet & ".csv")
        IO.File.Delete(file)
        click()
        Return IO.File.ReadAllLines(file)
    End Function

    ' The export of the main list, under its column titles.
    <Fact>
    Public Sub MainListGoesToExcel()
        Ui(Sub()
               Dim main As frmMain = StartWithTickets()
               main.tbNavigation.Items("tbTickets").PerformClick()
               Dim lines As String() = Exported(main.lTitel.Text, AddressOf main.tbExcel.PerformClick)
               Assert.Equal(String.Join(";", main.gridMain.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.HeaderText)), lines(0))
               Assert.Equal(4, lines.Length)
               Assert.Contains(lines, Function(l) l.StartsWith("1;Drucker defekt;offen;"))
               Assert.Contains(lines, Function(l) l.StartsWith("2;""Maus; kabellos"";neu;"))
               CloseMain()
           End Sub)
    End Sub

    ' The export of the SQL window's grid (a query of today's changes).
    <Fact>
    Public Sub SqlWindowGoesToExcel()
        Ui(Sub()
               Dim main As frmMain = StartWithTickets()
               main.mnuShowSQL.PerformClick()
               Dim f As frmSQL = Application.OpenForms.OfType(Of frmSQL).Last
               f.tSQL.Text = "select ID, fSubject from tTickets"
               f.cRun.PerformClick()
               Dim lines As String() = Exported("Abfrage", AddressOf f.c2Excel.PerformClick)
               Assert.Equal({"ID;fSubject", "1;Drucker defekt", "2;""Maus; kabellos"""}, lines)
               f.Close()
               CloseMain()
           End Sub)
    End Sub

    ' The export of the daily log.
    <Fact>
    Public Sub DailyLogGoesToExcel()
        Ui(Sub()
               Dim main As frmMain = StartWithTickets()
               main.tbLog.PerformClick()
               Dim f As frmTagesprotokoll = Application.OpenForms.OfType(Of frmTagesprotokoll).Last
               f.cRun.PerformClick()
               Dim lines As String() = Exported("Protokoll", AddressOf f.c2Excel.PerformClick)
               Assert.Equal("Geändert;ID;Modul;Status;Betreff;Computer;Anwender;Software", lines(0))
               Assert.Equal(3, lines.Length)
               Assert.Contains(lines, Function(l) l.Contains(";Ticket;offen;Drucker defekt;"))
               f.Close()
               CloseMain()
           End Sub)
    End Sub

End Class
