''' <summary>
''' Edits one ticket whose fields on TabControl1 are saved to tblTickets by save_data. loadDefaults
''' fills the status and category lists and the default dates and, per its comment, runs before
''' load_Data, so a loaded ticket overwrites the defaults. lngID starts at 0 and takes the ID each
''' save returns. sUpdate keeps the checkIFSave snapshot of the last save for the check in
''' FormClosing. The pickers fill requester, hardware and software from the names in their tables.
''' </summary>
Public Class frmTicket
    Public lngID As Integer = 0
    Public sUpdate As String = ""

    Private Sub frmTicket_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID auf 0
            tsID.Text = "ID: " & lngID
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmTicket_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            posFormSave(Me, Me.WindowState)
            ' Differing snapshots mean unsaved edits: Yes saves, Cancel keeps the form open, and
            ' No closes anyway.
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
    'wird vor load_Data aufgerufen: die Vorgaben gelten nur fuer neue Tickets
    Public Sub loadDefaults()
        Try
            With cStatus
                ' The lists are cleared first so a second call does not add the entries twice;
                ' index 0 makes "Offen" the status of a new ticket.
                .Items.Clear()
                .Items.Add("Offen")
                .Items.Add("Laufend")
                .Items.Add("Erledigt")
                .SelectedIndex = 0
            End With

            tBereich.Items.Clear()
            Dim sSQL As String = "select fldWert from tStamm where fldArt = 'Ticket Kategorie' and fldWert is not null order by fldWert"
            Dim oRows As DataRowCollection = getDataRowCollection(sSQL)
            ' With no rows object, the category list simply stays empty.
            If oRows IsNot Nothing Then
                For Each dr As DataRow In oRows
                    tBereich.Items.Add(getDBText(dr("fldWert")))
                Next
            End If

            tDateA.Text = Now.ToString("dd.MM.yyyy")
            'das Ende muss immer ein Datum haben (die Liste wertet es mit Date.Parse aus)
            dEnde.Format = DateTimePickerFormat.Custom
            dEnde.CustomFormat = "dd.MM.yyyy"
            dEnde.Value = Now.Date
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Public Function DocsView() As String
        Dim sFolder As String = showDocs(lngID, "Tickets")
        Me.Dokumente.loadDir(sFolder, True)
        Return sFolder
    End Function

    Public Sub saveDS()
        Try
            ' A new ticket gets its ID here, and the label and document folder then use that ID.
            lngID = save_data(lngID, tblTickets, Me.TabControl1, 0, "")
            tsID.Text = "ID: " & lngID
            'ab jetzt der Dokumentenordner des gespeicherten Satzes
            DocsView()
            sUpdate = checkIFSave(Me.TabControl1)
            frmMain.loadList()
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
        saveDS()
        Me.Close()
    End Sub

    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        saveDS()
    End Sub

    Private Sub tbPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbPrint.Click
        PrintRow(tblTickets, "Tickets", lngID)
    End Sub

    Private Sub cAnforderung_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAnforderung.Click
        ' Names come from fNTUser of tblUsers; frmUsers.LoadTickets finds a user's tickets by
        ' comparing fAnforderung with its tUser text.
        set_stammtext1("_users", tAnforderung, tblUsers, "fNTUser")
    End Sub

    Private Sub cHardware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cHardware.Click
        set_stammtext1("_computer", tHardware, tblHardware, "fNetbiosname")
    End Sub

    Private Sub cSoftware_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cSoftware.Click
        ' Names come from fProdukt of tblSoftware, the column frmSoftware.LoadTickets compares
        ' with the tickets' fSoftware.
        set_stammtext1("_software", tSoftware, tblSoftware, "fProdukt")
    End Sub

    Private Sub cBearbeiter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBearbeiter.Click
        set_stammtext("IT-Personal", tBearbeiter)
    End Sub
#End Region

End Class
