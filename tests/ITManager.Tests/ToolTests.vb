Imports Microsoft.Win32

''' <summary>
''' The tools of the main window: master data lists, SQL window, daily log, settings, remote
''' tools, about and debug window.
''' </summary>
Public Class ToolTests

    ''' <summary>
    ''' Unlike a plain Last, LastOrDefault returns Nothing when no form of type T is open. The about
    ''' test relies on this to see that the window has closed.
    ''' </summary>
    Private Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T)().LastOrDefault
    End Function

    ''' <summary>
    ''' Converts the result of getDSSQL for the query to Integer with CInt. The tests use it for
    ''' count(*), max(ID) and ID lookups.
    ''' </summary>
    Private Shared Function Count(ByVal sql As String) As Integer
        Return CInt(getDSSQL(sql, 0))
    End Function

    ''' <summary>Opens a master data list from its menu entry and acts in it, answering the dialogs it opens.</summary>
    Private Shared Sub InList(ByVal menu As ToolStripMenuItem, ByVal action As Action(Of frmSuche), ByVal d As Dialogs)
        ' The list opens during the menu click, so its handler is registered first. After the
        ' action, f.Close ends the list so the click can finish.
        d.Handle(Of frmSuche)(Sub(f)
                                  action(f)
                                  f.Close()
                              End Sub)
        menu.PerformClick()
    End Sub

    ' Master data. An entry of a category is added, edited and deleted in the list that the
    ' Stammdaten menu opens; that list only edits, Übernehmen does not close it.
    <Fact>
    Public Sub MasterDataEntryIsAddedEditedAndDeleted()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               Dim shown As String = ""
               Using d As New Dialogs
                   ' Two frmSucheEdit handlers are queued. The test relies on them being used in
                   ' order: the first answers the editor opened by tbAdd, the second the one
                   ' opened by tbEdit.
                   d.Handle(Of frmSucheEdit)(Sub(e)
                                                 e.tSubject.Text = "Lager Nord"
                                                 e.cOK.PerformClick()
                                             End Sub)
                   d.Handle(Of frmSucheEdit)(Sub(e)
                                                 ' The editor opened by tbEdit must show the saved
                                                 ' Lager Nord, which is asserted after the scope
                                                 ' ends.
                                                 shown = e.tSubject.Text
                                                 ' The apostrophe checks that the value is stored
                                                 ' correctly despite SQL quoting. The count query
                                                 ' below doubles it as '' to match.
                                                 e.tSubject.Text = "Lager O'Brien"
                                                 e.cOK.PerformClick()
                                             End Sub)
                   InList(main.mnuLagerorte, Sub(f)
                                                 f.tbAdd.PerformClick()
                                                 Assert.Equal("Treffer: 1", f.tsDSCount.Text)
                                                 f.tbEdit.PerformClick()
                                                 Assert.Equal("Lager O'Brien", f.gridSearch.getCelltext(1))
                                                 ' sRetVal is cleared first, so the check below shows
                                                 ' that Übernehmen handed nothing back from this
                                                 ' list.
                                                 sRetVal = ""
                                                 f.tbUebernahme.PerformClick()
                                                 Assert.True(f.Visible)
                                                 Assert.Equal("", sRetVal)
                                             End Sub, d)
               End Using
               Assert.Equal("Lager Nord", shown)
               Assert.Equal(1, Count("select count(*) from tStamm where fldArt = 'Lagerort' and fldWert = 'Lager O''Brien'"))

               Using d As New Dialogs
                   ' The answers are used in order: the first delete is answered No and keeps the
                   ' row, the second is answered Yes and removes it.
                   d.Click("No")
                   d.Click("Yes")
                   InList(main.mnuLagerorte, Sub(f)
                                                 f.tbDel.PerformClick()
                                                 Assert.Equal(1, f.gridSearch.RowCount)
                                                 f.tbDel.PerformClick()
                                                 Assert.Equal(0, f.gridSearch.RowCount)
                                             End Sub, d)
                   Assert.Contains(d.Texts, Function(t) t.Contains("Markierte Stammdaten endgültig löschen?"))
               End Using
               Assert.Equal(0, Count("select count(*) from tStamm where fldArt = 'Lagerort'"))
               CloseMain()
           End Sub)
    End Sub

    ' The default lists of operating systems and device types; a default value that is
    ' deleted comes back when the list loads again (frmSuche.SetDefaultValues).
    <Fact>
    Public Sub DefaultOsAndDeviceListsKeepTheirValues()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               ' The ID of the default Linux entry is kept, so the end of the test can show that
               ' the reload made a new row.
               Dim oldId As Integer = Count("select ID from tStamm where fldArt = 'OS' and fldWert = 'Linux'")
               Using d As New Dialogs
                   d.Click("Yes")
                   InList(main.mnuBetriebssysteme, Sub(f)
                                                       Assert.Equal("Stammsatz: OS", f.Text)
                                                       ' The operating system list holds 26 default values.
                                                       Assert.Equal(26, f.gridSearch.RowCount)
                                                       ' the search box is shown and takes what is typed
                                                       Assert.True(f.tbSucheText.Focused)
                                                       ' A width of at least 100 shows that the search box
                                                       ' is laid out visibly, not collapsed.
                                                       Assert.True(f.tbSucheText.Bounds.Width >= 100)
                                                       ' Typing Linux filters the grid to its single row.
                                                       f.tbSucheText.Text = "Linux"
                                                       Assert.Equal(1, f.gridSearch.RowCount)
                                                       ' Yes confirms the delete, yet the grid still shows
                                                       ' Linux, because SetDefaultValues puts missing
                                                       ' defaults back when the list loads again.
                                                       f.tbDel.PerformClick()
                                                       Assert.Equal("Linux", f.gridSearch.getCelltext(1))
                                                   End Sub, d)
                   InList(main.mnuGerate, Sub(f) Assert.Equal("Treffer: 9", f.tsDSCount.Text), d)
               End Using
               ' The restored Linux carries a new ID, and the OS count is back at 26.
               Assert.NotEqual(oldId, Count("select ID from tStamm where fldArt = 'OS' and fldWert = 'Linux'"))
               Assert.Equal(26, Count("select count(*) from tStamm where fldArt = 'OS'"))
               CloseMain()
           End Sub)
    End Sub

    ' Choosing a master data entry into an editor's field (set_stammtext through frmSuche).
    <Fact>
    Public Sub ChosenEntryFillsTheEditorField()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               ' Two Standort entries. With Keller in the grid's second row, choosing row 1 must
               ' fill in Keller.
               execSQL("insert into tStamm (fldArt, fldWert) values ('Standort', 'Archiv')", "")
               execSQL("insert into tStamm (fldArt, fldWert) values ('Standort', 'Keller')", "")
               main.tbHardware.PerformClick()
               main.tbNew.PerformClick()
               Dim hw As frmHardware = Open(Of frmHardware)()
               Using d As New Dialogs
                   d.Handle(Of frmSuche)(Sub(f)
                                             Assert.Equal(2, f.gridSearch.RowCount)
                                             f.gridSearch.CurrentCell = f.gridSearch.Rows(1).Cells(1)
                                             f.tbUebernahme.PerformClick()
                                         End Sub)
                   hw.cStandort.PerformClick()
               End Using
               Assert.Equal("Keller", hw.tStandort.Text)
               ' a chooser closed without a choice leaves the field; a second choice is added
               Using d As New Dialogs
                   ' The first chooser closes through tbClose and leaves Keller as it was. The
                   ' second takes the current row, Archiv here, and appends it after a semicolon.
                   d.Handle(Of frmSuche)(Sub(f) f.tbClose.PerformClick())
                   hw.cStandort.PerformClick()
                   d.Handle(Of frmSuche)(Sub(f) f.tbUebernahme.PerformClick())
                   hw.cStandort.PerformClick()
               End Using
               Assert.Equal("Keller; Archiv", hw.tStandort.Text)
               Using d As New Dialogs
                   ' No answers the save question of the new hardware record.
                   d.Click("No")
                   hw.Close()
               End Using
               CloseMain()
           End Sub)
    End Sub

    ' The computer and software choosers of a ticket list hardware and software; adding,
    ' editing and deleting there is refused and leaves the master data alone.
    <Fact>
    Public Sub HardwareAndSoftwareChoosersRefuseToEdit()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               execSQL("insert into tHardware (fNetbiosname) values ('SRV-BETA')", "")
               execSQL("insert into tSoftware (fProdukt) values ('Office')", "")
               ' The tStamm count is taken before, so the end of the test shows that the choosers
               ' changed no master data.
               Dim stamm As Integer = Count("select count(*) from tStamm")
               main.tbTickets.PerformClick()
               main.tbNew.PerformClick()
               Dim t As frmTicket = Open(Of frmTicket)()
               For Each chooser As Button In {t.cHardware, t.cSoftware}
                   Using d As New Dialogs
                       d.Handle(Of frmSuche)(Sub(f)
                                                 Assert.Equal(1, f.gridSearch.RowCount)
                                                 ' Delete, edit and add are each refused with the
                                                 ' same message, which gives the count of 3 below.
                                                 f.tbDel.PerformClick()
                                                 f.tbEdit.PerformClick()
                                                 f.tbAdd.PerformClick()
                                                 f.Close()
                                             End Sub)
                       chooser.PerformClick()
                       Assert.Equal(3, d.Texts.Where(Function(x) x.Contains("Dieser Eintrag kann hier nicht bearbeitet werden!")).Count)
                   End Using
               Next
               Assert.Equal(stamm, Count("select count(*) from tStamm"))
               Using d As New Dialogs
                   d.Click("No")
                   t.Close()
               End Using
               CloseMain()
           End Sub)
    End Sub

    ' The SQL window runs a query limited to today's changes and lists yesterday's tickets.
    <Fact>
    Public Sub SqlWindowShowsTodaysChangesAndYesterdaysTickets()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               For Each day As Integer In {0, -1, -5}
                   ' Tickets dated today, yesterday and five days back. fDate1 is written as the
                   ' text of Now.
                   execSQL("insert into tTickets (fSubject, fDate1) values ('Tag " & day & "', '" & Now.AddDays(day) & "')", "")
               Next
               Assert.True(main.mnuShowSQL.Enabled)
               main.mnuShowSQL.PerformClick()
               Dim f As frmSQL = Open(Of frmSQL)()
               f.tSQL.Text = "select fSubject from tTickets"
               f.cRun.PerformClick()
               ' The query has no where clause, yet only Tag 0 comes back, because the window
               ' limits it to today's changes.
               Assert.Equal("Tag 0", String.Join(",", f.gridSQL.bS.Cast(Of DataRowView).Select(Function(r) r(0))))
               Assert.True(f.Button1.Visible)
               f.Button1.PerformClick()
               ' RowCount includes the row for a new entry, so subtracting one leaves two of the
               ' three tickets.
               Assert.Equal(2, f.gridSQL.RowCount - 1) ' and the row for a new entry
               ' all the columns of tTickets, and the grid still in the window (no red cross)
               Assert.Equal(18, f.gridSQL.Columns.Count)
               ' FindForm returning f shows that the grid is still placed in the window after it
               ' is filled again.
               Assert.Same(f, f.gridSQL.FindForm)
               f.Close()
               CloseMain()
           End Sub)
    End Sub

    ' The SQL window runs single queries only, and keeps the query's own condition and order
    ' beside today's limit; a query that fails is reported, also as the window's first.
    <Fact>
    Public Sub SqlWindowRunsOnlyQueriesWithTheirOwnClauses()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               For Each subject As String In {"Tag B", "Tag A", "Alt"}
                   ' Alt is dated two days back, while Tag A and Tag B are today.
                   execSQL("insert into tTickets (fSubject, fDate1) values ('" & subject & "', '" & Now.AddDays(If(subject = "Alt", -2, 0)) & "')", "")
               Next
               main.mnuShowSQL.PerformClick()
               Dim f As frmSQL = Open(Of frmSQL)()
               ' Sets and runs a statement inside its own Dialogs scope and returns the texts it
               ' raised. Pump lets queued messages appear first.
               Dim run = Function(sql As String) As List(Of String)
                             Using d As New Dialogs
                                 f.tSQL.Text = sql
                                 f.cRun.PerformClick()
                                 Pump()
                                 Return d.Texts
                             End Using
                         End Function
               ' An unknown column is reported with the database's error text, even as the
               ' window's first query.
               Assert.Contains("no such column", run("select nix from tTickets").Single)
               ' The query's own condition and order by are kept beside today's limit, so Alt
               ' drops out and Tag A comes before Tag B.
               Assert.Empty(run("select fSubject from tTickets where fSubject like 'Tag%' or fSubject = 'Alt' order by fSubject"))
               Assert.Equal("Tag A,Tag B", String.Join(",", f.gridSQL.bS.Cast(Of DataRowView).Select(Function(r) r(0))))
               ' Each of these statements is refused with the same message and runs nothing.
               For Each statement As String In {"insert into tTickets (fSubject) values ('Neu')", "upupdatedate tTickets set fSubject = 'x'", "select * into tKopie from tTickets"}
                   Assert.Contains("Es sind nur Abfragen (select) erlaubt.", run(statement).Single)
               Next
               ' The table still holds only its three tickets: no Neu row, no changed subject and
               ' no effect of the other refused statements.
               Assert.Equal("Alt,Tag A,Tag B", String.Join(",", getDataTable("select fSubject from tTickets order by fSubject").Rows.Cast(Of DataRow).Select(Function(r) r(0))))
               f.Close()
               CloseMain()
           End Sub)
    End Sub

    ' The daily log lists tickets and documentation changed between two dates, each alone
    ' and together, and copies the detailed list to the clipboard.
    <Fact>
    Public Sub DailyLogListsChangesBetweenTwoDatesAndCopiesThem()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               execSQL("insert into tTickets (fSubject, fStatus, fNetbiosname, fSoftware, fDate1) values ('Drucker', 'Offen', 'PC01', 'Office', '" & Now & "')", "")
               ' A ticket from three days back stays out of every run below, since the earliest
               ' start date used is yesterday.
               execSQL("insert into tTickets (fSubject, fDate1) values ('Alt', '" & Now.AddDays(-3) & "')", "")
               execSQL("insert into tDokumentation (fSubject, fDate1) values ('Backup', '" & Now.AddDays(-1) & "')", "")
               main.tbLog.PerformClick()
               Dim f As frmTagesprotokoll = Open(Of frmTagesprotokoll)()
               Dim subjects = Function() String.Join(",", f.gridSQL.Rows.Cast(Of DataGridViewRow).Select(Function(r) r.Cells("Betreff").Value))
               ' With the default dates and boxes, only today's ticket, Drucker, is listed.
               f.cRun.PerformClick()
               Assert.Equal("Drucker", subjects())
               ' Moving the start to yesterday and adding documentation brings in Backup before
               ' Drucker.
               f.tDateA.Value = Now.Date.AddDays(-1)
               f.chkDoku.Checked = True
               f.cRun.PerformClick()
               Assert.Equal("Backup,Drucker", subjects())
               f.chkTickets.Checked = False
               f.cRun.PerformClick()
               Assert.Equal("Backup", subjects())

               f.chkTickets.Checked = True
               ' Without detail the grid has four columns: Betreff, Computer, Anwender and
               ' Software.
               f.chkDetail.Checked = False
               f.cRun.PerformClick()
               Assert.Equal("Betreff,Computer,Anwender,Software", String.Join(",", f.gridSQL.Columns.Cast(Of DataGridViewColumn).Select(Function(c) c.Name)))
               f.chkDetail.Checked = True
               f.cRun.PerformClick()
               Assert.Equal(8, f.gridSQL.Columns.Count)
               Clipboard.Clear()
               f.butGrid2Clipboard.PerformClick()
               Dim text As String = Clipboard.GetText()
               ' Each entry starts with its date and subject, then its status and ID. k. A. stands
               ' where the documentation has no status.
               Assert.StartsWith(Now.Date.AddDays(-1) & " Backup" & vbCrLf & "Status: k. A. ID: 1", text)
               Assert.Contains(Now.Date & " Drucker" & vbCrLf & "Status: Offen ID: 1" & vbCrLf & "Computer/Anwender: PC01 " & vbCrLf & "Software: Office", text)
               f.Close()
               CloseMain()
           End Sub)
    End Sub

    ''' <summary>
    ''' Flattens the grid items depth first, each child followed by its own descendants, so nested
    ''' rows are searched as well as categories.
    ''' </summary>
    Private Shared Function Rows(ByVal item As GridItem) As IEnumerable(Of GridItem)
        Return item.GridItems.Cast(Of GridItem).SelectMany(Function(c) {c}.Concat(Rows(c)))
    End Function

    ''' <summary>Sets a value the way the settings grid does, through the row it shows under this label.</summary>
    Private Shared Sub SetInGrid(ByVal f As frmSettings, ByVal label As String, ByVal value As String)
        ' The parents of the selected item are followed up to the root, so every row can be
        ' searched, not only those of the current category.
        Dim root As GridItem = f.pg.SelectedGridItem
        Do While root.Parent IsNot Nothing
            root = root.Parent
        Loop
        ' SetValue writes through the row's PropertyDescriptor onto the selected object, as an
        ' edit in the grid would. First throws when no row has the label.
        Rows(root).First(Function(r) r.Label = label).PropertyDescriptor.SetValue(f.pg.SelectedObject, value)
    End Sub

    ''' <summary>Menu mnuSys with this system password, then acts in the settings if they open.</summary>
    Private Shared Sub Settings(ByVal main As frmMain, ByVal password As String, ByVal action As Action(Of frmSettings), ByVal d As Dialogs)
        ' Both handlers are in place before mnuSys is clicked. When the password is refused, the
        ' frmSettings handler never runs.
        d.Handle(Of frmKennwort)(Sub(l)
                                   l.tPass.Text = password
                                   l.cOK.PerformClick()
                               End Sub)
        d.Handle(Of frmSettings)(Sub(f) action(f))
        main.mnuSys.PerformClick()
    End Sub

    ' Settings. A short or a mismatched system password is refused and nothing is saved;
    ' then the document path and the password are saved, and the next login needs the password.
    <Fact>
    Public Sub SettingsSaveDocumentPathAndSystemPassword()
        Ui(Sub()
               Dim db As String = NewDatabase()
               Dim main As frmMain = StartMain(db)
               Dim docs As String = Path.Combine(Path.GetDirectoryName(db), "Dokumente")
               Dim before As String = get_RetVal1("DocPath", tblConfig, "fWert", "fArt")
               Using d As New Dialogs
                   ' The two OK clicks answer the two warnings raised by the refused saves.
                   d.Click("OK").Click("OK")
                   Settings(main, "", Sub(f)
                                          SetInGrid(f, "Dokumentenpfad", docs)
                                          ' A short pair and a mismatched pair each keep the form
                                          ' open and save nothing: neither the document path nor
                                          ' syspass changes.
                                          For Each pair As String() In {New String() {"kurz", "kurz"}, New String() {"geheim1", "geheim2"}}
                                              SetInGrid(f, "Kennwort", pair(0))
                                              SetInGrid(f, "Kennwort bestätigen", pair(1))
                                              f.cOK.PerformClick()
                                              Assert.True(f.Visible)
                                              Assert.Equal(before, get_RetVal1("DocPath", tblConfig, "fWert", "fArt"))
                                              Assert.Equal("", get_RetVal1("syspass", tblConfig, "fWert", "fArt"))
                                          Next
                                          ' Only the confirmation is set, because Kennwort still
                                          ' holds geheim1 from the last pair, so the two now
                                          ' match.
                                          SetInGrid(f, "Kennwort bestätigen", "geheim1")
                                          f.cOK.PerformClick()
                                      End Sub, d)
                   Dim refusals = d.Texts.Where(Function(t) t.StartsWith("Warnung")).ToList
                   Assert.Equal(2, refusals.Count)
                   Assert.Contains("Kennwort zu kurz!", refusals(0))
                   Assert.Contains("Kennwörter unterscheiden sich!", refusals(1))
               End Using
               Assert.Equal(docs, get_RetVal1("DocPath", tblConfig, "fWert", "fArt"))
               For Each key As String In {"syspass", "syspass1"}
                   ' Both syspass and syspass1 hold the password encrypted.
                   Assert.Equal("geheim1", Decrypt(get_RetVal1(key, tblConfig, "fWert", "fArt")))
               Next
               CloseMain()

               ' the next start refuses an empty password and opens with the new one
               Using d As New Dialogs
                   ' At the next start an empty password is refused, which leaves loginState
                   ' False, and geheim1 is then accepted.
                   d.Handle(Of frmLogin)(Sub(login)
                                             login.tPass.Text = ""
                                             login.cOK.PerformClick()
                                             Assert.False(loginState)
                                             login.tPass.Text = "geheim1"
                                             login.cOK.PerformClick()
                                         End Sub)
                   ' Showing the default frmMain instance starts the login that the handler above
                   ' answers.
                   Global.ITManager.My.MyProject.Forms.frmMain.Show()
                   Pump()
                   Assert.Contains(d.Texts, Function(t) t.Contains("Ungültige Anmeldung"))
               End Using
               Assert.True(loginState)
               ' The password is cleared on mhs, so later logins in the same run are not asked for
               ' it.
               mhs.syspass = "" : mhs.syspass1 = ""
               CloseMain()
           End Sub)
    End Sub

    ' Settings are refused with a wrong system password.
    <Fact>
    Public Sub WrongSystemPasswordKeepsTheSettingsClosed()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               Dim opened As Boolean = False
               Using d As New Dialogs
                   ' Falsch is refused at the password prompt, so the action that would set opened
                   ' never runs.
                   Settings(main, "falsch", Sub(f) opened = True, d)
                   Assert.Contains(d.Texts, Function(t) t.Contains("Ungültige Anmeldung"))
               End Using
               Assert.False(opened)
               CloseMain()
           End Sub)
    End Sub

    ''' <summary>A small tool in the test folder that writes its arguments to a file.</summary>
    Private Shared Function MakeTool(ByVal dir As String) As String
        Dim tool As String = Path.Combine(dir, "tool.sh")
        ' The script uses echo to write its arguments and a final newline into args.txt beside it.
        ' chmod +x makes it runnable.
        File.WriteAllText(tool, "#!/bin/sh" & vbLf & "echo ""$@"" > """ & Path.Combine(dir, "args.txt") & """" & vbLf)
        Process.Start("chmod", "+x """ & tool & """").WaitForExit()
        Return tool
    End Function

    Private Shared Function ToolArguments(ByVal dir As String) As String
        Dim file As String = Path.Combine(dir, "args.txt")
        Dim until As Date = Now.AddSeconds(10)
        ' Waits until args.txt exists and ends in the newline from echo, so a half-written file is
        ' not read. After ten seconds it gives up, and reading then throws if the file never
        ' appeared.
        Do Until IO.File.Exists(file) AndAlso IO.File.ReadAllText(file).EndsWith(vbLf) OrElse Now > until
            Pump(100)
        Loop
        Dim text As String = IO.File.ReadAllText(file).TrimEnd()
        ' The file is deleted so the next call waits for fresh output.
        IO.File.Delete(file)
        Return text
    End Function

    ' Remote tools. The parameters are entered in frmRemote (module 10); the remote menus
    ' start the tool with $computer and $ipadress of the selected hardware, $username of the
    ' selected user.
    <Fact>
    Public Sub RemoteMenusStartTheToolWithTheSelectedRecord()
        Ui(Sub()
               Dim db As String = NewDatabase()
               Dim dir As String = Path.GetDirectoryName(db)
               Dim main As frmMain = StartMain(db)
               execSQL("insert into tHardware (fNetbiosname, fIPAdress) values ('PC01', '10.0.0.5')", "")
               execSQL("insert into tUsers (fNtuser) values ('mmeier')", "")
               main.mnuRemotes.PerformClick()
               main.tbNew.PerformClick()
               Dim r As frmRemote = Open(Of frmRemote)()
               r.tName.Text = "Konsole"
               r.MhTextFolder1.Text = MakeTool(dir)
               ' The placeholders are replaced with the selected record's values when a remote
               ' menu starts the tool.
               r.MhText1.Text = "-c $computer -i $ipadress"
               r.tbCloseSave.PerformClick()
               Assert.Equal(1, main.gridMain.RowCount)
               ' The saved entry appears as the only item of the remote menu.
               Assert.Equal("Konsole", String.Join(",", main.mnuRemote.DropDownItems.Cast(Of ToolStripItem).Select(Function(i) i.Text)))

               main.tbHardware.PerformClick()
               main.mnuRemote.DropDownItems(0).PerformClick()
               Assert.Equal("-c PC01 -i 10.0.0.5", ToolArguments(dir))

               ' the parameters again in frmRemote, now for users
               main.mnuRemotes.PerformClick()
               main.tbEdit.PerformClick()
               r = Open(Of frmRemote)()
               Assert.Equal("Konsole", r.tName.Text)
               Assert.Equal("-c $computer -i $ipadress", r.MhText1.Text)
               ' Switching the module to Anwender lists $username among the variables offered.
               r.tModul.Text = "Anwender"
               Assert.Contains("$username", r.lVar.Text)
               r.MhText1.Text = "-u $username"
               r.tbCloseSave.PerformClick()

               main.tbUsers.PerformClick()
               main.mnuCRemote.DropDownItems(0).PerformClick()
               Assert.Equal("-u mmeier", ToolArguments(dir))
               CloseMain()
           End Sub)
    End Sub

    ' The save question of the remote parameters: an untouched new or opened record closes
    ' without it, a changed one asks.
    <Fact>
    Public Sub RemoteParametersAskToSaveOnlyWhenChanged()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               execSQL("insert into tRemote (fName, fModul) values ('Konsole', 'Hardware')", "")
               main.mnuRemotes.PerformClick()
               ' Opens frmRemote through the given button, changes the name when one is given,
               ' closes it answering No and returns the texts raised. IsDisposed proves that the
               ' form really closed.
               Dim closing = Function(button As ToolStripItem, name As String) As List(Of String)
                                 button.PerformClick()
                                 Dim r As frmRemote = Open(Of frmRemote)()
                                 If name IsNot Nothing Then r.tName.Text = name
                                 Using d As New Dialogs
                                     d.Click("No")
                                     r.tbClose.PerformClick()
                                     Pump()
                                     Assert.True(r.IsDisposed)
                                     Return d.Texts
                                 End Using
                             End Function
               Assert.Empty(closing(main.tbNew, Nothing))
               Assert.Empty(closing(main.tbEdit, Nothing))
               ' Only the changed record asks, and the No answer keeps Konsole in the database.
               Assert.Contains("Möchten Sie die Änderungen speichern?", closing(main.tbEdit, "Shell").Single)
               Assert.Equal("Konsole", get_RetVal(1, "tRemote", "fName"))
               CloseMain()
           End Sub)
    End Sub

    ' After a save, the remote parameters ask again on closing once they are changed; a save
    ' that the database refuses is reported, and closing then asks too.
    <Fact>
    Public Sub RemoteParametersAskAfterASaveAndWhenNotStored()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               execSQL("insert into tRemote (fName, fModul) values ('Konsole', 'Hardware')", "")
               main.mnuRemotes.PerformClick()
               main.tbEdit.PerformClick()
               Dim r As frmRemote = Open(Of frmRemote)()
               r.tName.Text = "Shell"
               r.tbSave.PerformClick()
               Assert.Equal("Shell", get_RetVal(1, "tRemote", "fName"))
               r.tName.Text = "Bash"
               Using d As New Dialogs
                   ' Cancel on the save question keeps the window open with its unsaved change.
                   d.Click("Cancel")
                   r.tbClose.PerformClick()
                   Pump()
                   Assert.Contains("Möchten Sie die Änderungen speichern?", d.Texts.Single)
               End Using
               Assert.False(r.IsDisposed)
               ' The trigger aborts every update of tRemote, so the next save is refused by the
               ' database.
               execSQL("create trigger gesperrt before update on tRemote begin select raise(abort, 'gesperrt'); end", "")
               Using d As New Dialogs
                   ' OK acknowledges the refused save, and No declines the save question, which
                   ' closes the window with Shell still stored.
                   d.Click("OK").Click("No")
                   r.tbCloseSave.PerformClick()
                   Pump()
                   Assert.Contains(d.Texts, Function(t) t.Contains("Der Datensatz wurde nicht gespeichert."))
                   Assert.Contains(d.Texts, Function(t) t.Contains("Möchten Sie die Änderungen speichern?"))
               End Using
               Assert.True(r.IsDisposed)
               Assert.Equal("Shell", get_RetVal(1, "tRemote", "fName"))
               CloseMain()
           End Sub)
    End Sub

    ' The about window, from the Help menu and from the version in the status bar.
    <Fact>
    Public Sub AboutWindowOpensFromMenuAndStatusBar()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               For Each show As Action In {New Action(AddressOf main.mnuAbout.PerformClick), New Action(Sub() main.ts4.PerformClick())}
                   show()
                   Dim f As frmAbout = Open(Of frmAbout)()
                   Assert.Equal("Version " & Global.ITManager.My.MyProject.Application.Info.Version.ToString, f.lVersion.Text)
                   f.cOK.PerformClick()
                   ' After OK, no frmAbout is left open.
                   Assert.Null(Open(Of frmAbout)())
               Next
               CloseMain()
           End Sub)
    End Sub

    ' The debug window. ITManager.exe started with the argument "debug" shows it beside the
    ' login (seen with xdotool on the display), a start without it does not; it shows what errLog
    ' collects.
    <Fact>
    Public Sub DebugArgumentShowsTheDebugWindow()
        Dim db As String = NewDatabase()
        ' The program's assembly version is stored as the Database value before the separate
        ' process starts.
        mhs.saveData2DB("Database", GetType(frmMain).Assembly.GetName.Version.ToString)
        ' The separate process reads its database from the registry, so sqldefaultdatabase is
        ' written and flushed before the start.
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey("Software\ITManager\options")
            key.SetValue("sqldefaultdatabase", db)
            key.Flush()
        End Using
        Dim program As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ITManager.exe") & """ debug") With {.UseShellExecute = False})
        Dim found As String = ""
        Try
            Dim until As Date = Now.AddSeconds(30)
            ' Polls xdotool every half second, for up to thirty seconds, for a window titled
            ' exactly Debug. Its output, a window id, ends the loop.
            Do While found = "" AndAlso Now < until
                Threading.Thread.Sleep(500)
                Dim search As Process = Process.Start(New ProcessStartInfo("xdotool", "search --name ""^Debug$""") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                found = search.StandardOutput.ReadToEnd.Trim
                search.WaitForExit()
            Loop
        Finally
            ' The process is killed in Finally, so it is ended even when the search throws.
            program.Kill()
            program.WaitForExit()
        End Try
        Assert.NotEqual("", found)

        Ui(Sub()
               ' started here without the argument, there is none
               StartMain(NewDatabase())
               Assert.Empty(Application.OpenForms.OfType(Of frmDebug))
               CloseMain()
               Dim f As New frmDebug
               f.Show()
               errLog("Fehler zum Anzeigen")
               ' Pump(1200) gives the window time to show what errLog collected.
               Pump(1200)
               Assert.StartsWith("Fehler zum Anzeigen", f.tErr.Text)
               f.Close()
           End Sub)
    End Sub

End Class
