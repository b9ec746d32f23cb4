''' <summary>
''' Edits one software record and, on a second tab, its versions. The software fields on TabControl1
''' go to tblSoftware through save_data, and each save recomputes free licences, reloads the related
''' tickets and refreshes the main list. Versions are rows in tblRevision whose fPID is lngID:
''' gridVersion lists them, iRevID marks the one in the tcRevision editor, and saveRevision saves
''' the software first if it has no ID yet. The version fields carry their database tags only during
''' their own load or save, so the software's save and change check skip them.
''' </summary>
Public Class frmSoftware
    Public lngID As Integer = 0
    Public sUpdate As String = ""
    'ID der Version, die gerade in tcRevision bearbeitet wird (0 = neue Version)
    Private iRevID As Integer = 0
    ''' <summary>
    ''' True while loadVersion refills gridVersion, so the SelectionChanged events raised by the
    ''' refill do not open versions; loadVersion resets it both on success and in its Catch.
    ''' </summary>
    Private bRevLoad As Boolean = False

    Private Sub frmSoftware_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID auf 0
            tsID.Text = "ID: " & lngID
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmSoftware_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            posFormSave(Me, Me.WindowState)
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
    Public Function DocsView() As String
        Dim sFolder As String = showDocs(lngID, "Software")
        Me.Dokumente.loadDir(sFolder, True)
        Return sFolder
    End Function

    Public Sub saveDS()
        Try
            lngID = save_data(lngID, tblSoftware, Me.TabControl1, 0, "")
            tsID.Text = "ID: " & lngID
            'ab jetzt der Dokumentenordner des gespeicherten Satzes
            DocsView()
            'die Anzahl kann sich geaendert haben: freie Lizenzen neu berechnen
            If lngID > 0 Then
                VerfuegbareLizenzen(lngID)
                tVerfuegbar.Text = CStr(getDSSQL("select fVerfuegbar from " & tblSoftware & " where ID = " & lngID & " ", 0))
            End If
            sUpdate = checkIFSave(Me.TabControl1)
            frmMain.loadList()
            'das Produkt kann sich geaendert haben
            LoadTickets()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    'Tickets, deren Software das gespeicherte Produkt ist
    Public Sub LoadTickets()
        Try
            Dim sName As String = ""
            If lngID > 0 Then sName = get_RetVal(lngID, tblSoftware, "fProdukt")
            Dim sWhere As String
            ' With no product name the filter is ID = 0, which lists no ticket unless one has that
            ' ID, instead of matching tickets by an empty name.
            If sName = "" Then
                sWhere = " where ID = 0 "
            Else
                ' Quotes are doubled for the SQL literal, so Bob's Tool becomes 'Bob''s Tool'.
                sWhere = " where fSoftware = '" & Replace(sName, "'", "''") & "' "
            End If
            Dim sSQL As String = "select ID, fSubject as [Betreff], fStatus as [Status], fEnde as [Ende] from " & tblTickets & sWhere & " order by ID desc"
            gridTickets.FillGrid(sSQL, "dummy", 1011)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
#End Region

