''' <summary>
''' Reports: the PDF documentation of the checked modules (frmPrintAllDoku), the print of one record
''' from its editor, and the print of the current list (frmHtmlReport), each started from the
''' program's own controls.
''' </summary>
Public Class ReportTests

    ' A fresh database that keeps the document folder (the login reads it from the database).
    Private Shared Function NewDatabaseWithDocs() As String
        ' Stores mhs.DocPath under the key DocPath, so the login run later by StartMain finds the
        ' same document folder that the tests fill with documents through mhs.DocPath.
        Dim db As String = NewDatabase()
        mhs.saveData2DB("DocPath", mhs.DocPath)
        Return db
    End Function

    ''' <summary>
    ''' Returns the most recently opened form of type T. Last throws when none is open, so a window
    ''' that never appeared fails the test right here.
    ''' </summary>
    Private Shared Function Open(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).Last
    End Function

    ' Mono's folder dialog (a form that knows its dialog as "owner"): choose the folder, then OK.
    Private Shared Sub ChooseFolder(ByVal d As Dialogs, ByVal folder As String)
        ' The owner field is non-public, so it is read by reflection. SelectedPath must be set on
        ' that FolderBrowserDialog before OK is pressed, so that the dialog hands back this
        ' folder.
        d.Handle("DialogForm", Sub(f)
                                   Dim owner = f.GetType.GetField("owner", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                                   DirectCast(owner.GetValue(f), FolderBrowserDialog).SelectedPath = folder
                                   Dialogs.PressButton(f, "OK")
                               End Sub)
    End Sub

    ' The text of a PDF (poppler's pdftotext); Nothing when it does not open.
    Private Shared Function PdfText(ByVal file As String, Optional ByVal password As String = "") As String
        ' With a password, the -upw option comes first, then the quoted file and a lone dash,
        ' which makes pdftotext write to standard output. Example: file a.pdf and password s3cret
        ' give -upw s3cret "a.pdf" -.
        Dim args As String = If(password = "", "", "-upw " & password & " ") & """" & file & """ -"
        ' Redirecting the output streams requires UseShellExecute to be False.
        Using p As Process = Process.Start(New ProcessStartInfo("pdftotext", args) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True})
            ' The output is read to its end before WaitForExit. Waiting first could stall once the
            ' pipe buffer fills, because the child would block on writing.
            Dim text As String = p.StandardOutput.ReadToEnd
            p.WaitForExit()
            ' A nonzero exit code, as for a protected PDF opened without its password, gives
            ' Nothing. PasswordProtectsThePdfs asserts exactly that.
            Return If(p.ExitCode = 0, text, Nothing)
        End Using
    End Function

    ' Runs frmPrintAllDoku from the toolbar with only the given boxes checked, into a new folder.
    Private Shared Function PrintAllDoku(ByVal main As frmMain, ByVal password As String, ByVal ParamArray modules As String()) As String
        ' The export folder sits beside the database file named by sDatabase. CreateDirectory
        ' leaves an existing folder as it is.
        Dim folder As String = Path.Combine(Path.GetDirectoryName(sDatabase), "export")
        Directory.CreateDirectory(folder)
        main.tbPrintAllDoku.PerformClick()
        Dim f As frmPrintAllDoku = Open(Of frmPrintAllDoku)()
        ' A box is checked only when its Name is among the given modules. Example: passing chkPass
        ' and chkListe checks chkPass and clears the six other module boxes.
        For Each box As CheckBox In {f.chkTickets, f.chkPass, f.chkDoku, f.chkSoftware, f.chkHardware, f.chkKontakte, f.chkAnwender}
            box.Checked = modules.Contains(box.Name)
        Next
        ' chkListe is not in the module array above, so it is set on its own.
        f.chkListe.Checked = modules.Contains("chkListe")
        f.tPDFPasswort.Text = password
        ' The folder dialog appears while cOK is being clicked, so its handler has to be
        ' registered inside this scope before the click.
        Using d As New Dialogs
            ChooseFolder(d, folder)
            f.cOK.PerformClick()
        End Using
        ' Every run checks that the form clears the password box afterwards.
        Assert.Equal("", f.tPDFPasswort.Text)
        f.Close()
        Return folder
    End Function

    ' PDF documentation of each checked module into the chosen folder, with the documents
    ' under files\; the folder is remembered for the next run.
    <Fact>
    Public Sub PdfDocumentationOfEveryModuleGoesIntoTheChosenFolder()
        Ui(Sub()
               Dim db As String = NewDatabaseWithDocs()
               ' One open ticket and one archived ticket (fArchiv -1), so that Tickets.pdf can be
               ' shown to leave out archived records.
               execSQL("insert into tTickets (fSubject, fStatus, fArchiv) values ('Drucker defekt', 'offen', 0)")
               execSQL("insert into tTickets (fSubject, fStatus, fArchiv) values ('Altes Ticket', 'erledigt', -1)")
               ' fPass is stored through encrypt, and the PDF is expected to show the plain
               ' Geheim42. The next record has no fPass at all.
               execSQL("insert into tPass (fSubject, fPass, fArchiv) values ('Router', '" & encrypt("Geheim42") & "', 0)")
               execSQL("insert into tPass (fSubject, fArchiv) values ('Drucker ohne Kennwort', 0)")
               ' The memo is RTF with an escaped character. The expected text Bänder wechseln
               ' shows that the PDF carries the converted text, not the RTF markup.
               execSQL("insert into tDokumentation (fSubject, fArchiv, fMemo) values ('Datensicherung', 0, '{\rtf1\ansi B\''e4nder wechseln\par}')")
               execSQL("insert into tSoftware (fProdukt, fHersteller, fArchiv) values ('Office', 'Microsoft', 0)")
               ' The version is tied to the software record through fPID, and Software.pdf must
               ' list it.
               execSQL("insert into tRevision (fPID, fRevision) values (1, '2016 SP2')")
               execSQL("insert into tHardware (fNetbiosname, fIPAdress, fArchiv) values ('PC01', '10.1.1.5', 0)")
               execSQL("insert into tLieferant (fName, fOrt, fArchiv) values ('Systemhaus Nord', 'Kiel', 0)")
               execSQL("insert into tUsers (fNTUser, fFullname, fArchiv) values ('mmuster', 'Max Muster', 0)")
               For Each docs As String In {"Tickets\1", "Dokumentation\1"}
                   ' The backslash is turned into a slash because on Linux a backslash is no path
                   ' separator, so Path.Combine would otherwise make one flat folder name.
                   Directory.CreateDirectory(Path.Combine(mhs.DocPath, docs.Replace("\", "/")))
                   File.WriteAllText(Path.Combine(mhs.DocPath, docs.Replace("\", "/"), "notiz.txt"), docs)
               Next
               ' An older export path is saved first, so the last assertion proves that the run
               ' replaced it with the chosen folder.
               saveRegKey("Exportpfad", "c:\alt")
               Dim main As frmMain = StartMain(db)
               Dim folder As String = PrintAllDoku(main, "", "chkTickets", "chkPass", "chkDoku", "chkSoftware", "chkHardware", "chkKontakte", "chkAnwender")
               ' Maps each expected PDF name to a text it must contain. The file names differ from
               ' the box names, e.g. chkPass yields Sicherheit.pdf and chkKontakte yields
               ' Lieferanten.pdf.
               Dim expected As New Dictionary(Of String, String) From {
                   {"Tickets", "Drucker defekt"}, {"Sicherheit", "Geheim42"}, {"Dokumentation", "Bänder wechseln"},
                   {"Software", "2016 SP2"}, {"Hardware", "10.1.1.5"}, {"Lieferanten", "Systemhaus Nord"}, {"Anwender", "Max Muster"}}
               For Each e In expected
                   ' A missing or unreadable PDF gives Nothing, and Assert.Contains then fails, so
                   ' each expected file is also checked to exist.
                   Dim text As String = PdfText(Path.Combine(folder, e.Key & ".pdf"))
                   Assert.Contains(e.Key, text)
                   Assert.Contains(e.Value, text)
               Next
               Assert.DoesNotContain("Altes Ticket", PdfText(Path.Combine(folder, "Tickets.pdf")))
               ' Documents are copied to files/<module>/<ID> under the export folder, with the
               ' content written above.
               Assert.Equal("Tickets\1", File.ReadAllText(Path.Combine(folder, "files/Tickets/1/notiz.txt")))
               Assert.Equal("Dokumentation\1", File.ReadAllText(Path.Combine(folder, "files/Dokumentation/1/notiz.txt")))
               Assert.Equal(folder, getSRegKey("Exportpfad", ""))
               CloseMain()
           End Sub)
    End Sub

    ' With a password the PDFs open only with it; the box is cleared after the run. (The
    ' security records here as a list.)
    <Fact>
    Public Sub PasswordProtectsThePdfs()
        Ui(Sub()
               Dim db As String = NewDatabaseWithDocs()
               execSQL("insert into tPass (fSubject, fPass, fArchiv) values ('Firewall', '" & encrypt("Wall9") & "', 0)")
               Dim main As frmMain = StartMain(db)
               ' chkListe together with chkPass prints the security records as a list, under the
               ' password s3cret.
               Dim folder As String = PrintAllDoku(main, "s3cret", "chkPass", "chkListe")
               Dim file As String = Path.Combine(folder, "Sicherheit.pdf")
               Assert.Null(PdfText(file))
               Assert.Contains("Wall9", PdfText(file, "s3cret"))
               ' Only checked modules produce a PDF, and the ticket box was left off.
               Assert.False(IO.File.Exists(Path.Combine(folder, "Tickets.pdf")))
               CloseMain()
           End Sub)
    End Sub

    ' The print of one record from its editor: a preview window with that record alone
    ' (passwords decrypted; software with its versions).
    <Theory>
    <InlineData("tbPass", "insert into tPass (fSubject, fPass) values ('{0}', '')", "Sicherheit", "Betreff")>
    <InlineData("tbSoftware", "insert into tSoftware (fProdukt) values ('{0}')", "Software", "Produkt")>
    <InlineData("tbLieferanten", "insert into tLieferant (fName) values ('{0}')", "Lieferanten", "Lieferant")>
    <InlineData("tbTickets", "insert into tTickets (fSubject) values ('{0}')", "Tickets", "Betreff")>
    Public Sub PrintOfOneRecordShowsItInAPreview(ByVal button As String, ByVal insert As String, ByVal title As String, ByVal column As String)
        Ui(Sub()
               Dim db As String = NewDatabaseWithDocs()
               ' Two records, so the preview can be shown to hold only the chosen one, Zweiter.
               execSQL(String.Format(insert, "Erster"))
               execSQL(String.Format(insert, "Zweiter"))
               ' Only record 2 gets an encrypted Kennwort, which the preview must show decrypted.
               If button = "tbPass" Then execSQL("update tPass set fPass = '" & encrypt("Kennwort2") & "' where ID = 2")
               If button = "tbSoftware" Then execSQL("insert into tRevision (fPID, fRevision) values (2, 'V2.1')")
               Dim main As frmMain = StartMain(db)
               main.tbNavigation.Items(button).PerformClick()
               ' Picks the row whose first cell, the ID, is 2. First throws when the list lacks
               ' it.
               Dim row As DataGridViewRow = main.gridMain.Rows.Cast(Of DataGridViewRow).First(Function(r) CInt(r.Cells(0).Value) = 2)
               ' Setting CurrentCell moves the current row, and tbEdit opens that record.
               main.gridMain.CurrentCell = row.Cells(1)
               main.tbEdit.PerformClick()
               ' PrintModules copies the module's documents into the last export folder (files\) too
               PDFDokuPfad = Path.GetDirectoryName(db)
               ' The editor is the last open form, the one that tbEdit just opened.
               Dim editor As Form = Application.OpenForms(Application.OpenForms.Count - 1)
               ' The editor types differ by module, so tbPrint is searched by name across all of
               ' the editor's ToolStrips.
               Dialogs.AllControls(editor).OfType(Of ToolStrip).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem)).First(Function(i) i.Name = "tbPrint").PerformClick()
               Dim preview As Form = Application.OpenForms.Cast(Of Form).Last
               Assert.Equal(title, preview.Text)
               Dim rows As DataTable = Dialogs.AllControls(preview).OfType(Of DataGridView).First.DataSource
               ' Assert.Single fails unless exactly one row is there. The column named in the
               ' InlineData (Betreff, Produkt or Lieferant) must hold Zweiter.
               Assert.Equal("Zweiter", Assert.Single(rows.Rows)(column))
               If button = "tbPass" Then Assert.Equal("Kennwort2", rows.Rows(0)("Passwort"))
               If button = "tbSoftware" Then Assert.Equal("V2.1", rows.Rows(0)("Versionsstand"))
               preview.Close()
               ' Any message box raised while the editor closes is handled by this Dialogs scope
               ' instead of waiting for a user.
               Using d As New Dialogs
                   editor.Close()
               End Using
               CloseMain()
           End Sub)
    End Sub

    ' Print and preview of the current list: the list's records (here without the archived
    ' one) under the module's field titles.
    <Theory>
    <InlineData("mnuPrint")>
    <InlineData("mnuPrintPreview")>
    Public Sub ListPrintHoldsTheCurrentList(ByVal item As String)
        Ui(Sub()
               Dim db As String = NewDatabase()
               execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv) values ('PC01', 'PC', 0)")
               execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv) values ('SRV01', 'Server', 0)")
               ' The third record is archived (fArchiv -1) and must not appear in the list print.
               execSQL("insert into tHardware (fNetbiosname, fBereich, fArchiv) values ('ALT01', 'PC', -1)")
               Dim main As frmMain = StartMain(db)
               main.tbNavigation.Items("tbHardware").PerformClick()
               Dim menu As ToolStripMenuItem = If(item = "mnuPrint", main.mnuPrint, main.mnuPrintPreview)
               menu.PerformClick()
               Dim report As frmHtmlReport = Open(Of frmHtmlReport)()
               ' The header starts with the hardware field titles, Hostname and Gerät, with the ä
               ' written as the HTML entity &#228;.
               Assert.StartsWith("<td><font face=Arial size=2>Hostname</td></font><td><font face=Arial size=2>Ger&#228;t</td></font>", report.writeHTMLHeader())
               Dim table As String = report.writeHtmlTable()
               ' Table cells use font size 1, while the header uses size 2.
               Assert.Contains("<td><font face=Arial size=1>PC01</td></font><td><font face=Arial size=1>PC</td></font>", table)
               Assert.Contains("SRV01", table)
               Assert.DoesNotContain("ALT01", table)
               report.Close()
               CloseMain()
           End Sub)
    End Sub

End Class
