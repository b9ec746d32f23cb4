''' <summary>
''' Edits one record of tblRemotes, chosen by lngid, in a form whose tab pages hold the data fields.
''' loadDS copies the row into the controls, and saveDS writes them back through save_data. After
''' each save, the checkIFSave snapshot is stored in sUpdate. When the form closes, a fresh snapshot
''' is compared with sUpdate, unless bolSpeichern is set, to decide whether to ask about saving.
''' loadDefaults fills the module list, and its selection sets the hint naming the parameter
''' variables.
''' </summary>
Public Class frmRemote
    Public lngid As Integer = 0
    Private sOrg As String = ""
    Public sUpdate As String = ""
    Public bolSpeichern As Boolean = False
    Private sFolder As String = "c:\"
    Private Sub frmRemote_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' The window position is restored with posForm. Errors here appear in a message box
            ' instead of the error log.
            posForm(Me, 0)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub
    Private Sub frmRemote_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim sAntwort As String
        Dim sFrage As String
        Try
            posFormSave(Me, Me.WindowState)
            ' Closing asks when the fields differ from the last load or save.
            If bolSpeichern = False Then
                ' If sUpdate was never set, any non-empty snapshot counts as a change. Choosing No
                ' closes without saving, and Cancel keeps the form open.
                If sUpdate <> checkIFSave(Me.TabControl1) Then
                    sFrage = "Möchten Sie die Änderungen speichern?"
                    sAntwort = MessageBox.Show(sFrage, "Speichern", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question)
                    Select Case sAntwort
                        Case vbYes : Call saveDS()
                        Case vbCancel : e.Cancel = True
                    End Select
                End If
            End If
        Catch ex As Exception
            errLog(Err.Description)
        End Try
    End Sub
#Region "Daten"
    Public Sub loadDefaults()
        Try
            With tModul
                .Items.Add("Hardware")
                .Items.Add("Anwender")
                ' Setting index 0 raises SelectedIndexChanged, so the Hardware hint is shown at
                ' once. Each call adds both items again.
                .SelectedIndex = 0
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
    Public Sub loadDS()
        ' When no row matches, the loops do nothing and only sOrg is refreshed.
        Dim sSQL As String = "select  * from " & tblRemotes & " where id = " & lngid & ""
        Dim mySR As DataRow
        Dim iTabpage As TabPage
        Dim iCntrl As Object
        Dim sField As String
        Dim sTyp As String
        Dim SChar As String
        Try
            For Each mySR In getDataRowCollection(sSQL, 0, 0)
                For Each iTabpage In Me.TabControl1.TabPages
                    For Each iCntrl In iTabpage.Controls
                        ' Only direct children of each tab page are scanned. A Tag such as
                        ' "tfName" gives type "t" and field "fName". Controls with an empty Tag or
                        ' an unknown type letter are skipped.
                        If iCntrl.Tag <> "" Then
                            sField = Mid(iCntrl.Tag, 2) : sTyp = Mid(iCntrl.Tag, 1, 1)
                            Select Case sTyp
                                Case "n" : iCntrl.Text = getDBZahl(mySR.Item(sField))
                                Case "t" : iCntrl.Text = getDBText(mySR.Item(sField))
                                Case "c" : iCntrl.checked = convert2Bol(mySR.Item(sField))
                                Case "d" : SChar = getDBText(mySR.Item(sField))
                                    ' An empty date gets the blank custom format " ", so the
                                    ' picker looks empty instead of showing its default date.
                                    If SChar.Length = 0 Then
                                        iCntrl.Format = DateTimePickerFormat.Custom
                                        iCntrl.CustomFormat = " "
                                    Else
                                        iCntrl.text = SChar
                                    End If
                            End Select
                        End If
                    Next
                Next
                ' The memo is not tagged, so it is loaded separately from fMemo as RTF.
                Me.tMemo.Rtb1.Rtf = getDBText(mySR.Item("fMemo"))
            Next
            sOrg = checkSave(Me.TabControl1)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
    Public Sub saveDS()
        Try
            ' The returned id replaces lngid, so later saves use that id. A failed save throws, so
            ' the fields stay unsaved for the closing question.
            lngid = save_data(lngid, tblRemotes, Me.TabControl1, 0, "")
            ' The new snapshot makes the closing check treat the fields as saved.
            sUpdate = checkIFSave(Me.TabControl1)
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
#End Region
#Region "Button"
    Private Sub tbClose_Click(sender As System.Object, e As System.EventArgs) Handles tbClose.Click
        Me.Close()
    End Sub

    Private Sub tbCloseSave_Click(sender As System.Object, e As System.EventArgs) Handles tbCloseSave.Click
        Call saveDS()
        ' The main list and remote menu are refreshed so they show the saved record before this
        ' form closes.
        frmMain.loadList()
        frmMain.createRemoteMenu()
        Me.Close()
    End Sub

    Private Sub tbSave_Click(sender As System.Object, e As System.EventArgs) Handles tbSave.Click
        Call saveDS()
    End Sub
#End Region
#Region "Control"

    Private Sub tModul_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles tModul.SelectedIndexChanged
        Try
            ' Any other module text leaves the hint as it was.
            Select Case tModul.Text
                Case "Hardware"
                    lVar.Text = "Folgende Variablen stehen in den Parametern zur Verfügung:  $computer, $ipadress"
                Case "Anwender"
                    lVar.Text = "Folgende Variablen stehen in den Parametern zur Verfügung:  $username"
            End Select
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
#End Region

End Class 'frmRemote