#Region "Versionen"
    'Versionen (tRevision, fPID = diese Software)
    Public Sub loadVersion()
        Try
            bRevLoad = True
            Dim sSQL As String = "select ID, fRevision as [Version], fDatum as [Datum] from " & tblRevision & _
                " where fPID = " & lngID & " order by fDatum desc, ID desc"
            gridVersion.FillGrid(sSQL, "dummy", 1012)
            ' After a save, iRevID is the stored version, e.g. 17: the refilled grid is moved to
            ' ID 17 and showRevision(17) reloads it from tblRevision.
            If iRevID > 0 Then gridVersion.Go2Row(iRevID)
            ' Reset before showRevision so that later clicks in the grid are handled again; the
            ' editor is set directly because the refill's events were ignored.
            bRevLoad = False
            'nach dem Speichern bleibt die gespeicherte Version im Editor
            If iRevID > 0 Then
                showRevision(iRevID)
            Else
                showRevision(gridVersion.getID)
            End If
        Catch ex As Exception
            bRevLoad = False
            errLog(ex.ToString)
        End Try
    End Sub

    'Die Felder in tcRevision tragen ihre Tags nur waehrend save_data/load_Data der Version:
    'load_Data und checkIFSave des Softwaresatzes gehen rekursiv durch alle Controls und
    'wuerden sonst die Versionsfelder in tSoftware suchen.
    Private Sub setRevisionTags(ByVal bSet As Boolean)
        ' Every load_Data or save_data on tcRevision has to sit between setRevisionTags(True) and
        ' setRevisionTags(False); the Catch blocks call setRevisionTags(False) so an error does
        ' not leave the tags set for the software's own save.
        If bSet Then
            tRevision.Tag = "tfRevision"
            dDatum.Tag = "dfDatum"
            tRevMemo.Tag = "rfMemo"
        Else
            tRevision.Tag = ""
            dDatum.Tag = ""
            tRevMemo.Tag = ""
        End If
    End Sub

    Private Sub showRevision(ByVal iID As Integer)
        Try
            iRevID = iID
            ' Fields are cleared first, so a new version (iID 0) starts empty and a loaded one
            ' keeps no values from the version shown before.
            tRevision.Text = ""
            dDatum.clearDTP()
            tRevMemo.Rtb1.Clear()
            If iRevID > 0 Then
                setRevisionTags(True)
                load_Data(tcRevision, tblRevision, iRevID)
                setRevisionTags(False)
                ' Documents live under the version's own ID in "Revisionen", so the panel is
                ' hidden while a version has no ID.
                RevDokumente.Visible = True
                RevDokumente.loadDir(showDocs(iRevID, "Revisionen"), True)
            Else
                RevDokumente.Visible = False
            End If
        Catch ex As Exception
            setRevisionTags(False)
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub saveRevision()
        Try
            'eine Version braucht eine gespeicherte Software
            If lngID = 0 Then saveDS()
            ' saveDS logs its own errors, so lngID can still be 0 here; stopping avoids a version
            ' with fPID 0.
            If lngID = 0 Then Exit Sub
            setRevisionTags(True)
            ' lngID is written to fPID. For a new version (iRevID 0), the returned ID becomes the
            ' one in the editor, so the next save passes that ID instead of 0.
            iRevID = save_data(iRevID, tblRevision, tcRevision, lngID, "fPID")
            setRevisionTags(False)
            loadVersion()
        Catch ex As Exception
            setRevisionTags(False)
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub deleteRevision()
        Try
            ' Kept in a local because showRevision(0) below sets iRevID to 0.
            Dim iID As Integer = iRevID
            If iID = 0 Then Exit Sub
            If MessageBox.Show("Version """ & tRevision.Text & """ wirklich löschen?", "Löschen", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> Windows.Forms.DialogResult.Yes Then Exit Sub

            execSQL("delete from " & tblRevision & " where ID = " & iID & " ", "")
            'Dokumentenordner der Version (DocPath\Revisionen\<ID>)
            showRevision(0)
            ' The folder is removed in its own Try, so a failure there is only logged and the
            ' version list is still reloaded.
            Try
                Dim sDir As String = mhs.DocPath
                ' Example: DocPath "D:\Docs" and ID 5 give "D:\Docs\Revisionen\5".
                If Not sDir.EndsWith("\") Then sDir &= "\"
                sDir &= "Revisionen\" & iID
                If System.IO.Directory.Exists(sDir) Then
                    System.IO.Directory.Delete(sDir, True)
                End If
            Catch ex As Exception
                errLog(ex.ToString)
            End Try
            loadVersion()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub gridVersion_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVersion.SelectionChanged
        Try
            If bRevLoad Then Exit Sub
            Dim iID As Integer = gridVersion.getID
            ' Only a real row other than the open version reloads the editor; reloading the same
            ' row would clear edits not yet saved.
            If iID > 0 AndAlso iID <> iRevID Then showRevision(iID)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbRevNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRevNew.Click
        ' With iRevID back at 0, the next saveRevision creates a version instead of overwriting
        ' the one shown before.
        gridVersion.ClearSelection()
        showRevision(0)
        tRevision.Select()
    End Sub

    Private Sub tbRevSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRevSave.Click
        saveRevision()
    End Sub

    Private Sub tbRevDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbRevDel.Click
        deleteRevision()
    End Sub
#End Region

#Region "Button"
    Private Sub tbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Me.Close()
    End Sub

    Private Sub tbCloseSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbCloseSave.Click
        saveDS()
        Me.Close()
    End Sub

    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        saveDS()
    End Sub

    Private Sub tbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.Click
        PrintRow(tblSoftware, "Software", lngID)
    End Sub

    Private Sub cHersteller_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHersteller.Click
        set_stammtext("Hersteller", tHersteller)
    End Sub

    Private Sub cBereich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBereich.Click
        set_stammtext("Softwareart", tBereich)
    End Sub

    Private Sub cLizenzart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cLizenzart.Click
        set_stammtext("Lizenz", tLizenzart)
    End Sub

    Private Sub cLieferant_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cLieferant.Click
        set_stammtext1("_lieferant", tLieferant, tblSupplier, "fName")
    End Sub
#End Region

End Class
