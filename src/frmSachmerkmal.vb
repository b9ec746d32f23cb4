''' <summary>
''' Manages the user-defined fields of one module at a time, where the module number is held in
''' iModul and set by the toolbar buttons. loadfields lists the field definitions for that module
''' from tblSFields in fSort1 order. editDS opens frmSachmerkmalDetail either to rename a field's
''' alias or to create a new field, and new fields go through createColumn. createColumn adds a
''' physical column to the module's table and then records it in tblSFields. dropField removes both
''' the column and its definition, while the up and down buttons swap adjacent fSort1 values and
''' then renumber the whole list through newSort.
''' </summary>
Public Class frmSachmerkmal
    ''' <summary>
    ''' Module number shared by every query and by the table lookup; a toolbar click sets it, and
    ''' then loadfields is called.
    ''' </summary>
    Dim iModul As Integer = 0
    ''' <summary>
    ''' Holds the grid's data source after each load so the up and down handlers can search it for
    ''' the moved row's ID.
    ''' </summary>
    Dim bs As New BindingSource
    ''' <summary>
    ''' Set only by createColumn from iModul. A module number with no matching case keeps whatever
    ''' table name was set last.
    ''' </summary>
    Dim sTable As String = ""
    Private Sub frmIndividual_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolStrip2.Cursor = Cursors.Hand
        posForm(Me, 0)
        ' Simulates a click so the form opens showing module 7's fields.
        tbUsers.PerformClick()
    End Sub

    Private Sub frmIndividual_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        posFormSave(Me, WindowState)
    End Sub

    Private Sub tbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Me.Close()
    End Sub

    Private Sub ToolStrip2_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip2.ItemClicked
        ' Runs for every toolbar item, so the caption always shows the last clicked button's text.
        lTitel.Text = e.ClickedItem.Text
    End Sub

    Private Sub tbUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUsers.Click
        iModul = 7
        loadfields()
    End Sub

    Private Sub tbHardware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHardware.Click
        iModul = 0
        loadfields()
    End Sub

    Sub loadfields()
        Try
            Dim sqlstat As String = ""
            ' Selects only rows with fIndividual = -1 for the current module. Column 0 is ID and
            ' column 1 is the physical column name; other handlers read these cells by position.
            sqlstat &= "select ID, fField,  fAlias as [Bezeichnung], fTyp as [Typ] from " & tblSFields & " where fModul = " & iModul & " and fIndividual = -1 order by fSort1"
            With gridmain
                .FillGrid(sqlstat, tblSFields, 988)
                ' Re-binds bs on each load, so any earlier position in bs is lost.
                bs.DataSource = .DataSource
                ' ID and fField are hidden but still read by position in dropField, tbUp_Click and
                ' tpDown_Click.
                .Columns(0).Visible = False
                .Columns(1).Visible = False
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub gridmain_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridmain.DoubleClick
        editDS()
    End Sub

    ''' <summary>
    ''' bAction 1 is the default and is used by double-click and the edit button to rename the
    ''' selected field's alias. bAction 0 comes from the add button and creates a new column.
    ''' </summary>
    Sub editDS(Optional ByVal bAction As Byte = 1)
        Try
            Dim sForm As New frmSachmerkmalDetail
            Dim id As Integer = gridmain.getID
            With sForm
                ' With no selected row, editing does nothing and the dialog is never shown.
                If bAction = 1 And gridmain.SelectedRows.Count > 0 Then
                    .tSubject.Select()
                    ' The type controls are hidden because an existing field's type is never
                    ' changed here; only fAlias is updated.
                    .tTyp.Visible = False
                    .lTyp.Visible = False
                    .tSubject.Text = get_RetVal(id, tblSFields, "fAlias")
                    If .ShowDialog = DialogResult.OK And bAction = 1 Then
                        ' Doubling single quotes keeps an alias such as O'Neil from ending the SQL
                        ' string literal early.
                        execSQL("update " & tblSFields & " set  fAlias = '" & .tSubject.Text.Replace("'", "''") & "' where ID = " & id & "  ", "")
                        loadfields()
                    End If
                End If
                If bAction = 0 Then
                    .tSubject.Select()

                    If .ShowDialog = DialogResult.OK And bAction = 0 Then
                        ' Passes the dialog's type caption and label text; createColumn maps the
                        ' caption to a column type.
                        createColumn(.tTyp.Text, .tSubject.Text)
                        loadfields()
                    End If
                End If
            End With
            ' Disposed only when no exception occurs; on an error the catch just logs it.
            sForm.Dispose()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Maps iModul to a data table and the German type caption to a column type, length and
    ''' default. Only if AddColumn returns a value above zero is the definition row inserted.
    ''' </summary>
    Sub createColumn(ByVal sTyp As String, ByVal sSubject As String)
        Try
            Dim iField As Integer
            Dim iSort As Integer
            Dim sField As String = "fIndividual"
            Dim sType As String = ""
            Dim sTyp1 As String = ""
            Dim sLength As String = ""
            Dim sDef As String = ""
            Select Case iModul
                Case 0
                    sTable = tblHardware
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
                Case 8
                    sTable = tblDepartments
                Case 10
                    sTable = tblRemotes
                Case 11
                    sTable = tblSupplier
            End Select
            ' A caption not listed leaves sType, sTyp1 and sDef empty and passes those empty
            ' values to AddColumn.
            Select Case sTyp
                Case "Kategorie"
                    sType = "text"
                    sTyp1 = "Kategorie"
                    ' Assigning the number converts it to the string "255"; memo, bit, Double and
                    ' datetime fields leave the length empty.
                    sLength = 255
                    sDef = "empty"
                Case "E-Mail"
                    sType = "text"
                    sTyp1 = "mail"
                    sLength = 255
                    sDef = "empty"
                Case "Internetadresse"
                    sType = "text"
                    sTyp1 = "link"
                    sLength = 255
                    sDef = "empty"
                Case "Dateiauswahl"
                    sType = "text"
                    sTyp1 = "file"
                    sLength = 255
                    sDef = "empty"
                Case "Verzeichnisauswahl"
                    sType = "text"
                    sTyp1 = "folder"
                    sLength = 255
                    sDef = "empty"
                Case "Textbox"
                    sType = "text"
                    sTyp1 = "text"
                    sLength = 255
                    sDef = "empty"
                Case "Textbox (Mehrzeilig)"
                    sType = "memo"
                    sTyp1 = "text1"
                    sDef = "empty"
                Case "Checkbox"
                    sTyp1 = "check"
                    sType = "bit"
                    ' Numeric defaults are stored as the string "0".
                    sDef = 0
                Case "Zahlenfeld"
                    sTyp1 = "zahl"
                    sType = "Double"
                    sDef = 0
                Case "Datum"
                    sTyp1 = "date"
                    sType = "datetime"
                    sDef = "01.01.1950"
            End Select

            ' Next number is the module's highest fIndividualNr plus one. For example, if the
            ' highest is 3, the new column is named fIndividual4.
            iField = getDSSQL("select max(fIndividualNr) from   " & tblSFields & " where fModul = " & iModul & "  and fIndividual = -1  ", 0) + 1
            ' Places the new field after the current last one in fSort1 order.
            iSort = getDSSQL("select max(fSort1) from   " & tblSFields & " where fModul = " & iModul & "  and fIndividual = -1  ", 0) + 1
            sField &= iField.ToString
            Dim myAdd = New clsDatabase
            ' The table column is created first, so a failed AddColumn leaves tblSFields
            ' untouched.
            If myAdd.AddColumn(sTable, sField, sType, sLength, 0, sDef) > 0 Then
                ' Stores the generated column name, alias and short type code such as mail or
                ' check. Note that fIndividual is written as 1, while loadfields filters on -1.
                execSQL("insert into " & tblSFields & "  (fField, fAlias, fTyp, fModul, fIndividual, fIndividualNr, fSort1, fSort) values ('" & sField & "', '" & sSubject.Replace("'", "''") & "', '" & sTyp1 & "', " & iModul & ", 1, " & iField & ", " & iSort & ", 0)  ", "")
                MsgBox("Feld " & sSubject & " angelegt")
            End If
            myAdd = Nothing

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbEdit.Click
        editDS()
    End Sub

    Private Sub tbSoftware_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbSoftware.Click
        iModul = 1
        loadfields()
    End Sub

    Private Sub tbLieferanten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLieferanten.Click
        iModul = 11
        loadfields()
    End Sub

    Private Sub tbDoku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDoku.Click
        iModul = 2
        loadfields()
    End Sub

    Private Sub tbProjekte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbProjekte.Click
        iModul = 3
        loadfields()
    End Sub

    Private Sub tbTickets_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbTickets.Click
        iModul = 4
        loadfields()
    End Sub

    Private Sub tbZugriff_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbZugriff.Click
        iModul = 5
        loadfields()
    End Sub

    Private Sub tbPass_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPass.Click
        iModul = 6
        loadfields()
    End Sub

    Private Sub tbADDDB_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbADDDB.Click
        editDS(0)
    End Sub

    Private Sub tbDBDel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbDBDel.Click
        dropField()
    End Sub

    ''' <summary>
    ''' Deletes the physical column and all its data after a Yes/No confirmation. The definition row
    ''' is removed only when deleteDBColumn returns a value above zero.
    ''' </summary>
    Sub dropField()
        Try
            If MessageBox.Show("Feld und alle Inhalte in der Datenbank wirklich löschen?", sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.Yes Then
                ' Reads the hidden fField cell of the current row to get the column name to drop.
                Dim myDrop As String = gridmain.CurrentRow.Cells(1).Value
                Dim myDel = New clsDatabase
                ' Resolves the table through getTable rather than the sTable field that
                ' createColumn uses.
                If myDel.deleteDBColumn(getTable(iModul), myDrop) > 0 Then
                    execSQL("delete from  " & tblSFields & "  where ID = " & gridmain.getID & " ", "")
                    loadfields()
                End If
                myDel = Nothing
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUp.Click
        Try
            ' Needs at least two rows, since a single field has nothing to swap with.
            If gridmain.Rows.Count > 1 Then
                Dim id As Integer = gridmain.CurrentRow.Cells(0).Value
                Dim sort As Integer = conInt(get_RetVal(id, tblSFields, "fSort1"))
                Dim iNew As Integer = 0
                ' The first row cannot move up.
                If gridmain.CurrentRow.Index <> 0 Then
                    iNew = sort - 1
                    ' Order matters here. The neighbor holding sort-1 is moved to sort first, and
                    ' then the current row takes sort-1. For example, if the current row is 5, row
                    ' 4 becomes 5 and then the current row becomes 4. Reversing the two updates
                    ' would leave both rows at 4.
                    execSQL("update " & tblSFields & " set fSort1 = " & sort & "  where fModul = " & iModul & "  and fIndividual = -1 and fSort1 = " & iNew & " ", "")
                    execSQL("update " & tblSFields & " set fSort1 = " & iNew & "  where id = " & id & " ", "")
                    loadfields()
                    If id <> 0 Then
                        ' Searches the reloaded data for the moved row, using the first column's
                        ' header, which is ID, as the property name.
                        bs.Position = bs.Find(gridmain.Columns(0).HeaderText, id)
                        bs.EndEdit()
                        ' Renumbers from the reloaded grid order so later moves can rely on
                        ' consecutive values.
                        newSort()
                    End If
                End If
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tpDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tpDown.Click
        Try
            If gridmain.Rows.Count > 1 Then
                Dim id As Integer = gridmain.CurrentRow.Cells(0).Value
                Dim sort As Integer = conInt(get_RetVal(id, tblSFields, "fSort1"))
                Dim iNew As Integer = 0
                ' The last row cannot move down.
                If gridmain.Rows.Count <> gridmain.CurrentRow.Index + 1 Then
                    iNew = sort + 1
                    ' Mirror of the move-up swap: the neighbor at sort+1 takes sort, and then the
                    ' current row takes sort+1.
                    execSQL("update " & tblSFields & " set fSort1 = " & sort & "  where fModul = " & iModul & "  and fIndividual = -1 and fSort1 = " & iNew & " ", "")
                    execSQL("update " & tblSFields & " set fSort1 = " & iNew & "  where id = " & id & " ", "")
                    loadfields()
                    If id <> 0 Then
                        bs.Position = bs.Find(gridmain.Columns(0).HeaderText, id)
                        bs.EndEdit()
                        newSort()
                    End If
                End If
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Rewrites fSort1 as 1, 2, 3 and so on in the grid's current row order. Because the grid was
    ''' loaded ordered by fSort1, the order is kept while gaps and duplicates are removed.
    ''' </summary>
    Sub newSort()
        Try
            Dim i As Integer = 0
            Dim id As Integer = 0
            ' Resets every field of the module to 1 first, so rows not present in the grid still
            ' end with a defined value.
            execSQL("update " & tblSFields & " set fSort1 = 1 where fModul = " & iModul & "  and fIndividual = -1   ", "")
            If gridmain.RowCount > 0 Then
                ' Each row's hidden ID cell selects the record, and the counter gives its new
                ' position.
                For n As Integer = 0 To gridmain.Rows.Count - 1
                    i += 1
                    id = gridmain.Rows(n).Cells(0).Value
                    execSQL("update " & tblSFields & " set fSort1 = " & i & " where ID = " & id & "   ", "")
                Next
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
End Class
