Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The order matters. iModul must be 6 before FillSearchGrid and loadList, because both read
    ''' it. loadListKat must run before loadList, because loadList filters on the checked ListView1
    ''' items. Items that have just been added are unchecked, so the first list has no category
    ''' filter.
    ''' </summary>
    Private Sub tbPass_Click(sender As Object, e As EventArgs) Handles tbPass.Click
        Try
            lTitel.Text = "Sicherheit"
            iModul = 6
            FillSearchGrid()
            ' Only the second column (fldwert) becomes item text in loadListKat, so ID is selected
            ' but not shown.
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Passwort Kategorie' and fldWert is not null order by fldwert ")
            loadList()
        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Only the ticket module (iModul 4) is coloured; other modules return without touching row
    ''' styles. It reads the "Ende" and "Status" columns, which exist because getSQLFields adds
    ''' fEnde as [Ende] for module 4 and the status comes from the tsFields list. Each row is judged
    ''' on its own, and a later rule overrides an earlier one.
    ''' </summary>
    Public Sub FormatingGrid()
        Try
            If iModul = 4 Then
                Dim sValue As String
                Dim sStatus As String
                For Each oRow As DataGridViewRow In gridMain.Rows
                    sValue = Convert.ToString(oRow.Cells("Ende").Value)
                    sStatus = Convert.ToString(oRow.Cells("Status").Value)
                    ' A missing end date counts as the empty date (01.01.0001) that the editor stores.
                    Dim testdate As DateTime
                    Date.TryParse(sValue, testdate)

                    ' Only the date parts are compared, against yesterday. With today on the 10th,
                    ' an end on the 9th or earlier is overdue, and an end on the 10th or later
                    ' turns the row black. An overdue row whose status is "Erledigt" keeps
                    ' whatever colour it already had.
                    If testdate.Date <= Now.Date.AddDays(-1) Then
                        If sStatus <> "Erledigt" Then
                            oRow.DefaultCellStyle.ForeColor = Color.Red
                        End If
                    Else
                        oRow.DefaultCellStyle.ForeColor = Color.Black
                    End If
                    ' This check runs last, so a "Laufend" row is blue whether it is overdue or
                    ' not.
                    If sStatus = "Laufend" Then
                        oRow.DefaultCellStyle.ForeColor = Color.Blue
                    End If
                Next
            End If
        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub gridMain_CellFormatting(sender As Object, e As DataGridViewCellFormattingEventArgs) Handles gridMain.CellFormatting

    End Sub

    ''' <summary>
    ''' Action 1 edits the selected record; editDS returns at once when no row ID is available.
    ''' </summary>
    Private Sub gridMain_DoubleClick1(sender As Object, e As System.EventArgs) Handles gridMain.DoubleClick
        editDS(1)

    End Sub

    Private Sub gridMain_SelectionChanged(sender As Object, e As EventArgs) Handles gridMain.SelectionChanged
        showMemo()
    End Sub
    ''' <summary>
    ''' Drops are handled only in the ticket module. If the dropped data holds no Unicode text, the
    ''' ToString call throws and the error is logged. The parsed table from ParseOutlookDropData is
    ''' not kept here; FindOutlookItem is called right after it.
    ''' </summary>
    Private Sub gridMain_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridMain.DragDrop
        Try
            If iModul = 4 Then
                Dim data As String = e.Data.GetData(DataFormats.UnicodeText).ToString()

                ParseOutlookDropData(data)
                FindOutlookItem()
            End If
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Only drags that carry the "RenPrivateMessages" format are accepted, in every module. With
    ''' DragDropEffects.None the grid raises no DragDrop, so the handler above never sees other
    ''' data.
    ''' </summary>
    Private Sub gridMain_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles gridMain.DragEnter
        Try

            If e.Data.GetDataPresent("RenPrivateMessages") Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Sub


    Private Sub tbDel_Click(sender As Object, e As EventArgs) Handles tbDel.Click

        dsDelete()
    End Sub

    ''' <summary>
    ''' Action 2 makes editDS fill the editor from the selected record and then set its lngID to 0.
    ''' </summary>
    Private Sub tbCopy_Click(sender As Object, e As EventArgs) Handles tbCopy.Click
        editDS(2)
    End Sub

    ''' <summary>
    ''' The settings dialog opens only when the entered text equals the stored "syspass" value from
    ''' tblConfig after decryption. If nothing is stored, sPass stays empty and an empty entry
    ''' matches. Cancelling the login dialog does nothing.
    ''' </summary>
    Private Sub mnuSys_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSys.Click
        Try
            Dim fLogin = New frmKennwort
            With fLogin
                .StartPosition = FormStartPosition.CenterParent
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Dim sPass As String = ""
                    Dim sValue As String = get_RetVal1("syspass", tblConfig, "fWert", "fArt")
                    If sValue.Length > 0 Then
                        sPass = Decrypt(sValue)
                    End If
                    If .tPass.Text = sPass Then
                        Dim ofrmSettings = New frmSettings
                        With ofrmSettings
                            .ShowDialog()
                        End With
                    Else
                        MessageBox.Show("Ungültige Anmeldung", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If

            End With
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' Builds an OR chain of substring matches on fBereich, one for each checked item, doubling
    ''' single quotes. With "Server" and "O'Neil" checked, the result is " fBereich like '%Server%'
    ''' or fBereich like '%O''Neil%'". It returns "" when nothing is checked, and loadList then adds
    ''' no category clause; otherwise loadList wraps the chain in parentheses.
    ''' </summary>
    Public Function getKatfromTree() As String
        getKatfromTree = ""
        Try
            Dim i As Integer = 0

            For j = 0 To ListView1.Items.Count - 1
                If ListView1.Items(j).Checked Then
                    i = i + 1
                    If i = 1 Then
                        getKatfromTree = " fBereich like '%" & ListView1.Items(j).Text.Replace("'", "''") & "%'"
                    Else
                        getKatfromTree = getKatfromTree & " or fBereich like '%" & ListView1.Items(j).Text.Replace("'", "''") & "%'"
                    End If
                End If
            Next

        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Function


    ''' <summary>
    ''' Builds the SELECT column list for the current module from tsFields rows with fIndividual =
    ''' 0, in fsort order, with a comma only from the second row on. Module-specific columns are
    ''' appended after that. For module 4 with rows (fName, Name) and (fIP, IP), the result is
    ''' "fName  as [Name] , fIP  as [IP] , fEnde as [Ende] ".
    ''' </summary>
    Public Function getSQLFields() As String
        getSQLFields = ""
        Try
            Dim sAdd As String = ""
            Dim sDel As String = ""

            Dim iCnt As Integer = 0
            Dim sSQL As String = "SELECT fField, fAlias FROM tsFields WHERE fModul = " & iModul & " and fIndividual = 0 order by fsort"
            For Each odr2 As DataRow In getDataRowCollection(sSQL)
                iCnt += 1
                If iCnt > 1 Then
                    sDel = ", "
                End If
                sAdd = sAdd & sDel & getDBText(odr2("fField")) & "  as [" & getDBText(odr2("fAlias")) & "] "
            Next
            ' These aliases are the grid column names that other code reads, such as "Ende" in
            ' FormatingGrid.
            Select Case iModul
                Case 1
                    sAdd = sAdd & ", fVerfuegbar as [Verfügbar]"
                Case 4
                    sAdd = sAdd & ", fEnde as [Ende] "
                Case 6
                    sAdd = sAdd & ", fBereich as [Kategorie] "
                Case 7
                    sAdd = sAdd & ", fEmail as [Email], fPhone as Telefonnummer "
            End Select
            getSQLFields = sAdd
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try

    End Function


    ''' <summary>
    ''' bAction 0 opens an empty editor, 1 edits the selected row and 2 copies it. The result is the
    ''' DocsView text for tickets and "" for every other module. Modules 8 and 9 have no case, so
    ''' nothing opens for them.
    ''' </summary>
    Public Function editDS(ByVal bAction As Byte, Optional ByVal sSubject As String = "", Optional ByVal sMailuser As String = "", Optional ByVal sMailDate As String = "", Optional ByVal sBody As String = "") As String
        editDS = ""
        Try
            Dim lngID As Integer = gridMain.getID
            If lngID = 0 And bAction = 1 Then Exit Function

            ' A new record always loads with ID 0, even when a row is selected.
            If bAction = 0 Then
                lngID = 0
            End If
            Dim sTicket As String
            Select Case iModul
                ' In each case the editor is filled by load_Data before checkIFSave sees its
                ' TabControl1. For a copy, lngID is cleared only afterwards, so tsID still shows
                ' the source ID.
                Case 0
                    Dim ofrmHardware = New frmHardware
                    With ofrmHardware
                        .loadDefaults()
                        loadSearchControls(iModul, .tpIndividual)
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmHardware, tblHardware, lngID)
                        .sUpdate = checkIFSave(ofrmHardware.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .DocsView()
                        .LoadSoftware()
                        .LoadTickets()
                        .tNetbiosname.Select()
                        .Show()
                    End With
                Case 1
                    Dim ofrmSoftware = New frmSoftware
                    With ofrmSoftware
                        loadSearchControls(iModul, .tpIndividual)
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmSoftware, tblSoftware, lngID)
                        .sUpdate = checkIFSave(ofrmSoftware.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .DocsView()
                        .LoadTickets()
                        .tProdukt.Select()
                        .Show()
                        .loadVersion()
                    End With

                Case 2
                    Dim ofrmDoku = New frmDoku
                    With ofrmDoku
                        loadSearchControls(iModul, .tpIndividual)
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmDoku, tblDocumentation, lngID)
                        .sUpdate = checkIFSave(ofrmDoku.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .DocsView()
                        .tSubject.Select()
                        .Show()
                    End With
                Case 3
                    Dim ofrmProjekte = New frmProjekte
                    With ofrmProjekte
                        loadSearchControls(iModul, .tpIndividual)
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmProjekte, tblProjects, lngID)
                        .sUpdate = checkIFSave(ofrmProjekte.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .DocsView()
                        .tSubject.Select()
                        .Show()
                    End With
                Case 4
                    sTicket = ""
                    Dim ofrmTicket = New frmTicket
                    With ofrmTicket
                        loadSearchControls(iModul, .tpIndividual)
                        .loadDefaults()
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmTicket, tblTickets, lngID)
                        .sUpdate = checkIFSave(ofrmTicket.TabControl1)
                        ' A subject is passed only for mail data. The ticket is saved once before
                        ' the mail fields are written into the form and once after.
                        If sSubject <> "" Then
                            ofrmTicket.saveDS()
                            ofrmTicket.tSubject.Text = sSubject
                            ofrmTicket.tAnforderung.Text = sMailuser
                            ofrmTicket.tDateA.Text = sMailDate
                            ofrmTicket.tMemo.Rtb1.Text = sBody
                            ofrmTicket.saveDS()
                        End If
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        sTicket = .DocsView()
                        .tSubject.Select()
                        .Text = "Ticket: " & .tSubject.Text
                        .Show()
                    End With
                    ' The ticket case is the only one that sets a return value.
                    editDS = sTicket
                Case 5
                    Dim ofrmBerechtigungen = New frmBerechtigungen
                    With ofrmBerechtigungen
                        loadSearchControls(iModul, .tpIndividual)
                        .loadDefaults()
                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmBerechtigungen, tblAccess, lngID)
                        .sUpdate = checkIFSave(ofrmBerechtigungen.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .tSubject.Select()
                        .Show()
                    End With
                Case 6
                    Dim ofrmPass = New frmPass
                    With ofrmPass
                        loadSearchControls(iModul, .tpIndividual)

                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmPass, tblPass, lngID)
                        ' The password is read separately and decrypted into tPass. An empty
                        ' stored value leaves tPass as load_Data left it.
                        Dim sValue As String = get_RetVal(lngID, tblPass, "fPass")
                        If sValue.Length > 0 Then
                            .tPass.Text = Decrypt(sValue)
                        End If
                        .sUpdate = checkIFSave(ofrmPass.TabControl1)
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .DocsView()
                        .tSubject.Select()
                        .Show()
                    End With
                Case 7
                    Dim ofrmUsers = New frmUsers
                    With ofrmUsers
                        loadSearchControls(iModul, .tpIndividual)

                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmUsers, tblUsers, lngID)
                        .sUpdate = checkIFSave(ofrmUsers.TabControl1)
                        ' Unlike most other modules, DocsView and LoadTickets run here before a
                        ' copy clears lngID.
                        .DocsView()
                        .LoadTickets()
                        .tUser.Select()
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .tUser.Select()
                        .Show()
                    End With
                Case 10
                    Dim ofrmRemote = New frmRemote
                    With ofrmRemote
                        ' The remote editor gets no search controls and no tsID text, and its ID
                        ' is set before loadDefaults runs.
                        .lngid = lngID
                        .loadDefaults()
                        load_Data(ofrmRemote, tblRemotes, lngID)
                        .sUpdate = checkIFSave(ofrmRemote.TabControl1)
                        If bAction = 2 Then
                            .lngid = 0
                        End If
                        .tName.Select()
                        .Show()
                    End With

                Case 11
                    Dim ofrmKontakte = New frmKontakte
                    With ofrmKontakte
                        loadSearchControls(iModul, .tpIndividual)

                        .lngID = lngID
                        .tsID.Text = "ID: " & .lngID
                        load_Data(ofrmKontakte, tblSupplier, lngID)
                        .sUpdate = checkIFSave(ofrmKontakte.TabControl1)
                        .DocsView()
                        If bAction = 2 Then
                            .lngID = 0
                        End If
                        .tName.Select()
                        .Show()
                    End With
            End Select
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try


    End Function

    ''' <summary>
    ''' Builds an AND chain from the search grid. Each row's Tag is the column name, column 0's Tag
    ''' is the type and column 1 holds the entered value. With ID = 5 and Name = "Mü", the result is
    ''' "ID = 5   and fName like '%Mü%'  ".
    ''' </summary>
    Public Function getSQL() As String
        getSQL = ""
        Try
            Dim i As Integer = 0
            Dim sField As String = ""
            Dim sValue As String = ""
            Dim sTag As String = ""

            ' The loop is one-based, so every index is j - 1.
            For j = 1 To grid.Rows.Count
                sField = grid.Rows(j - 1).Tag
                sValue = grid(1, j - 1).Value
                sTag = grid(0, j - 1).Tag
                ' An empty cell gives Nothing, and VB compares Nothing as equal to "", so rows
                ' without input are skipped.
                If sValue <> "" Then
                    sValue = sValue.Replace("'", "''")
                    ' A non-numeric entry in a "zahl" row becomes the literal NULL, for example
                    ' "ID = NULL".
                    If sTag = "zahl" AndAlso Not IsNumeric(sValue) Then
                        sValue = "NULL"
                    End If
                    If i = 0 Then
                        Select Case sTag
                            Case "date"
                                getSQL = sField & " = '" & sValue & "'  "
                            Case "zahl"
                                getSQL = sField & " = " & sValue & "  "
                            Case "text"
                                getSQL = sField & " like '%" & sValue & "%'  "
                        End Select
                    Else
                        Select Case sTag
                            Case "date"
                                getSQL = getSQL & " and " & sField & " = '" & sValue & "'  "
                            Case "zahl"
                                getSQL = getSQL & " and " & sField & " = " & sValue & "  "
                            Case "text"
                                getSQL = getSQL & " and " & sField & " like '%" & sValue & "%'  "
                        End Select
                    End If
                    i += 1
                End If
            Next
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Expects the first line to hold tab-separated field names and the second line their values,
    ''' and pairs them by position. "Subject\tSize\nHi\t12" gives {Subject: Hi, Size: 12}. With
    ''' fewer than two lines, fewer values than names, or a repeated name, an exception is logged
    ''' and Nothing is returned.
    ''' </summary>
    Private Function ParseOutlookDropData(ByVal data As String) As Hashtable
        ParseOutlookDropData = Nothing
        Try
            Dim pairs() As String = data.Split(New Char() {ControlChars.Lf})

            Dim fields() As String = pairs(0).Split(New Char() {ControlChars.Tab})
            Dim values() As String = pairs(1).Split(New Char() {ControlChars.Tab})

            Dim fieldHash As Hashtable = New Hashtable
            Dim index As Integer = 0

            While index < fields.Length
                fieldHash.Add(fields(index), values(index))
                index += 1
            End While

            Return fieldHash
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Function

    ''' <summary>
    ''' Rebuilds the main list for iModul. It sets the shared sTable, builds "select ID, fields from
    ''' table where ..." from the archive choice, the checked categories and the search grid, fills
    ''' gridMain and sets the title with the row count. The remote and import menus are hidden first
    ''' and shown again only for modules 0 and 7.
    ''' </summary>
    Public Sub loadList()
        Try

            showRemoteControl(False)
            showImportADS(False)
            Dim sSQL As String = ""
            ' getSQLFields depends only on iModul, so it can run before sTable is chosen.
            Dim sAdd As String = getSQLFields()
            Select Case iModul
                Case 0
                    sTable = tblHardware
                    showRemoteControl(True)
                Case 1
                    sTable = tblSoftware
                Case 2
                    sTable = tblDocumentation
                Case 3
                    sTable = tblProjects
                Case 4
                    sTable = tblTickets
                Case 5
                    sTable = tblAccess
                Case 6
                    sTable = tblPass
                Case 7
                    sTable = tblUsers
                    showRemoteControl(True)
                    showImportADS(True)
                Case 8
                    sTable = tblDepartments
                Case 10
                    sTable = tblRemotes
                Case 11
                    sTable = tblSupplier
            End Select
            Dim sWhere As String = ""
            ' Hardware lists get fInventar as the first column after ID.
            If sTable = tblHardware Then
                sAdd = " fInventar as [Inventar], " & sAdd
            End If
            sSQL = "select ID, " & sAdd & " from " & sTable

            ' "ID > 0" gives every later clause a fixed " and " to attach to.
            sWhere = sWhere & " where ID > 0 "
            ' "Ja" matches both 1 and -1 as archived, and "Nein" matches only 0. Any other text
            ' adds no archive clause.
            Select Case tArchiv.Text
                Case "Ja"
                    sWhere = sWhere & " and (fArchiv = 1 or fArchiv = -1)"
                Case "Nein"
                    sWhere = sWhere & " and  fArchiv = 0 "
            End Select
            If getKatfromTree() <> "" Then
                sWhere = sWhere & " and  (" & getKatfromTree() & ") "
            End If
            If getSQL() <> "" Then
                sWhere = sWhere & " and " & getSQL()
            End If
            sSQL = sSQL & sWhere
            ' Only the WHERE part is kept in oldSWSQL, without the ordering.
            oldSWSQL = sWhere
            ' Order by position: 1 is the ID column and 2 is the first field after it. Access
            ' records sort by fZugriffsdatum, newest first.
            Select Case iModul
                Case 5
                    sSQL = sSQL & " order by  fZugriffsdatum desc"
                Case 0
                    sSQL = sSQL & " order by  1 asc"
                Case Else
                    sSQL = sSQL & " order by  2 asc"
            End Select
            Dim myCnt As Integer = 0

            With gridMain

                ' FillGrid returns the row count used in the title. FormatingGrid must run after
                ' the fill because it colours the rows that now exist. Column 0 is the selected
                ' ID, shown only while tbShowID is checked.
                myCnt = .FillGrid(sSQL, "dummy", iModul)
                FormatingGrid()
                .Columns(0).Visible = tbShowID.Checked
            End With
            Select Case iModul
                Case 0
                    lTitel.Text = "Hardware (" & myCnt & ")"
                Case 1
                    lTitel.Text = "Software (" & myCnt & ")"
                Case 2
                    lTitel.Text = "Doku (" & myCnt & ")"
                Case 3
                    lTitel.Text = "Projekte (" & myCnt & ")"
                Case 4
                    lTitel.Text = "Tickets (" & myCnt & ")"
                    TermineMarkieren()
                Case 5
                    lTitel.Text = "Zugriffe (" & myCnt & ")"
                Case 6
                    lTitel.Text = "Sicherheit (" & myCnt & ")"
                Case 7
                    lTitel.Text = "Anwender (" & myCnt & ")"
                Case 8
                    lTitel.Text = "Abteilungen (" & myCnt & ")"
                Case 9
                    lTitel.Text = "IT-Personal (" & myCnt & ")"
                Case 10
                    lTitel.Text = "Fernwartungsparameter (" & myCnt & ")"
                Case 11
                    lTitel.Text = "Lieferanten (" & myCnt & ")"

            End Select


        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' Rebuilds the search grid that getSQL reads, which discards any values already entered. An ID
    ''' row of type "zahl" always comes first. Hardware adds Inventar, every tsFields row with a
    ''' field name follows in alias order, and tickets add Memo last.
    ''' </summary>
    Public Sub FillSearchGrid()
        Try
            grid.Rows.Clear()

            Dim i As Integer

            i = grid.Rows.Add
            grid(0, i).Value = "ID"
            grid(0, i).Tag = "zahl"
            grid.Rows(i).Tag = "ID"


            If iModul = 0 Then
                i = grid.Rows.Add
                grid(0, i).Value = "Inventar"
                grid(0, i).Tag = "text"
                grid.Rows(i).Tag = "fInventar"
                grid(1, i).Value = ""
            End If
            ' Unlike getSQLFields, this query does not filter on fIndividual, so individual fields
            ' can be searched too.
            Dim sSQL As String = "SELECT fField, fAlias, fTyp FROM tsFields WHERE fModul = " & iModul & " and fField is not null order by fAlias asc"
            For Each odr2 As DataRow In getDataRowCollection(sSQL)
                i = grid.Rows.Add
                grid(0, i).Value = odr2("fAlias")
                ' getSQL builds a condition only for the tags "date", "zahl" and "text".
                grid(0, i).Tag = odr2("fTyp")
                grid.Rows(i).Tag = odr2("fField")
                grid(1, i).Value = ""
            Next

            If iModul = 4 Then
                i = grid.Rows.Add
                grid(0, i).Value = "Memo"
                grid(0, i).Tag = "text"
                grid.Rows(i).Tag = "fMemo"
                grid(1, i).Value = ""
            End If


        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    ''' <summary>
    ''' Clears ListView1, so checked states are lost, and adds the second column of each row.
    ''' Callers must put the display text second in their query.
    ''' </summary>
    Public Sub loadListKat(ByVal sSQL As String)
        Try
            ListView1.Items.Clear()
            For Each odr2 As DataRow In getDataRowCollection(sSQL)
                ListView1.Items.Add(odr2(1))
            Next
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try

    End Sub
    ''' <summary>
    ''' The three remote entries are always switched together. loadList hides them first and shows
    ''' them for hardware and users.
    ''' </summary>
    Public Sub showRemoteControl(ByVal bolShow As Boolean)
        Try
            With Me
                .mnuCRemote.Visible = bolShow
                .mnuRemote.Visible = bolShow
                .cMnuMessage.Visible = bolShow
            End With
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Sub
    ''' <summary>
    ''' loadList shows the import entry only for module 7 and hides it for all others.
    ''' </summary>
    Public Sub showImportADS(ByVal bolShow As Boolean)
        Try
            With Me
                .mnuImportADS.Visible = bolShow

            End With
        Catch ex As System.Exception
            errLog(ex.ToString())
        End Try
    End Sub
End Class
