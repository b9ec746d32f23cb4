''' <summary>
''' Edits one user record saved to tblUsers through save_data and lists the tickets this user
''' requested. lngID starts at 0 and takes the ID each save returns. sUpdate keeps the checkIFSave
''' snapshot from the last save, and FormClosing compares it with the current fields before asking
''' to save.
''' </summary>
Public Class frmUsers
    Public lngID As Integer = 0
    Public sUpdate As String = ""

    Private Sub frmUsers_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID und DocsView auf 0
            tsID.Text = "ID: " & lngID
            ' Unlike the other edit forms here, the document list is filled on load as well as
            ' after each save.
            DocsView()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmUsers_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            posFormSave(Me, Me.WindowState)
            ' Yes saves, Cancel keeps the form open, and No closes without saving the changed
            ' fields.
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
        Dim sFolder As String = showDocs(lngID, "Anwender")
        Me.Dokumente.loadDir(sFolder, True)
        Return sFolder
    End Function

    'Tickets, die dieser Anwender angefordert hat
    Public Sub LoadTickets()
        Try
            ' Cleared first, so a blank user name leaves an empty grid rather than the previous
            ' result.
            gridTickets.DataSource = Nothing
            If tUser.Text.Trim.Length = 0 Then Exit Sub
            Dim sSQL As String = "select ID, fSubject as Betreff, fStatus as Status, fEnde as Ende from " & tblTickets & _
                " where fAnforderung = '" & Replace(tUser.Text, "'", "''") & "' order by ID desc"
            ' Bound straight to a DataTable, whereas frmSoftware fills its ticket grid through
            ' FillGrid.
            gridTickets.DataSource = getDataTable(sSQL)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Public Sub saveDS()
        Try
            ' The returned ID replaces lngID, so a new user no longer has ID 0 when the document
            ' folder is reloaded.
            lngID = save_data(lngID, tblUsers, Me.TabControl1, 0, "")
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
        PrintRow(tblUsers, "Anwender", lngID)
    End Sub

    Private Sub cBereich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBereich.Click
        set_stammtext("Abteilung", tBereich)
    End Sub
#End Region

End Class
