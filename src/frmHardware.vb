''' <summary>
''' Edits one hardware record, the software assigned to it and the tickets for its host name.
''' loadDefaults fills the device-type and OS lists. saveDS stores the tab fields through save_data
''' and keeps the returned ID in lngID, then reloads the document folder and the ticket grid.
''' addSoftware saves first when lngID is 0 and inserts a link row for the software picked in the
''' search dialog, and delSoftware removes one; both call VerfuegbareLizenzen for that software and
''' reload the software grid. sUpdate holds the snapshot that FormClosing compares to decide whether
''' to ask about saving.
''' </summary>
Public Class frmHardware
    Public lngID As Integer = 0
    Public sUpdate As String = ""

    Private Sub frmHardware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID auf 0
            tsID.Text = "ID: " & lngID
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmHardware_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            posFormSave(Me, Me.WindowState)
            ' Yes saves first, Cancel keeps the form open, and No closes without saving; the
            ' position is already stored by then.
            If sUpdate <> checkIFSave(Me.TabControl1) Then
                Select Case MessageBox.Show("Möchten Sie die Änderungen speichern?", "Speichern", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Case Windows.Forms.DialogResult.Yes : saveDS()
                    Case Windows.Forms.DialogResult.Cancel : e.Cancel = True
                End Select
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

#Region "Daten"
    'wird vor load_Data aufgerufen: Auswahllisten aus den Stammdaten
    Public Sub loadDefaults()
        Try
            ' Device types come from master kind Geraet, the kind frmMain also uses for the
            ' hardware category list. fillStamm catches its own errors, so a failure here still
            ' lets the OS list load.
            fillStamm(tBereich, "Geraet")
            fillStamm(tOS, "OS")
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub fillStamm(ByVal Combo As ComboBox, ByVal sKategorie As String)
        Try
            Combo.Items.Clear()
            ' Single quotes in the kind are doubled so the value stays one SQL string literal; for
            ' example a'b is sent as 'a''b'.
            Dim sSQL As String = "select fldWert from tStamm where fldArt = '" & Replace(sKategorie, "'", "''") & "' and fldWert is not null order by fldWert"
            Dim oRows As DataRowCollection = getDataRowCollection(sSQL)
            ' A Nothing result leaves the box empty instead of throwing.
            If oRows IsNot Nothing Then
                For Each dr As DataRow In oRows
                    Combo.Items.Add(getDBText(dr("fldWert")))
                Next
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Public Function DocsView() As String
        ' The folder path that showDocs returns for lngID and Hardware is loaded into Dokumente
        ' and returned.
        Dim sFolder As String = showDocs(lngID, "Hardware")
        Me.Dokumente.loadDir(sFolder, True)
        Return sFolder
    End Function

    Public Sub saveDS()
        Try
            ' The returned ID replaces lngID before DocsView and LoadTickets use it.
            lngID = save_data(lngID, tblHardware, Me.TabControl1, 0, "")
            tsID.Text = "ID: " & lngID
            'ab jetzt der Dokumentenordner des gespeicherten Satzes
            DocsView()
            sUpdate = checkIFSave(Me.TabControl1)
            frmMain.loadList()
            'der Hostname kann sich geaendert haben
            LoadTickets()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    'Software, die diesem Geraet zugeordnet ist (tHardwareSoftware)
    Public Sub LoadSoftware()
        Try
            ' hs.ID is selected as ID and only link rows of this device are read; delSoftware
            ' treats the grid's getID as the ID of such a link row.
            Dim sSQL As String = "select hs.ID as ID, s.fProdukt as [Produkt], hs.fAnzahl as [Anzahl] " & _
                "from " & tblHardwareSoftware & " as hs inner join " & tblSoftware & " as s on hs.fSoftwareID = s.ID " & _
                "where hs.fHardwareID = " & lngID & " order by s.fProdukt"
            gridSoftware.FillGrid(sSQL, "dummy", 1001)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    'Tickets, deren Computer der gespeicherte Hostname dieses Geraets ist
    Public Sub LoadTickets()
        Try
            Dim sName As String = ""
            ' The host name is read from the saved record, not from the form, so the tickets
            ' follow the last save; with lngID 0 the lookup is skipped.
            If lngID > 0 Then sName = get_RetVal(lngID, tblHardware, "fNetbiosname")
            Dim sWhere As String
            ' Without a host name the filter is ID = 0 rather than an empty name, so tickets whose
            ' host name is empty are not matched.
            If sName = "" Then
                sWhere = " where ID = 0 "
            Else
                ' Quotes are doubled as in fillStamm; for example the name PC'1 is sent as
                ' 'PC''1'.
                sWhere = " where fNetbiosname = '" & Replace(sName, "'", "''") & "' "
            End If
            ' Newest tickets first, by descending ID.
            Dim sSQL As String = "select ID, fSubject as [Betreff], fStatus as [Status], fEnde as [Ende] from " & tblTickets & sWhere & " order by ID desc"
            gridTickets.FillGrid(sSQL, "dummy", 1002)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub addSoftware()
        Try
            'die Zuordnung braucht ein gespeichertes Geraet
            If lngID = 0 Then saveDS()
            ' If the save failed, saveDS only logged it and lngID is still 0, so nothing is
            ' assigned.
            If lngID = 0 Then Exit Sub

            ' Cleared first and read after the dialog as its result, so closing without a choice
            ' leaves it empty and IsNumeric below fails.
            sRetVal = ""
            Dim frmd As New frmSuche
            With frmd
                .Text = "Software zuordnen"
                .sKategorie = "_software"
                .loadList()
                .HideEditControls()
                .tbSucheText.Select()
                .ShowDialog()
            End With

            ' Only a numeric, positive value adds a row: "12" inserts a link to software 12 with
            ' fAnzahl 1, while "" or "0" adds nothing.
            If IsNumeric(sRetVal) Then
                Dim iSoftwareID As Integer = CInt(sRetVal)
                If iSoftwareID > 0 Then
                    ' Each pick inserts a new row, so assigning the same software twice gives two
                    ' rows, not a higher count.
                    execSQL("insert into " & tblHardwareSoftware & " (fHardwareID, fSoftwareID, fAnzahl) values (" & lngID & ", " & iSoftwareID & ", 1)", "")
                    ' Runs after the insert, so it sees the new assignment.
                    VerfuegbareLizenzen(iSoftwareID)
                    LoadSoftware()
                End If
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub delSoftware()
        Try
            ' A grid ID of 0 ends here without asking.
            Dim iID As Integer = gridSoftware.getID
            If iID = 0 Then Exit Sub
            If MessageBox.Show("Zuordnung der Software wirklich entfernen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                ' The software ID is read before the delete, because the row is gone afterward and
                ' VerfuegbareLizenzen still needs it.
                Dim iSoftwareID As Integer = CInt(getDSSQL("select fSoftwareID from " & tblHardwareSoftware & " where ID = " & iID & " ", 0))
                execSQL("delete from " & tblHardwareSoftware & " where ID = " & iID & " ", "")
                ' Skipped when the lookup gives 0 or less; the link row is deleted either way.
                If iSoftwareID > 0 Then VerfuegbareLizenzen(iSoftwareID)
                LoadSoftware()
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Button"
    Private Sub tbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Me.Close()
    End Sub

    Private Sub tbCloseSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCloseSave.Click
        ' If saveDS fails it only logs, sUpdate keeps its old value, and the Close may still ask
        ' to save.
        saveDS()
        Me.Close()
    End Sub

    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        saveDS()
    End Sub

    Private Sub tbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.Click
        ' PrintRow gets the table, a heading and lngID; no field values from the form are passed.
        PrintRow(tblHardware, "Hardware", lngID)
    End Sub

    Private Sub tbSoftwareAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSoftwareAdd.Click
        addSoftware()
    End Sub

    Private Sub tbSoftwareDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSoftwareDel.Click
        delSoftware()
    End Sub

    Private Sub cAnwender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAnwender.Click
        set_stammtext1("_users", tAnwender, tblUsers, "fNTUser")
    End Sub

    Private Sub cAbteilung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAbteilung.Click
        set_stammtext("Abteilung", tAbteilung)
    End Sub

    Private Sub cHersteller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHersteller.Click
        set_stammtext("Hersteller", tHersteller)
    End Sub

    Private Sub cStandort_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cStandort.Click
        set_stammtext("Standort", tStandort)
    End Sub

    Private Sub cLieferant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cLieferant.Click
        set_stammtext1("_lieferant", tLieferant, tblSupplier, "fName")
    End Sub
#End Region

End Class
