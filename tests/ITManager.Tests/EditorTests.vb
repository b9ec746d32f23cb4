''' <summary>
''' The record editors as frmMain opens them (tbNew, tbEdit, tbCopy) and their own toolbars: new,
''' edit, copy and save in every module with a custom field, the save question, the software of a
''' hardware, the versions of a software and the encrypted password.
''' </summary>
Public Class EditorTests

    Private Shared Function Editor(ByVal name As String) As Form
        Return Application.OpenForms.Cast(Of Form).Last(Function(f) f.GetType.Name = name)
    End Function

    Private Shared Function Field(ByVal f As Form, ByVal name As String) As Control
        Return Dialogs.AllControls(f).First(Function(c) c.Name = name)
    End Function

    ' A toolbar button or status label of the editor.
    Private Shared Function Item(ByVal f As Form, ByVal name As String) As ToolStripItem
        Return Dialogs.AllControls(f).OfType(Of ToolStrip).Select(Function(t) t.Items(name)).First(Function(i) i IsNot Nothing)
    End Function

    ' A custom text field as frmSachmerkmal.createColumn makes it: the column, then its tsFields row.
    Private Shared Sub AddCustomField(ByVal modul As Integer, ByVal name As String)
        Dim field As String = "fIndividual" & (getDSSQL("select max(fIndividualNr) from tsFields where fModul = " & modul & " and fIndividual = -1", 0) + 1)
        Assert.Equal(1, New clsDatabase().AddColumn(getTable(modul), field, "text", "255", 0, "empty"))
        execSQL("insert into tsFields (fField, fAlias, fTyp, fModul, fIndividual, fIndividualNr, fSort1, fSort) values ('" & field & "', '" & name & "', 'text', " & modul & ", 1, " & Mid(field, 12) & ", " & Mid(field, 12) & ", 0)")
    End Sub

    ' The folder that the editor's document browser shows ("" without one).
    Private Shared Function DocFolder(ByVal f As Form) As String
        Dim browser As Control = Dialogs.AllControls(f).FirstOrDefault(Function(c) c.Name = "Dokumente")
        If browser Is Nothing Then Return ""
        Return CStr(GetType(MHFileBrowser).GetField("sAdress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(browser))
    End Function

    ' Clicks a toolbar button of the editor; a message box it opens gets the answer or is closed.
    ' Gives the texts of the dialogs seen.
    Private Shared Function Press(ByVal f As Form, ByVal button As String, Optional ByVal answer As String = Nothing) As List(Of String)
        Using d As New Dialogs
            If answer IsNot Nothing Then d.Click(answer)
            Item(f, button).PerformClick()
            Pump()
            Return d.Texts
        End Using
    End Function

    Private Shared Function Value(ByVal table As String, ByVal column As String, ByVal id As Integer) As String
        Return get_RetVal(id, table, column)
    End Function

    ' New, edit, copy and save in every module, with a custom field on tpIndividual; closing
    ' with changes asks, and Yes saves.
    <Theory>
    <InlineData(0, "tbHardware", "frmHardware", "tNetbiosname", "fNetbiosname", "Hardware")>
    <InlineData(1, "tbSoftware", "frmSoftware", "tProdukt", "fProdukt", "Software")>
    <InlineData(2, "tbDoku", "frmDoku", "tSubject", "fSubject", "Dokumentation")>
    <InlineData(3, "tbProjekte", "frmProjekte", "tSubject", "fSubject", "Projekte")>
    <InlineData(4, "tbTickets", "frmTicket", "tSubject", "fSubject", "Tickets")>
    <InlineData(5, "tbZugriff", "frmBerechtigungen", "tSubject", "fSubject", "")>
    <InlineData(6, "tbPass", "frmPass", "tSubject", "fSubject", "Sicherheit")>
    <InlineData(7, "tbUsers", "frmUsers", "tUser", "fNTUser", "Anwender")>
    <InlineData(11, "tbLieferanten", "frmKontakte", "tName", "fName", "Lieferanten")>
    Public Sub NewEditCopyAndSaveWithACustomField(ByVal modul As Integer, ByVal button As String, ByVal editorName As String, ByVal key As String, ByVal column As String, ByVal folder As String)
        Ui(Sub()
               Dim db As String = NewDatabase()
               AddCustomField(modul, "Zusatz")
               Dim table As String = getTable(modul)
               Dim main As frmMain = StartMain(db)
               main.tbNavigation.Items(button).PerformClick()

               ' new: the custom field is on tpIndividual, and both are saved
               main.tbNew.PerformClick()
               Dim ed As Form = Editor(editorName)
               Assert.Equal("ID: 0", Item(ed, "tsID").Text)
               ' a print button only where PrintModules has a report (not Projekte, Zugriffe)
               Assert.Equal(modul <> 3 AndAlso modul <> 5, Dialogs.AllControls(ed).OfType(Of ToolStrip).Any(Function(t) t.Items.ContainsKey("tbPrint")))
               Dim custom As Control = Field(ed, "tpIndividual").Controls.Cast(Of Control).Single(Function(c) CStr(c.Tag) = "tfIndividual1")
               Field(ed, key).Text = "Eins"
               custom.Text = "Extra"
               Assert.Empty(Press(ed, "tbSave"))
               Dim id As Integer = CInt(getDSSQL("select max(ID) from " & table, 0))
               Assert.Equal("ID: " & id, Item(ed, "tsID").Text)
               If folder <> "" Then Assert.EndsWith("\" & folder & "\" & id, DocFolder(ed))
               Assert.Equal("Eins", Value(table, column, id))
               Assert.Equal("Extra", Value(table, "fIndividual1", id))
               Assert.EndsWith("(1)", main.lTitel.Text)
               Assert.Empty(Press(ed, "tbClose"))
               Assert.True(ed.IsDisposed)

               ' edit: the editor shows the record; closing with a change asks, Yes saves
               ListTests.SelectRow(main, "ID", id)
               main.tbEdit.PerformClick()
               ed = Editor(editorName)
               Assert.Equal("ID: " & id, Item(ed, "tsID").Text)
               Assert.Equal("Eins", Field(ed, key).Text)
               Assert.Equal("Extra", Field(ed, "tpIndividual").Controls.Cast(Of Control).Single(Function(c) CStr(c.Tag) = "tfIndividual1").Text)
               Field(ed, key).Text = "Zwei"
               Assert.Contains("Möchten Sie die Änderungen speichern?", Press(ed, "tbClose", "Yes").Single)
               Assert.True(ed.IsDisposed)
               Assert.Equal("Zwei", Value(table, column, id))

               ' copy: a new record with the same values
               ListTests.SelectRow(main, "ID", id)
               main.tbCopy.PerformClick()
               ed = Editor(editorName)
               Assert.Equal("ID: 0", Item(ed, "tsID").Text)
               If folder <> "" Then Assert.EndsWith("\" & folder & "\0", DocFolder(ed))
               Assert.Equal("Zwei", Field(ed, key).Text)
               Assert.Empty(Press(ed, "tbCloseSave"))
               Assert.True(ed.IsDisposed)
               Dim copy As Integer = CInt(getDSSQL("select max(ID) from " & table, 0))
               Assert.NotEqual(id, copy)
               Assert.Equal("Zwei", Value(table, column, copy))
               Assert.Equal("Extra", Value(table, "fIndividual1", copy))
               Assert.Equal("Zwei", Value(table, column, id))
               Assert.EndsWith("(2)", main.lTitel.Text)
               CloseMain()
           End Sub)
    End Sub

    ' The save question on closing; Cancel keeps the editor open, No closes without saving.
    <Fact>
    Public Sub SaveQuestionCancelKeepsTheEditorAndNoDiscards()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbDoku.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmDoku = Editor("frmDoku")
               ed.tSubject.Text = "Entwurf"
               Assert.Single(Press(ed, "tbClose", "Cancel"))
               Assert.True(ed.Visible)
               Assert.Single(Press(ed, "tbClose", "No"))
               Assert.True(ed.IsDisposed)
               Assert.Equal(0, getDSSQL("select count(*) from tDokumentation", 0))
               CloseMain()
           End Sub)
    End Sub

    ' Software of a hardware; assigning and removing keeps the free licences right; the
    ' hardware's tickets are those of its host name.
    <Fact>
    Public Sub HardwareSoftwareAssignmentKeepsFreeLicences()
        Ui(Sub()
               Dim db As String = NewDatabase()
               execSQL("insert into tSoftware (fProdukt, fAnzahl, fVerfuegbar) values ('Office', 5, 5)")
               execSQL("insert into tHardware (fNetbiosname) values ('PC01')")
               execSQL("insert into tTickets (fSubject, fNetbiosname, fEnde) values ('Drucker', 'PC01', '2026-01-01')")
               Dim main As frmMain = StartMain(db)
               main.tbHardware.PerformClick()
               main.tbEdit.PerformClick()
               Dim ed As frmHardware = Editor("frmHardware")
               Assert.Equal(1, ed.gridTickets.RowCount)
               Using d As New Dialogs
                   d.Handle(Of frmSuche)(Sub(s) s.tbUebernahme.PerformClick())
                   ed.tbSoftwareAdd.PerformClick()
               End Using
               Assert.Equal(1, ed.gridSoftware.RowCount)
               Assert.Equal(4, getDSSQL("select fVerfuegbar from tSoftware where ID = 1", 0))
               Using d As New Dialogs
                   d.Click("Yes")
                   ed.tbSoftwareDel.PerformClick()
               End Using
               Assert.Equal(0, ed.gridSoftware.RowCount)
               Assert.Equal(5, getDSSQL("select fVerfuegbar from tSoftware where ID = 1", 0))
               Assert.Empty(Press(ed, "tbClose"))
               CloseMain()
           End Sub)
    End Sub

    ' Versions of a software: added, changed and deleted with their document folder; the
    ' software's tickets are those of its product name.
    <Fact>
    Public Sub SoftwareVersionsAreAddedChangedAndDeleted()
        Ui(Sub()
               Dim db As String = NewDatabase()
               execSQL("insert into tSoftware (fProdukt) values ('Office')")
               execSQL("insert into tTickets (fSubject, fSoftware, fEnde) values ('Makro', 'Office', '2026-01-01')")
               Dim main As frmMain = StartMain(db)
               main.tbSoftware.PerformClick()
               main.tbEdit.PerformClick()
               Dim ed As frmSoftware = Editor("frmSoftware")
               Assert.Equal(1, ed.gridTickets.RowCount)
               ed.TabControl1.SelectedTab = ed.tpVersionen
               ed.tbRevNew.PerformClick()
               ed.tRevision.Text = "1.0"
               ed.dDatum.Value = #3/1/2026#
               ed.tbRevSave.PerformClick()
               Assert.Equal(1, ed.gridVersion.RowCount)
               ' the saved version comes back into the editor with its date shown
               Assert.Equal("01.03.2026", ed.dDatum.Text)
               Dim rev As Integer = CInt(getDSSQL("select ID from tRevision where fPID = 1 and fRevision = '1.0'", 0))
               Assert.NotEqual(0, rev)
               Dim folder As String = Path.Combine(mhs.DocPath, "Revisionen", CStr(rev))
               Assert.True(Directory.Exists(folder))
               ed.tRevision.Text = "1.1"
               ed.tbRevSave.PerformClick()
               Assert.Equal("1.1", get_RetVal(rev, "tRevision", "fRevision"))
               Assert.Equal(1, ed.gridVersion.RowCount)
               Using d As New Dialogs
                   d.Click("Yes")
                   ed.tbRevDel.PerformClick()
               End Using
               Assert.Equal(0, ed.gridVersion.RowCount)
               Assert.Equal(0, getDSSQL("select count(*) from tRevision", 0))
               Assert.False(Directory.Exists(folder))
               Assert.Empty(Press(ed, "tbClose"))
               CloseMain()
           End Sub)
    End Sub

    ' A date is entered in the editor as a user does it: a click on the arrow opens the
    ' calendar, a click on the day and an arrow key change it; it is saved and shown on reopening.
    ' The field's own handlers hear of the new date.
    <Fact>
    Public Sub TicketDateIsEnteredByMouseAndKeysAndShownOnReopening()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbTickets.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmTicket = Editor("frmTicket")
               ed.tSubject.Text = "Termin"
               Pump()
               Dim changed As Boolean = False
               AddHandler ed.dEnde.ValueChanged, Sub() changed = True
               ServiceTests.Raise(ed.dEnde, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
               ServiceTests.Raise(ed.dEnde, "OnKeyDown", New KeyEventArgs(Keys.Up))
               Dim entered As Date = ed.dEnde.Value
               Assert.NotEqual(Now.Date, entered)
               Assert.True(changed)
               Dim dropped As Boolean = False
               AddHandler ed.dEnde.DropDown, Sub() dropped = True
               ServiceTests.Raise(ed.dEnde, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, ed.dEnde.Width - 5, 5, 0))
               Assert.True(dropped)
               Assert.Empty(Press(ed, "tbCloseSave"))
               Assert.Equal(entered, CDate(Value("tTickets", "fEnde", 1)))
               main.tbEdit.PerformClick()
               ed = Editor("frmTicket")
               Assert.Equal(entered.ToString("dd.MM.yyyy"), ed.dEnde.Text)
               Assert.Empty(Press(ed, "tbClose"))
               CloseMain()
           End Sub)
    End Sub

    ' Under Mono, a date field is redrawn whole when it hides or shows its date: Del clears it,
    ' "Datum Heute" fills the empty field.
    <Fact>
    Public Sub TicketDateFieldIsRedrawnWhenClearedOrSetToToday()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbTickets.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmTicket = Editor("frmTicket")
               Pump()
               Dim redrawn As Boolean = False
               AddHandler ed.dEnde.Invalidated, Sub(s, e) redrawn = redrawn Or e.InvalidRect.Contains(ed.dEnde.ClientRectangle)
               ServiceTests.Raise(ed.dEnde, "OnKeyDown", New KeyEventArgs(Keys.Delete))
               Assert.Equal(Date.MinValue, ed.dEnde.Value)
               Assert.True(redrawn)
               redrawn = False
               ServiceTests.Raise(ed.dEnde, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
               ed.dEnde.ContextMenu.MenuItems(1).PerformClick()
               Assert.Equal(Now.Date, ed.dEnde.Value)
               Assert.True(redrawn)
               Press(ed, "tbClose", "No")
               CloseMain()
           End Sub)
    End Sub

    ' The licence count of a software keeps what is typed: a digit typed after a space goes
    ' where it was typed, text that is no number is not turned into 0, and the field's key presses
    ' reach the form's handlers.
    <Fact>
    Public Sub SoftwareCountKeepsWhatIsTyped()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbSoftware.PerformClick()
               main.tbNew.PerformClick()
               Dim count As MHNumerictextbox = CType(Editor("frmSoftware"), frmSoftware).nAnzahl
               Dim pressed As Boolean = False
               AddHandler count.KeyPress, Sub() pressed = True
               count.Text = "1 23"
               count.SelectionStart = 2
               ServiceTests.Raise(count, "OnKeyPress", New KeyPressEventArgs("5"c))
               Assert.Equal("123", count.Text)
               Assert.Equal(1, count.SelectionStart)
               Assert.True(pressed)
               count.Text = "-"
               ServiceTests.Raise(count, "OnValidating", New System.ComponentModel.CancelEventArgs)
               Assert.Equal("-", count.Text)
               count.Text = ""
               count.Kommastellen = 2
               Assert.Equal("", count.Text)
               Press(Editor("frmSoftware"), "tbClose", "No")
               CloseMain()
           End Sub)
    End Sub

    ' An editor opens again at the size it was closed with.
    <Fact>
    Public Sub EditorOpensAtItsSavedSize()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbTickets.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmTicket = Editor("frmTicket")
               ed.Size = New Drawing.Size(1000, 850)
               Press(ed, "tbClose", "No")
               main.tbNew.PerformClick()
               ed = Editor("frmTicket")
               Assert.Equal(New Drawing.Size(1000, 850), ed.Size)
               Press(ed, "tbClose", "No")
               CloseMain()
           End Sub)
    End Sub

    ' A security record keeps its password only encrypted and shows it decrypted.
    <Fact>
    Public Sub PasswordIsStoredEncryptedAndShownDecrypted()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbPass.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmPass = Editor("frmPass")
               ed.tSubject.Text = "Router"
               ed.tPass.Text = "Geheim!"
               ed.tbCloseSave.PerformClick()
               Dim stored As String = get_RetVal(1, "tPass", "fPass")
               Assert.NotEqual("Geheim!", stored)
               Assert.Equal("Geheim!", Decrypt(stored))
               main.tbEdit.PerformClick()
               ed = Editor("frmPass")
               Assert.Equal("Geheim!", ed.tPass.Text)
               Assert.Empty(Press(ed, "tbClose"))
               CloseMain()
           End Sub)
    End Sub

    ' tpIndividual shows every custom field of the editor's module, also more of them than
    ' module 0 has rows in tsFields (seven in the template).
    <Fact>
    Public Sub EditorShowsAllCustomFieldsOfItsModule()
        Ui(Sub()
               Dim db As String = NewDatabase()
               For i As Integer = 1 To 8
                   AddCustomField(11, "Feld " & i)
               Next
               Dim main As frmMain = StartMain(db)
               main.tbLieferanten.PerformClick()
               main.tbNew.PerformClick()
               Dim ed As frmKontakte = Editor("frmKontakte")
               Assert.Equal(8, ed.tpIndividual.Controls.OfType(Of TextBox).Count)
               Assert.Empty(Press(ed, "tbClose"))
               CloseMain()
           End Sub)
    End Sub

End Class
