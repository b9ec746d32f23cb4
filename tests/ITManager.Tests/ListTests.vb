''' <summary>
''' The module lists of the main window: toolbar modules, the search grid, the category and archive
''' filters, the ID column, the memo preview, delete and archive, each run through frmMain's own
''' controls.
''' </summary>
Public Class ListTests

    ' Two hardware records in the list and one in the archive.
    Private Shared Function StartOnHardware() As frmMain
        ' Record IDs follow insert order, so PC01 is ID 1, SRV01 ID 2 and ALT01 ID 3; the tests
        ' below rely on these hostnames and counts.
        Dim db As String = NewDatabase()
        ' The memo is RTF; the preview test expects only its text, "Erster Rechner", to appear.
        execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv, fMemo) values ('PC01', 'PC', 0, '{\rtf1\ansi Erster Rechner}')")
        execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv) values ('SRV01', 'Server', 0)")
        ' fArchiv -1 marks the record as archived, so the filter "Nein" lists 2 records, "Ja" 1
        ' and "Alle" 3.
        execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv) values ('ALT01', 'PC', -1)")
        Dim main As frmMain = StartMain(db)
        main.tbHardware.PerformClick()
        Return main
    End Function

    ''' <summary>
    ''' Finds the first grid row whose cell in the named column, compared as text, equals the value,
    ''' so an integer ID such as 1 matches the cell "1"; First throws if no row matches.
    ''' </summary>
    Friend Shared Sub SelectRow(ByVal main As frmMain, ByVal column As String, ByVal value As Object)
        With main.gridMain
            Dim row As DataGridViewRow = .Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(column).Value) = CStr(value))
            .CurrentCell = row.Cells(column)
            ' Clearing after moving the current cell leaves the wanted row as the only selected
            ' row.
            .ClearSelection()
            row.Selected = True
        End With
    End Sub

    ''' <summary>
    ''' The search grid has one row per field, found by its Tag; the value goes into cell 1, and the
    ''' toolbar search then applies it.
    ''' </summary>
    Private Shared Sub Search(ByVal main As frmMain, ByVal field As String, ByVal value As String)
        Dim row As DataGridViewRow = main.grid.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Tag) = field)
        row.Cells(1).Value = value
        main.tbSearch.PerformClick()
    End Sub

    ' Each module's list, with the count of its (not archived) records in the title.
    <Theory>
    <InlineData("tbHardware", "tHardware", "Hardware")>
    <InlineData("tbSoftware", "tSoftware", "Software")>
    <InlineData("tbDoku", "tDokumentation", "Doku")>
    <InlineData("tbProjekte", "tProjekte", "Projekte")>
    <InlineData("tbTickets", "tTickets", "Tickets")>
    <InlineData("tbZugriff", "tAccess", "Zugriffe")>
    <InlineData("tbPass", "tPass", "Sicherheit")>
    <InlineData("tbUsers", "tUsers", "Anwender")>
    <InlineData("tbLieferanten", "tLieferant", "Lieferanten")>
    Public Sub ModuleListShowsItsRecordsAndTheCountInTheTitle(ByVal button As String, ByVal table As String, ByVal title As String)
        Ui(Sub()
               Dim db As String = NewDatabase()
               ' Two current records and one archived, so the title must count 2 and not 3.
               For Each archived As Integer In {0, 0, -1}
                   ' Only fBereich and fArchiv are set, so every listed table needs both columns
                   ' and no other required field.
                   execSQL("insert into " & table & " (fBereich, fArchiv) values ('x', " & archived & ")")
               Next
               Dim main As frmMain = StartMain(db)
               main.tbNavigation.Items(button).PerformClick()
               ' The title is the module's name followed by the count of listed records in
               ' brackets.
               Assert.Equal(title & " (2)", main.lTitel.Text)
               Assert.Equal(2, main.gridMain.RowCount)
               CloseMain()
           End Sub)
    End Sub

    ' The search grid; a text row filters by "like", the ID row by number, clearing shows all.
    <Fact>
    Public Sub SearchGridFiltersTheList()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               ' Only SRV01 contains "SRV", so a "like" filter leaves one record.
               Search(main, "fNetbiosname", "SRV")
               Assert.Equal("Hardware (1)", main.lTitel.Text)
               Assert.Equal("SRV01", main.gridMain.Rows(0).Cells("Hostname").Value)
               ' Clearing the search brings back both current records; the archived one stays
               ' hidden under the archive filter.
               main.tbSFlClear.PerformClick()
               Assert.Equal("Hardware (2)", main.lTitel.Text)
               ' ID 1 is PC01, the first insert.
               Search(main, "ID", "1")
               Assert.Equal("PC01", main.gridMain.Rows(0).Cells("Hostname").Value)
               ' a number row with text in it finds nothing
               Search(main, "ID", "eins")
               ' Neither "SRV" nor any ID matches, so the count falls to 0 rather than the filter
               ' being ignored.
               Assert.Equal("Hardware (0)", main.lTitel.Text)
               CloseMain()
           End Sub)
    End Sub

    ' The category filter; the checked categories of the list view limit the list.
    <Fact>
    Public Sub CheckedCategoriesFilterTheList()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               ' The categories in the list view come from the records' fBereich values.
               Assert.Contains("Server", main.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
               ' With only "Server" checked, only SRV01 stays listed.
               main.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "Server").Checked = True
               main.tbSearch.PerformClick()
               Assert.Equal("Hardware (1)", main.lTitel.Text)
               ' Checking "PC" as well adds PC01; ALT01 is also "PC" but stays hidden as archived.
               main.ListView1.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "PC").Checked = True
               main.tbSearch.PerformClick()
               Assert.Equal("Hardware (2)", main.lTitel.Text)
               CloseMain()
           End Sub)
    End Sub

    ' The archive filter Nein / Ja / Alle.
    <Fact>
    Public Sub ArchiveFilterShowsCurrentArchivedOrAll()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               ' The list opens under the filter "Nein", which hides archived records.
               Assert.Equal("Nein", main.tArchiv.Text)
               Assert.Equal("Hardware (2)", main.lTitel.Text)
               ' Setting the item alone refreshes the list; no search click is needed for the
               ' title to change.
               main.tArchiv.SelectedItem = "Ja"
               Assert.Equal("Hardware (1)", main.lTitel.Text)
               Assert.Equal("ALT01", main.gridMain.Rows(0).Cells("Hostname").Value)
               main.tArchiv.SelectedItem = "Alle"
               Assert.Equal("Hardware (3)", main.lTitel.Text)
               CloseMain()
           End Sub)
    End Sub

    ' The ID column toggle.
    <Fact>
    Public Sub IdColumnToggles()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               ' Column 0 is the ID column; it starts visible, and each click of the button
               ' toggles it.
               Assert.True(main.gridMain.Columns(0).Visible)
               main.tbShowID.PerformClick()
               Assert.False(main.gridMain.Columns(0).Visible)
               main.tbShowID.PerformClick()
               Assert.True(main.gridMain.Columns(0).Visible)
               CloseMain()
           End Sub)
    End Sub

    ' Without the filter the list has plain headers with their titles again, and a header
    ' click sorts by them; rows removed from the list come back with dscancel.
    <Fact>
    Public Sub FilterOffKeepsTheHeadersAndCancelBringsRowsBack()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               With main.gridMain
                   Dim header As DataGridViewColumn = .Columns("Hostname")
                   ' Filter(1) swaps the header cells for auto-filter header cells, and Filter(0)
                   ' must restore the plain type.
                   .Filter(1)
                   Assert.IsType(Of DataGridViewAutoFilter.DataGridViewAutoFilterColumnHeaderCell)(header.HeaderCell)
                   .Filter(0)
                   Assert.IsType(Of DataGridViewColumnHeaderCell)(header.HeaderCell)
                   ' Two header clicks give opposite orders: SRV01 first, then PC01 first.
                   For Each first As String In {"SRV01", "PC01"}
                       ' The protected OnColumnHeaderMouseClick is called through reflection with
                       ' row index -1 (the header row) and a left click at 5,5 inside the header
                       ' cell.
                       GetType(DataGridView).GetMethod("OnColumnHeaderMouseClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(main.gridMain, {New DataGridViewCellMouseEventArgs(header.Index, -1, 5, 5, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))})
                       Assert.Equal(first, .Rows(0).Cells("Hostname").Value)
                   Next
                   SelectRow(main, "Hostname", "PC01")
                   ' The Yes answer goes to the confirmation that rowsDelete shows.
                   Using d As New Dialogs
                       d.Click("Yes")
                       .rowsDelete()
                   End Using
                   Assert.Equal(1, .RowCount)
                   ' dscancel restores the row removed from the grid, giving 2 rows again.
                   .dscancel()
                   Assert.Equal(2, .RowCount)
               End With
               CloseMain()
           End Sub)
    End Sub

    ' The memo preview follows the selected record.
    <Fact>
    Public Sub MemoPreviewShowsTheSelectedRecordsMemo()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               SelectRow(main, "Hostname", "PC01")
               ' The RTF memo shows as plain text; Trim drops whitespace around the shown text.
               Assert.Equal("Erster Rechner", main.vorschaufenster.Text.Trim)
               SelectRow(main, "Hostname", "SRV01")
               ' SRV01 has no memo, so the preview must be emptied, not left showing PC01's memo.
               Assert.Equal("", main.vorschaufenster.Text)
               CloseMain()
           End Sub)
    End Sub

    ' The preview is hidden and shown again with the toolbar button below the list, which
    ' stays inside the window.
    <Fact>
    Public Sub PreviewIsHiddenAndShownAgain()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               Dim area As Control = main.SplitContainer1.Panel2
               main.tbPreviewButton.PerformClick()
               ' Pump lets the collapse and the new layout run before the checks.
               Pump()
               Assert.True(main.SplitContainer2.Panel2Collapsed)
               ' The toolstrip's rectangle, taken to screen and then into Panel2's client
               ' coordinates, must lie wholly inside Panel2's client area.
               Assert.True(area.ClientRectangle.Contains(area.RectangleToClient(main.ToolStrip1.RectangleToScreen(main.ToolStrip1.ClientRectangle))))
               main.tbPreviewButton.PerformClick()
               Assert.False(main.SplitContainer2.Panel2Collapsed)
               CloseMain()
           End Sub)
    End Sub

    ' Delete; the record goes together with its document folder, a software also with its
    ' versions and their folders.
    <Theory>
    <InlineData("tbHardware", "tHardware", "Hardware")>
    <InlineData("tbSoftware", "tSoftware", "Software")>
    <InlineData("tbDoku", "tDokumentation", "Dokumentation")>
    <InlineData("tbProjekte", "tProjekte", "Projekte")>
    <InlineData("tbTickets", "tTickets", "Tickets")>
    <InlineData("tbPass", "tPass", "Sicherheit")>
    <InlineData("tbUsers", "tUsers", "Anwender")>
    <InlineData("tbLieferanten", "tLieferant", "Lieferanten")>
    Public Sub DeleteRemovesTheRecordWithItsDocuments(ByVal button As String, ByVal table As String, ByVal folder As String)
        Ui(Sub()
               ' Each table gets two records, ID 1 ("weg") to delete and ID 2 ("bleibt") to keep.
               Dim db As String = NewDatabase()
               execSQL("insert into " & table & " (fBereich) values ('weg')")
               execSQL("insert into " & table & " (fBereich) values ('bleibt')")
               ' The revision's fPID 1 ties it to record 1; only the software test expects it to
               ' go with that record.
               execSQL("insert into tRevision (fPID, fRevision) values (1, '1.0')")
               ' docs(0) is record 1's folder, docs(1) record 2's, and docs(2) the revision's.
               Dim docs As New List(Of String) From {showDocs(1, folder), showDocs(2, folder), showDocs(1, "Revisionen")}
               For Each d As String In docs
                   ' Each folder gets a file, so a delete has to remove a folder that is not
                   ' empty.
                   File.WriteAllText(d & "\a.txt", "x")
               Next
               Dim main As frmMain = StartMain(db)
               main.tbNavigation.Items(button).PerformClick()
               ' The ID is passed as an integer, and SelectRow compares it as text.
               SelectRow(main, "ID", 1)
               Using d As New Dialogs
                   d.Click("Yes")
                   main.tbDel.PerformClick()
               End Using
               ' One record is left, so the title ends with "(1)".
               Assert.EndsWith("(1)", main.lTitel.Text)
               Assert.Equal(0, getDSSQL("select count(*) from " & table & " where ID = 1", 0))
               Assert.False(Directory.Exists(docs(0)))
               Assert.True(Directory.Exists(docs(1)))
               ' Only deleting a software removes the revision folder; for every other table it
               ' stays.
               Assert.Equal(table <> "tSoftware", Directory.Exists(docs(2)))
               ' For tSoftware the revision row goes with its record; for the other tables it
               ' stays, giving a count of 1.
               Assert.Equal(If(table = "tSoftware", 0, 1), getDSSQL("select count(*) from tRevision", 0))
               CloseMain()
           End Sub)
    End Sub

    ' Archive a record, and take it out of the archive again under the filter "Ja".
    <Fact>
    Public Sub ArchiveAndBack()
        Ui(Sub()
               Dim main As frmMain = StartOnHardware()
               SelectRow(main, "Hostname", "PC01")
               Using d As New Dialogs
                   d.Click("Yes")
                   ' Under the filter "Nein" the button archives; the Yes answers its
                   ' confirmation.
                   main.tbArchiv.PerformClick()
               End Using
               ' PC01 is now archived, so only SRV01 is listed.
               Assert.Equal("Hardware (1)", main.lTitel.Text)
               main.tArchiv.SelectedItem = "Ja"
               ' The archive now holds ALT01 and PC01.
               Assert.Equal("Hardware (2)", main.lTitel.Text)
               SelectRow(main, "Hostname", "PC01")
               Using d As New Dialogs
                   d.Click("Yes")
                   main.tbArchiv.PerformClick()
                   ' Exactly one dialog was shown, and under the filter "Ja" the same button asks
                   ' to take the record out of the archive.
                   Assert.Contains("aus dem Archiv holen", d.Texts.Single)
               End Using
               ' PC01 has left the archive, so only ALT01 is listed under "Ja".
               Assert.Equal("Hardware (1)", main.lTitel.Text)
               Assert.Equal("ALT01", main.gridMain.Rows(0).Cells("Hostname").Value)
               ' fArchiv goes back to 0, the value that "Nein" lists.
               Assert.Equal(0, getDSSQL("select fArchiv from tHardware where fNetbiosname = 'PC01'", 0))
               CloseMain()
           End Sub)
    End Sub

End Class
