''' <summary>
''' Lets a user search and maintain lookup entries for one category and pick one of them. The caller
''' sets sKategorie, and optionally bolRet, before the form is used. After that, every change to the
''' search box calls loadList, which builds one SQL statement and fills gridSearch. Categories that
''' begin with an underscore read dedicated tables and refuse adding, editing and deleting here. Any
''' other category stands for the tStamm rows whose fldArt equals it, and those rows can be added,
''' edited and deleted. Picking a row writes its ID to the shared sRetVal and closes the form.
''' </summary>
Public Class frmSuche

    ''' <summary>
    ''' Chooses both the query branch and the data. A value with a leading underscore picks a table,
    ''' and any other value is used literally as the fldArt key in tStamm. It must be set before
    ''' loadList runs.
    ''' </summary>
    Public sKategorie As String = ""
    ''' <summary>
    ''' When False, the take-over button and double-click do nothing, so the form only browses and
    ''' maintains entries.
    ''' </summary>
    Public bolRet As Boolean = True


    Private Sub FormLoad(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Call posForm(Me, 0)
        ' Focus goes to the search box so that the first keystroke already raises TextChanged and
        ' reloads the list.
        Me.ActiveControl = tbSucheText.Control
    End Sub

    Private Sub frmSuche_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Call posFormSave(Me, Me.WindowState)
    End Sub

    Private Sub FormKeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Select Case e.KeyCode
            ' Escape is the only key handled here; all other keys pass through unchanged.
            Case Keys.Escape : Me.Close()
        End Select
    End Sub

    ''' <summary>
    ''' Rebuilds the query each time from the current category and search text, in three parts:
    ''' select list, filter and sort.
    ''' </summary>
    Sub loadList()
        Try
            Dim Komponententext As String
            Dim sSql As String
            Dim sOrder As String
            Dim sSelect As String
            Dim sWhere As String

            ' Seeds the built-in values for these categories before querying. SetDefaultValues
            ' inserts only missing values, so repeated loads add no duplicates. Rows are stored
            ' under the category exactly as passed, so "os" and "OS" get separate sets.
            Select Case sKategorie
                Case "os", "OS"
                    Call SetDefaultValues("Android;Apple iOS;Palm OS;NetBSD;Symbian OS;Windows CE/PocketPC;AmigaOS;Novell Netware;FreeDOS;PTS DOS;Apple Mac OS X;Linux;Unix;DOS;Windows 3.x;Windows 95;Windows 98;Windows ME;Windows NT;Windows 2000;Windows XP;Windows Server 2000;Windows Vista;Windows Server 2003;Windows Server 2008;Windows 7", sKategorie)
                Case "Geraet"
                    Call SetDefaultValues("PC;Server;Mac;Telefon;VoIP;Zubehör;Router;Hub;Switch", sKategorie)
            End Select

            sSelect = " "
            ' A filter that is always true lets each branch below append " and ..." without
            ' checking whether a where clause already exists.
            sWhere = " where ID > 0 "
            sOrder = ""
            Komponententext = tbSucheText.Text
            ' Doubling single quotes keeps the text a single SQL literal; for example, O'Brien
            ' becomes O''Brien inside '%O''Brien%'.
            Komponententext = Replace(Komponententext, "'", "''")
            Select Case sKategorie
                Case "_users"
                    sSelect = "select ID, fNtUser as [Windowsuser], fFullname as [Vollständiger Name]"
                    sSelect = sSelect & "  from  " & tblUsers
                Case "_lieferant"
                    sSelect = "select ID, fName as [Lieferant], fBereich as [Kategorie]"
                    sSelect = sSelect & "  from  " & tblSupplier
                Case "_licence"
                    sSelect = "select ID, fProdukt as [Produkt], fHersteller as Hersteller, fAnzahl as [Anzahl]  "
                    sSelect = sSelect & "  from  " & tblSoftware
                Case "_computer"
                    sSelect = "select ID, fNetbiosName as [Hostname], fAnwender as [Anwender], fAbteilung as [Abteilung], fProdukt as [Produkt]  "
                    sSelect = sSelect & "  from  " & tblHardware
                Case "_software"
                    sSelect = "select ID, fProdukt as [Produkt], fHersteller as Hersteller "
                    sSelect = sSelect & "  from  " & tblSoftware

                Case Else
                    ' fldwert is selected twice so that the second column is the value, which is
                    ' what the shared "order by 2" sorts on.
                    sSelect = "select  ID, fldwert as [Wert], fldwert as [Wert1] from tStamm "

            End Select


            '... Knoten spezifische Einschraenkungen ...
            Select Case sKategorie
                Case "_licence", "_software"
                    If Komponententext <> "" Then
                        sWhere = sWhere & " and  fProdukt like '%" & Komponententext & "%'"
                    End If

                Case "_computer"
                    If Komponententext <> "" Then
                        sWhere = sWhere & " and  fNetbiosName like '%" & Komponententext & "%' or fAnwender like '%" & Komponententext & "%' or fAbteilung like '%" & Komponententext & "%' or fProdukt like '%" & Komponententext & "%' "
                    End If
                Case "_users"
                    If Komponententext <> "" Then
                        sWhere = sWhere & " and  fFullname like '%" & Komponententext & "%'  or  fNTuser like '%" & Komponententext & "%'  "
                    End If
                Case "_lieferant"
                    If Komponententext <> "" Then
                        sWhere = sWhere & " and  fName like '%" & Komponententext & "%'"
                    End If
                Case Else
                    ' The category filter is applied even with empty search text, so only rows of
                    ' this category appear.
                    sWhere = sWhere & " and  fldArt = '" & Replace(sKategorie, "'", "''") & "' "
                    If Komponententext <> "" Then
                        sWhere = sWhere & " and fLdWert like '%" & Komponententext & "%'"
                    End If
            End Select
            ' Sorts by the second selected column, which is the first visible one because column 0
            ' (ID) is hidden below; for example, _users sorts by Windowsuser.
            sOrder = " order by 2 asc "

            sSql = sSelect & sWhere & sOrder

            With gridSearch
                ' The return value of FillGrid is shown as the hit count. The ID column stays in
                ' the grid because getID and DelDS read the ID from it.
                tsDSCount.Text = "Treffer: " & .FillGrid(sSql, "dummy", 104)
                .Columns(0).Visible = False
            End With

        Catch ex As Exception
            ' Errors are logged and not rethrown, so the form stays open after a failing query.
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Splits a semicolon list and, for each value, counts the tStamm rows with this fldArt and
    ''' value. It inserts the value only when the count is zero, so calling it again adds only the
    ''' values still missing.
    ''' </summary>
    Sub SetDefaultValues(ByVal sArray As String, ByVal sKategorie As String)
        Try
            Dim s() As String
            Dim i As Integer

            s = Split(sArray, ";")

            For i = 0 To s.Length - 1
                Dim val As String = Replace(s(i), "'", "''")
                Dim sArt As String = Replace(sKategorie, "'", "''")
                If getDSSQL("select count(*) from tStamm where fldArt = '" & _
                          sArt & "' and fLdWert = '" & _
                          val & "'   ", 0) = 0 Then
                    execSQL("insert into tStamm (fldArt, fldWert) values ('" & _
                            sArt & "', '" & val & "') ", "")

                End If
            Next i

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Deletes the selected rows of tStamm categories after a Yes/No confirmation. Nothing happens
    ''' when the grid is empty.
    ''' </summary>
    Sub DelDS()
        Try

            Dim iDSid, i As Integer

            If gridSearch.RowCount > 0 Then

                Select Case sKategorie
                    Case "_users", "_lieferant", "_computer", "_software", "_licence"

                        MsgBox("Dieser Eintrag kann hier nicht bearbeitet werden!" & vbNewLine & "Bitte wechseln Sie in die Stammdatenverwaltung.", MsgBoxStyle.Exclamation)
                        Exit Sub

                    Case Else

                        If MsgBox("Markierte Stammdaten endgültig löschen?", MsgBoxStyle.Exclamation Or MsgBoxStyle.YesNo) = vbYes Then

                            ' Each selected row is deleted by its own statement using the ID from
                            ' hidden column 0, and the list reloads once after the loop.
                            For i = 0 To gridSearch.SelectedRows.Count - 1

                                iDSid = gridSearch.SelectedRows(i).Cells(0).Value
                                execSQL("delete from tStamm where id = " & iDSid & " ", "")
                            Next
                            Call loadList()

                        End If
                End Select
            End If

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbAdd.Click
        Call dsNEW()

    End Sub

    ''' <summary>
    ''' A bAction of 0 inserts a new row; any other value edits the selected row. Both paths write
    ''' the subject to fldWert and the memo RTF to fldWert1, and they touch the database and reload
    ''' only when the dialog returns OK.
    ''' </summary>
    Sub EditDS(ByVal bAction As Byte)
        Try

            Dim iDSid As Integer
            Dim frm As frmSucheEdit

            ' Read before the category check. On insert the ID is not used.
            iDSid = gridSearch.getID

            Select Case sKategorie
                Case "_users", "_lieferant", "_computer", "_software", "_licence"

                    MsgBox("Dieser Eintrag kann hier nicht bearbeitet werden!" & vbNewLine & "Bitte wechseln Sie in die Stammdatenverwaltung.", MsgBoxStyle.Exclamation)
                    Exit Sub

                Case Else

                    frm = New frmSucheEdit
                    With frm
                        .tSubject.Select()
                        .lBetreff.Text = sKategorie

                        If bAction = 0 Then

                            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                                ' The current category is stored as fldArt so that the new row
                                ' matches the loadList filter and shows up right away.
                                execSQL("insert into tStamm (fldArt, fldWert, fldWert1) values ('" & _
                                    Replace(sKategorie, "'", "''") & "', '" & Replace(.tSubject.Text, "'", "''") & "', '" & Replace(.tMemo.Rtb1.Rtf, "'", "''") & "')", "")

                                Call loadList()
                            End If

                        Else

                            ' Fills the dialog from the stored record with the selected ID before
                            ' it is shown.
                            .tSubject.Text = get_RetVal(iDSid, "tStamm", "fldWErt")
                            .tMemo.Rtb1.Rtf = get_RetVal(iDSid, "tStamm", "fldWErt1")
                            .lBetreff.Text = sKategorie
                            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then

                                execSQL("update  tStamm set " & _
                                    " fldWert = ('" & Replace(.tSubject.Text, "'", "''") & "')" & _
                                    ", fldWert1 = '" & Replace(.tMemo.Rtb1.Rtf, "'", "''") & "' " & _
                                    "where id =  " & iDSid & "", "")

                                Call loadList()
                            End If


                        End If

                    End With
            End Select


        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rejects _users outright; every other category goes on to EditDS in insert mode.
    ''' </summary>
    Sub dsNEW()
        Try

            Select Case sKategorie
                ' Only users are blocked here. Suppliers, hardware and software reach EditDS, which
                ' rejects them with its own message.
                Case "_users"
                    MsgBox("Neue Einträge können nicht angelegt werden!", MsgBoxStyle.Exclamation)
                    Exit Sub
                Case Else
                    Call EditDS(0)

            End Select

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDel.Click
        Call DelDS()
    End Sub

    Private Sub tbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Close()
    End Sub

    Private Sub tbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEdit.Click
        Call EditDS(1)
    End Sub

    Private Sub tbSucheText_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSucheText.TextChanged
        ' The list is queried again on every keystroke.
        Call loadList()
    End Sub

    ''' <summary>
    ''' Hides only the toolbar buttons. DelDS and EditDS still keep their own category checks.
    ''' </summary>
    Sub HideEditControls()
        Try

            tbSep1.Visible = False
            tbAdd.Visible = False
            tbEdit.Visible = False
            tbDel.Visible = False

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbUebernahme_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUebernahme.Click
        If bolRet = True Then
            ' The selected ID is left in the shared sRetVal for the caller to read once the form
            ' has closed.
            sRetVal = gridSearch.getID()
            Me.Close()
        End If
    End Sub

    Private Sub gridSearch_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSearch.DoubleClick
        Try
            ' Same result as the take-over button, but any exception is logged instead of
            ' propagated.
            If bolRet = True Then
                sRetVal = gridSearch.getID()
                Me.Close()
            End If

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
End Class
