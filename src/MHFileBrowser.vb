' Shows a local folder inside an embedded WebBrowser control and provides toolbar and menu
' commands to navigate it. loadDir sets the root folder in sAdress, shows or hides the menu, and
' starts navigation. After each page finishes loading, the DocumentCompleted handler updates the
' path label and the Back and Next buttons. Up, and the label click, read sAdress, so loadDir
' should run first; until then the root is "c:\". Errors are passed to errLog, except in the label
' click, which shows a message box.
Imports System.IO

Public Class MHFileBrowser
    ''' <summary>
    ''' Root folder shared by loadDir, Up and the label click.
    ''' </summary>
    Dim sAdress As String = "c:\"
    Private Sub wbFileBrowser_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbFileBrowser.DocumentCompleted
        Dim sFile As String
        Try
            ' This handler also runs after Back and Next, so the label and button states follow
            ' the history.
            sFile = wbFileBrowser.Url.LocalPath
            lFile.Text = sFile

            ' Each button is enabled only while the browser has history in that direction.
            If wbFileBrowser.CanGoForward Then
                tbNext.Enabled = True
            Else
                tbNext.Enabled = False
            End If
            If wbFileBrowser.CanGoBack Then
                tbBack.Enabled = True
            Else
                tbBack.Enabled = False
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBack.Click
        wbFileBrowser.GoBack()
    End Sub

    Private Sub tbnext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNext.Click
        wbFileBrowser.GoForward()
    End Sub

    Private Sub tbUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUp.Click

        Try
            Dim sFile As String = wbFileBrowser.Url.LocalPath
            Dim sNew As String = ""
            ' Up is skipped when the shown path is the loaded folder, so it never leaves that folder.
            ' For example, sAdress "c:\Docs" and path "c:\Docs\Sub" navigate to "c:\Docs".
            If String.Compare(sFile.TrimEnd("\"c), sAdress.TrimEnd("\"c), True) = 0 Then
            Else
                ' The new path reaches the label through DocumentCompleted once the navigation
                ' finishes, not here.
                sNew = Directory.GetParent(sFile).ToString
                wbFileBrowser.Navigate(sNew)
            End If
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub
    Public Sub loadDir(ByVal sFolder As String, ByVal showMenu As Boolean)
        Try
            ' The root is stored before Navigate is called, so Up and the label click use the new
            ' folder even if the navigation fails.
            sAdress = sFolder
            MenuStrip1.Visible = showMenu
            With wbFileBrowser
                .Navigate(sAdress)
            End With
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub
    Private Sub lFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lFile.Click
        Try
            ' Opens the root folder, not the path that is currently shown, with the shell's
            ' default handler. It does nothing if that folder no longer exists.
            If Directory.Exists(sAdress) Then
                Dim proc As New Diagnostics.Process
                proc.StartInfo.FileName = sAdress
                proc.Start()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' These menu entries repeat the toolbar's Back and Next. The others open the browser's
    ''' built-in dialogs.
    ''' </summary>
    Private Sub mnuBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBack.Click
        wbFileBrowser.GoBack()
    End Sub

    Private Sub mnuNext_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuNext.Click
        wbFileBrowser.GoForward()
    End Sub

    Private Sub mnuPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrint.Click
        wbFileBrowser.ShowPrintDialog()
    End Sub

    Private Sub mnuPrintPreView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPrintPreView.Click
        wbFileBrowser.ShowPrintPreviewDialog()
    End Sub

    Private Sub mnuPageSetup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPageSetup.Click
        wbFileBrowser.ShowPageSetupDialog()
    End Sub

    Private Sub mnuProb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProb.Click
        wbFileBrowser.ShowPropertiesDialog()
    End Sub

    Private Sub mnuSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSaveAs.Click
        wbFileBrowser.ShowSaveAsDialog()
    End Sub

    Private Sub mnuRefresh_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuRefresh.Click
        ' Refreshes through a command on the loaded document rather than through the control's own
        ' Refresh method.
        wbFileBrowser.Document.ExecCommand("refresh", True, "")
    End Sub
End Class
