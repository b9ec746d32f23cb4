''' <summary>
''' Edits one project record: the fields on TabControl1 are saved to tblProjects by save_data, and
''' the buttons fill the project type and the responsible person from master text lists. lngID
''' starts at 0 and takes the ID each save returns. sUpdate holds the checkIFSave snapshot of the
''' last save, and FormClosing compares it with the current one before asking whether to save.
''' </summary>
Public Class frmProjekte
    Public lngID As Integer = 0
    Public sUpdate As String = ""

    Private Sub frmProjekte_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID auf 0
            tsID.Text = "ID: " & lngID
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmProjekte_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            posFormSave(Me, Me.WindowState)
            ' Yes saves first, Cancel sets e.Cancel so the form stays open, and No closes without
            ' saving.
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
        ' The folder depends on lngID, which is why saveDS calls this again once a new record has
        ' its ID.
        Dim sFolder As String = showDocs(lngID, "Projekte")
        Me.Dokumente.loadDir(sFolder, True)
        Return sFolder
    End Function

    Public Sub saveDS()
        Try
            lngID = save_data(lngID, tblProjects, Me.TabControl1, 0, "")
            tsID.Text = "ID: " & lngID
            'ab jetzt der Dokumentenordner des gespeicherten Satzes
            DocsView()
            ' Because the snapshot is taken after the save, closing right away raises no question
            ' until a field is edited again.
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

    Private Sub cBereich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cBereich.Click
        set_stammtext("Projektart", tBereich)
    End Sub

    Private Sub cVerantwortlich_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cVerantwortlich.Click
        set_stammtext("IT-Personal", tVerantwortlich)
    End Sub
#End Region

End Class
