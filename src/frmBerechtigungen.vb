''' <summary>
''' Edits one access-permission record whose ID is kept in lngID, which starts at 0. loadDefaults
''' fills the area list and sets up the date picker. saveDS writes the fields under TabControl1
''' through save_data, takes back the returned ID and refreshes the main list. sUpdate holds the
''' checkIFSave snapshot from the last save, and FormClosing compares it with the current one to
''' decide whether to ask about unsaved changes.
''' </summary>
Public Class frmBerechtigungen
    ''' <summary>
    ''' Passed to save_data and shown in the status strip; saveDS replaces it with the value
    ''' save_data returns.
    ''' </summary>
    Public lngID As Integer = 0
    ''' <summary>
    ''' Only saveDS sets this here, so it stays empty until the first save.
    ''' </summary>
    Public sUpdate As String = ""

    Private Sub frmBerechtigungen_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            posForm(Me, 0)
            'editDS setzt lngID einer Kopie erst nach tsID auf 0
            tsID.Text = "ID: " & lngID
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub frmBerechtigungen_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            ' The position is stored before the save question, so it is kept even when the user
            ' cancels the close.
            posFormSave(Me, Me.WindowState)
            If sUpdate <> checkIFSave(Me.TabControl1) Then
                ' Yes saves before closing, Cancel keeps the form open, and No closes without
                ' saving.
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
    'wird vor load_Data aufgerufen: das Datum gilt nur fuer neue Zugriffe
    Public Sub loadDefaults()
        Try
            tBereich.Items.Clear()
            ' Areas come from master rows of kind Zugriffsart, sorted, with null values skipped.
            Dim sSQL As String = "select fldWert from tStamm where fldArt = 'Zugriffsart' and fldWert is not null order by fldWert"
            Dim oRows As DataRowCollection = getDataRowCollection(sSQL)
            ' A Nothing result leaves the list empty instead of throwing.
            If oRows IsNot Nothing Then
                For Each dr As DataRow In oRows
                    tBereich.Items.Add(getDBText(dr("fldWert")))
                Next
            End If

            dZugriffsdatum.Format = DateTimePickerFormat.Custom
            dZugriffsdatum.CustomFormat = "dd.MM.yyyy"
            ' Today's date with the time cut off, shown as day.month.year.
            dZugriffsdatum.Value = Now.Date
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Public Sub saveDS()
        Try
            ' lngID takes whatever ID save_data returns, and the status strip shows it right
            ' after.
            lngID = save_data(lngID, tblAccess, Me.TabControl1, 0, "")
            tsID.Text = "ID: " & lngID
            ' Snapshot taken after the save, so FormClosing sees no change until a field is edited
            ' again.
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
        ' saveDS refreshes sUpdate, so the Close below does not ask again, unless the save failed
        ' and was only logged.
        saveDS()
        Me.Close()
    End Sub

    Private Sub tbSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSave.Click
        saveDS()
    End Sub

    Private Sub cAnwender_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAnwender.Click
        set_stammtext1("_users", tAnwender, tblUsers, "fNTUser")
    End Sub
#End Region

End Class
