' Record-level actions for the main form: showing a record's memo, deleting or archiving the
' selected grid rows, starting external remote tools with arguments filled from the current
' record, importing directory users and computers, and opening report and update forms. Most
' actions read the current module number iModul, the active table sTable and the selection in
' gridMain. They change rows one at a time through modData SQL calls and then call loadList so the
' grid shows the new state. Each handler catches its own exceptions and passes them to errLog, so
' a failure ends only that action. The directory imports insert only names that are not already in
' the database.
Imports System.Data.SqlClient
Imports System.IO
Imports Microsoft
Imports System.DirectoryServices
Imports System.DirectoryServices.ActiveDirectory
Imports System.DirectoryServices.AccountManagement


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the fmemo column of the grid's current record into the preview box. A non-empty value
    ''' is treated as RTF markup, and an empty one clears the box.
    ''' </summary>
    Public Sub showMemo()
        Try

            Dim fMemo As String = get_RetVal(gridMain.getID, sTable, "fmemo")
            If fMemo <> "" Then
                vorschaufenster.Rtf = fMemo
            Else
                vorschaufenster.Text = ""
            End If
        Catch ex As Exception
            errLog(ex.ToString)
            vorschaufenster.Text = ""
        End Try
    End Sub


    ''' <summary>
    ''' Deletes every selected grid row after one confirmation, together with the document folder of
    ''' that record under mhs.DocPath. The grid is reloaded only after all rows are processed.
    ''' </summary>
    Public Sub dsDelete()
        Try

            If gridMain.RowCount > 0 Then
                Dim Answer As Boolean
                ' The Boolean Answer is reused further down to hold Directory.Exists results, so
                ' after this check it no longer means the user's choice.
                Answer = MsgBox("Markierte Datensätze endgültig löschen?" & vbNewLine & _
                        "Angehängte Dokumente werden gegebenfalls gelöscht.", _
                        MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes
                If Answer = True Then
                    Dim i, id As Integer
                    Dim dir As String
                    For i = 0 To gridMain.SelectedRows.Count - 1
                        Dim j As Integer

                        ' Column 0 of each selected row is taken as the record ID. Rows are
                        ' handled in SelectedRows order, not in display order.
                        id = gridMain.SelectedRows.Item(i).Cells(0).Value
                        ' The database row is removed before its folder. If a folder delete
                        ' throws, the catch ends the loop, so later rows stay and loadList is
                        ' skipped.
                        modData.execSQL("delete from " & sTable & " where id = " & id & " ", "")

                        dir = ""
                        ' The document folder depends on the module: 0 Hardware, 1 Software with
                        ' its revisions, 2 Dokumentation, 3 Projekte, 4 Tickets, 6 Sicherheit, 7 Anwender, 11
                        ' Lieferanten. For any other module only the database row is deleted.
                        Select Case iModul
                            Case 0
                                dir = mhs.DocPath & "\Hardware\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    ' Recursive delete, so the record folder goes with all files
                                    ' and subfolders in it.
                                    System.IO.Directory.Delete(dir, True)
                                End If
                            Case 1
                                ' Software records own revision rows linked by fPID. The revision
                                ' IDs must be read before those rows are deleted, because each
                                ' revision's folder is named after its own ID and not the parent
                                ' ID.
                                If modData.getDSSQL("select count(*) from " & tblRevision & _
                                    " where fPID = " & id & " ", 0) > 0 Then
                                    Dim scmd As String = "select ID from " & tblRevision & " where fPID = " & id & ""
                                    For Each objRowView As DataRow In modData.getDataRowCollection(scmd, 0, 0)
                                        j = objRowView.Item(0)
                                        dir = mhs.DocPath & "\Revisionen\" & j
                                        Answer = System.IO.Directory.Exists(dir)
                                        If Answer = True Then
                                            System.IO.Directory.Delete(dir, True)
                                        End If

                                    Next
                                End If
                                ' Runs even when the count was zero, which is harmless, and
                                ' removes all revisions of this software record at once.
                                modData.execSQL("delete from " & tblRevision & " where fPID = " & id & " ", "")

                                ' The software record's own folder is removed only after its
                                ' revisions are cleaned up.
                                dir = mhs.DocPath & "\Software\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If
                            Case 2
                                dir = mhs.DocPath & "\Dokumentation\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If
                            Case 3
                                dir = mhs.DocPath & "\Projekte\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If
                            Case 4
                                dir = mhs.DocPath & "\Tickets\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If

                            Case 6
                                dir = mhs.DocPath & "\Sicherheit\" & id
                                If System.IO.Directory.Exists(dir) Then System.IO.Directory.Delete(dir, True)
                            Case 7
                                dir = mhs.DocPath & "\Anwender\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If
                            Case 11
                                dir = mhs.DocPath & "\Lieferanten\" & id
                                Answer = System.IO.Directory.Exists(dir)
                                If Answer = True Then
                                    System.IO.Directory.Delete(dir, True)
                                End If
                        End Select
                    Next
                    loadList()
                End If

            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Sets or clears fArchiv on every selected row, depending on which archive view tArchiv shows.
    ''' The "Nein" and "Alle" views archive (1), and "Ja" restores (0).
    ''' </summary>
    Public Sub dsArchiv()
        Try
            Dim iArt As Byte = 0
            Dim Msg As String = ""
            ' For any other text, iArt stays 0 and the prompt is empty, so confirming un-archives
            ' the rows.
            Select Case tArchiv.Text
                Case "Nein", "Alle"
                    iArt = 1
                    Msg = "Markierte Datensätze archivieren?"
                Case "Ja"
                    iArt = 0
                    Msg = "Markierte Datensätze aus dem Archiv holen?"
            End Select

            Dim id As Integer
            If gridMain.RowCount > 0 Then
                If MsgBox(Msg, MsgBoxStyle.Critical Or MsgBoxStyle.Question Or MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                    Dim i As Integer
                    For i = 0 To gridMain.SelectedRows.Count - 1
                        id = gridMain.SelectedRows.Item(i).Cells(0).Value

                        ' Each row gets its own update by its ID from column 0, followed by one
                        ' reload after the loop.
                        modData.execSQL("update  " & sTable & " set fArchiv = " & iArt & " where id = " & id & " ", "")
                    Next
                    loadList()
                End If
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Public Sub selectAll()
        Try
            gridMain.SelectAll()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Blanks column 1 of every row in the search grid, so search values can be entered again.
    ''' Columns other than 1 are left alone, and an empty grid does nothing.
    ''' </summary>
    Public Sub gridClear()
        Try
            Dim i As Integer = 0
            Dim n As String = ""
            Dim c As Integer = grid.Rows.Count

            ' The loop runs from 1 to Count and addresses row i - 1, so it covers rows 0 to Count
            ' - 1. For example, 3 rows are read at indexes 0, 1 and 2.
            For i = 1 To c
                n = grid.Item(1, i - 1).Value
                If n <> "" Then
                    grid.Item(1, i - 1).Value = ""
                End If
            Next
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Takes the first item selected in the running Outlook window and opens a new record from it
    ''' with mode 0, passing the subject, sender, sent time and body. The item is then flagged,
    ''' saved, and stored as a .msg file in the folder that editDS returns.
    ''' </summary>
    Public Sub FindOutlookItem()
        Try
            Dim ofolder As String

            Dim ol As Object
            Dim olExp As Object
            Dim olSel As Object
            Dim olItm As Object

            ' Late binding through CreateObject, so no Outlook interop reference is needed. Every
            ' member call below is resolved at run time.
            ol = CreateObject("Outlook.Application")
            olExp = ol.ActiveExplorer
            olSel = olExp.Selection
            ' Outlook collections start at 1. With nothing selected this call throws, and the
            ' catch only logs it.
            olItm = olSel.Item(1)

            ' validPath is applied to the subject both here and in the file name below, so the
            ' record title and the .msg name match.
            ofolder = editDS(0, validPath(olItm.Subject), olItm.SenderName, olItm.SentOn, olItm.Body)
            olItm.FlagRequest = "IT-Ticket"
            olItm.Save()
            olItm.SaveAs(ofolder & "\" & validPath(olItm.Subject) & ".msg", 3)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub

    Public Sub TermineMarkieren()
    End Sub


    Private Sub mnuCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCopy.Click
        ' Opens the record editor in mode 2 with empty values, and editDS fills in the rest.
        editDS(2, "", "", "", "")



    End Sub

    Private Sub mnuAbteilungen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbteilungen.Click
        LoadStammListe("Abteilung")
    End Sub

    Private Sub mnuPersonal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPersonal.Click
        LoadStammListe("IT-Personal")
    End Sub

    ''' <summary>
    ''' Switches the main list to the remote-tool parameter table (module 10). The search grid is
    ''' rebuilt before the list loads, so the list uses the new module's columns.
    ''' </summary>
    Private Sub mnuRemotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRemotes.Click
        Try
            lTitel.Text = "Parameter für Fernwartungen"
            iModul = 10
            FillSearchGrid()
            loadList()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub mnuCRemote_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuCRemote.DropDownItemClicked
        Try
            ' Each drop-down entry carries its remote-tool ID in Tag, which is converted to
            ' Integer here. The other remote menu below does the same.
            Dim rID As Integer = e.ClickedItem.Tag
            startremote(rID)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub mnuRemote_DropDownItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles mnuRemote.DropDownItemClicked
        Try
            Dim rID As Integer = e.ClickedItem.Tag
            startremote(rID)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub


    ''' <summary>
    ''' Starts the external program stored for remote entry iID. Before starting it, the argument
    ''' template is filled with values from the record that is current in gridMain.
    ''' </summary>
    Public Sub startremote(ByVal iID As Integer)
        Try
            Dim prmExe As String = get_RetVal(iID, tblRemotes, "fExe")
            Dim prmArg As String = get_RetVal(iID, tblRemotes, "fArg")
            Dim prmComputer As String = ""
            Dim prmIPAdress As String = ""
            Dim prmUser As String = ""
            Dim IntID As Integer
            IntID = gridMain.getID
            ' Only module 0 (hardware) fills $computer and $ipadress, and only module 7 fills
            ' $username. In other modules the placeholders are passed on unchanged. Replace
            ' compares case-sensitively here, so "$Computer" would not match.
            Select Case iModul
                Case 0 'Anwender nach Computer
                    prmComputer = get_RetVal(IntID, tblHardware, "fnetbiosname")
                    prmIPAdress = get_RetVal(IntID, tblHardware, "fipAdress")
                    prmArg = Replace(prmArg, "$computer", prmComputer)
                    prmArg = Replace(prmArg, "$ipadress", prmIPAdress)
                Case 7 'Anwender nach User
                    prmUser = get_RetVal(IntID, tblUsers, "fNtuser")
                    prmArg = Replace(prmArg, "$username", prmUser)
            End Select
            Dim prmFenster As New Process
            With prmFenster
                .StartInfo.FileName = prmExe
                .StartInfo.Arguments = prmArg
                .Start()
            End With
            ' Dispose only frees the Process object. The started program keeps running.
            prmFenster.Dispose()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub

#Region "ImportADS"

    ''' <summary>
    ''' Builds an LDAP filter that matches an object category and a name pattern. For example,
    ''' ("computer", "*") gives "(&amp;(objectCategory=computer)(name=*))".
    ''' </summary>
    Public Function FormFilter(ByVal objectCategory As String, ByVal filter As String) As String

        Dim result As String = ""

        Try
            ' the format of the result is important to create a correct filter
            ' Filter format like "(&(objectCategory=person)(objectClass=user)(name=*Joe*))"
            result = String.Format("(&(objectCategory={0})(name={1}))", objectCategory, filter)

        Catch ex As Exception
            errLog(ex.ToString)
        End Try

        Return result

    End Function

    ''' <summary>
    ''' Reads every directory user under the search root and adds those whose account name is not
    ''' yet in tblUsers. Existing rows are never updated.
    ''' </summary>
    Public Sub ImportUser()
        Try
            Dim domaine As New DirectorySearcher
            ' An empty path leaves the choice of directory root to the DirectoryEntry default for
            ' the logged-on context.
            domaine.SearchRoot = New DirectoryEntry("")
            domaine.Filter = Me.FormFilter("user", "*")
            domaine.PropertyNamesOnly = True
            domaine.PropertiesToLoad.Add("name")
            ' Paged, so that the server's size limit does not cut the result short.
            domaine.PageSize = 1000

            Dim rUsers As SearchResultCollection = domaine.FindAll
            For Each rUser As SearchResult In rUsers
                ' DoEvents lets the status label repaint and keeps the window responsive while the
                ' result pages are enumerated.
                Application.DoEvents()
                Dim ntusername As String = ""
                Dim fullname As String = ""
                Dim descr As String = ""
                Dim department As String = ""
                Dim dn As String = ""
                Dim ou As String = ""
                Dim telephone As String = ""
                Dim initials As String = ""
                ' Each attribute is read in its own Try, because indexing (0) on a missing
                ' attribute throws. A user without a phone number still gets imported, with "" for
                ' that field.
                Try
                    ntusername = rUser.GetDirectoryEntry.Properties("sAMAccountName")(0).ToString
                Catch ex As Exception
                    ntusername = ""
                End Try
                Try
                    fullname = rUser.GetDirectoryEntry.Properties("Name")(0).ToString
                Catch ex As Exception
                    fullname = ""
                End Try
                Try
                    descr = rUser.GetDirectoryEntry.Properties("description")(0).ToString
                Catch ex As Exception
                    descr = ""
                End Try
                Try
                    department = rUser.GetDirectoryEntry.Properties("department")(0).ToString
                Catch ex As Exception
                    department = ""
                End Try
                Try
                    telephone = rUser.GetDirectoryEntry.Properties("telephoneNumber")(0).ToString
                Catch ex As Exception
                    telephone = ""
                End Try
                Try
                    initials = rUser.GetDirectoryEntry.Properties("initials")(0).ToString
                Catch ex As Exception
                    initials = ""
                End Try
                Try
                    dn = rUser.GetDirectoryEntry.Properties("distinguishedname")(0).ToString
                    Dim sdn As String = ""
                    Dim i2 As Integer = 0
                    ' The OU is taken from the first "OU" in the DN. For "CN=Joe,OU=Sales,DC=corp"
                    ' the OU starts at position 8, Mid from 11 gives "Sales,DC=corp", and cutting
                    ' at the comma (index 5) gives "Sales". A DN with no OU gives "Users".
                    i2 = InStr(dn, "OU")
                    If i2 <> 0 Then
                        sdn = Mid(dn, i2 + 3, dn.Length)
                        ou = Mid(sdn, 1, sdn.IndexOf(","))
                    Else
                        ou = "Users"
                    End If
                Catch ex As Exception
                    ou = ""
                End Try

                ' The account name is the duplicate key. The same name is checked with the same
                ' quoting as in the insert below.
                If Me.isUserinDB(ntusername) = False Then
                    tsProgress.Text = "Import Anwender: " & ntusername & " " & fullname
                    ' Single quotes in each value are doubled, so a name such as O'Brien stays
                    ' inside its SQL string literal.
                    Dim strsql As String = "insert into " & tblUsers & _
                                           " ( fNTUser, fFullname, fBereich, fDescr, fPhone) values ('" & _
                                               Replace(ntusername, "'", "''") & "', '" & Replace(fullname, "'", "''") & "', '" & Replace(department, "'", "''") & "' , '" & _
                                               Replace(descr, "'", "''") & "', '" & Replace(telephone, "'", "''") & "') "

                    execSQL(strsql, "")
                End If
                fullname = ""
                descr = ""
                ou = ""
            Next
            MessageBox.Show("Anwender importiert!", sApp, MessageBoxButtons.OK, MessageBoxIcon.Information)
            tsProgress.Text = ""

            domaine.Dispose()
            rUsers.Dispose()
            domaine.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler beim Importieren der Anwender", MessageBoxButtons.OK, MessageBoxIcon.Error)
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Imports computer objects the same way ImportUser imports users. Each object's name,
    ''' operating system and service pack go into tblHardware, unless isComputerinDB already finds
    ''' the NetBIOS name.
    ''' </summary>
    Public Sub ImportComputers()
        Try
            Dim domaine As New DirectorySearcher
            domaine.SearchRoot = New DirectoryEntry("")
            domaine.Filter = Me.FormFilter("computer", "*")
            domaine.PropertyNamesOnly = True
            domaine.PropertiesToLoad.Add("name")
            ' Paged, so that the server's size limit does not cut the result short.
            domaine.PageSize = 1000
            Dim rC As SearchResultCollection = domaine.FindAll
            For Each rC2 As SearchResult In rC
                Application.DoEvents()
                Dim ncomputer As String = ""
                Dim os As String = ""
                Dim sp As String = ""

                ' Missing attributes become "", so a computer without operating-system data is
                ' still inserted with empty fields.
                Try
                    ncomputer = rC2.GetDirectoryEntry.Properties("Name")(0).ToString
                Catch ex As Exception
                    ncomputer = ""
                End Try
                Try
                    os = rC2.GetDirectoryEntry.Properties("operatingSystem")(0).ToString
                Catch ex As Exception
                    os = ""
                End Try
                Try
                    sp = rC2.GetDirectoryEntry.Properties("operatingSystemServicePack")(0).ToString
                Catch ex As Exception
                    sp = ""
                End Try
                If Me.isComputerinDB(ncomputer) = False Then
                    tsProgress.Text = "Import Hardware: " & ncomputer
                    Dim strsql As String = "insert into " & tblHardware & _
                                           " (fNetbiosname, fOS, fSP ) values ('" & _
                                               Replace(ncomputer, "'", "''") & "', '" & Replace(os, "'", "''") & "', '" & Replace(sp, "'", "''") & "') "
                    execSQL(strsql, "")

                End If
                os = ""
                ncomputer = ""
                sp = ""
            Next
            MessageBox.Show("Computer importiert!", sApp, MessageBoxButtons.OK, MessageBoxIcon.Information)
            tsProgress.Text = ""
            domaine.Dispose()
            rC.Dispose()
            domaine.Dispose()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Fehler beim Importieren der Computer", MessageBoxButtons.OK, MessageBoxIcon.Error)
            errLog(ex.ToString)
        End Try

    End Sub


    ''' <summary>
    ''' Returns True when tblUsers already holds a row whose fNtuser equals sUser. Any ID greater
    ''' than 0 counts as a match.
    ''' </summary>
    Public Function isUserinDB(ByRef sUser As String) As Boolean
        Dim docID As Integer
        Dim RetVal As Boolean
        Try
            docID = modData.getDSSQL("select ID from " & tblUsers & _
                                     "   where  fNtuser = '" & Replace(sUser, "'", "''") & "' ", 0)
            If docID > 0 Then
                RetVal = True
            Else
                RetVal = False
            End If
            Return RetVal
        Catch ex As Exception
            errLog(ex.ToString)
            ' Exit Function returns the Boolean default, False, so after a query error the caller
            ' treats the user as new.
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Same lookup as isUserinDB, but it matches fNetbiosname in tblHardware. An error likewise
    ''' yields False.
    ''' </summary>
    Public Function isComputerinDB(ByRef sComputer As String) As Boolean
        Dim docID As Integer
        Dim RetVal As Boolean
        Try
            docID = modData.getDSSQL("select ID from " & tblHardware & _
                                     "   where  fNetbiosname = '" & Replace(sComputer, "'", "''") & "' ", 0)
            If docID > 0 Then
                RetVal = True
            Else
                RetVal = False
            End If
            Return RetVal
        Catch ex As Exception
            errLog(ex.ToString)
            Exit Function
        End Try
    End Function

    Private Sub mnuImportADS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuImportADS.Click
        Try
            ' The prompt promises that existing users are kept. That holds because ImportUser only
            ' inserts names that isUserinDB does not find.
            If MessageBox.Show("Anwender importieren?" & vbNewLine & "Bestehende werden nicht überschrieben.", sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                ImportUser()
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Builds the HTML report for the current list, using the same table, the last WHERE clause
    ''' (oldSWSQL), the title and the module, and opens it with sArt "p". The preview handler below
    ''' differs only by sArt "v".
    ''' </summary>
    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        Try
            Dim frmPrint As New frmHtmlReport
            With frmPrint
                .sTable = sTable
                .sWSQL = oldSWSQL
                .sModul = lTitel.Text
                .iModul = iModul

                ' printHtmlReport runs after the data properties are set but before sArt is
                ' assigned. Any use of sArt therefore happens later, once the form is shown.
                .printHtmlReport()
                .sArt = "p"
                .Show()
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub mnuPrintPreview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreview.Click
        Try
            Dim frmPrint As New frmHtmlReport
            With frmPrint
                .sTable = sTable
                .sWSQL = oldSWSQL
                .sModul = lTitel.Text
                .iModul = iModul

                .printHtmlReport()
                .sArt = "v"
                .Show()
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub mnuOnlineUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuOnlineUpdate.Click
        Try
            ' Opens the update form without a modal wait, so the main window stays usable while it
            ' is open.
            Dim frmUpdate As New frmOnlineUpdate
            With frmUpdate
                .Show()
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

End Class
