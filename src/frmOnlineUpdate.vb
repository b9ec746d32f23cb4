' Shows whether a newer program version is available, remembers whether the check should run at
' start, and can start the download and then quit. Load asks clsOnlineUpdate for the result and
' keeps the download link in cDownload.Tag. The download handler later reads that Tag and
' validates it before starting anything. Closing the form saves the checkbox through saveRegKey.
Imports ITManager.modSys
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class frmOnlineUpdate

  Private Sub frmOnlineUpdate_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
    saveRegKey("checkonlineupdate", CStr(convert2Byte(chkCheckUpdateOnStart.Checked)), "")

    posFormSave(Me, Me.WindowState)
  End Sub

  Private Sub frmOnlineUpdate_Load(sender As Object, e As EventArgs) Handles Me.Load
    Try
      posForm(Me, 1)

      lTitel.Text = "Bleiben Sie immer auf dem aktuellsten Stand!" & vbNewLine & "Hier kann die Sofware über das Internet aktualisiert werden."

      ' A missing key falls back to "1". The stored text must be numeric because CInt parses it
      ' before convert2Bol sees it.
      Dim bolOnStart As Boolean = convert2Bol(CInt(getSRegKey("checkonlineupdate", "1")))
      chkCheckUpdateOnStart.Checked = bolOnStart

      Dim o As New clsOnlineUpdate
      With o
        If .checkonlineUpdate() Then
          lUpdate.Text = "Die neue Version " & ._sWebRevision & " ist vorhanden."
          cDownload.Tag = ._sLink
          cDownload.Visible = True
        Else
          lUpdate.Text = "Ihre Version ist auf dem aktuellesten Stand."
          cDownload.Visible = False
        End If
      End With


    Catch ex As Exception
      errLog(ex.ToString)
    End Try

  End Sub

  Private Sub cCancel_Click(sender As Object, e As EventArgs) Handles cCancel.Click
    Me.Close()
  End Sub

  Private Sub cDownload_Click(sender As Object, e As EventArgs) Handles cDownload.Click
    Try
      Dim antwort = MessageBox.Show("Download starten?" & vbNewLine & "Die Anwendung wird automatisch beendet!", modSys.sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Information)

      If antwort = Windows.Forms.DialogResult.Yes Then

        Dim downloadUri As System.Uri = Nothing
        ' Only absolute http or https addresses get through; anything else is logged and nothing
        ' starts.
        If Not System.Uri.TryCreate(CStr(cDownload.Tag), System.UriKind.Absolute, downloadUri) OrElse
           Not (downloadUri.Scheme = System.Uri.UriSchemeHttp OrElse downloadUri.Scheme = System.Uri.UriSchemeHttps) Then
          errLog("Ungültiger Download-Link: " & CStr(cDownload.Tag))
          Exit Sub
        End If

        With New Process
          .StartInfo.FileName = downloadUri.AbsoluteUri
          .Start()

          ' Closing the main form and then calling End ends the whole application right after the
          ' download starts, as the prompt warned.
          My.Forms.frmMain.Close()
          End
        End With

      End If


    Catch ex As Exception
      errLog(ex.ToString)
    End Try

  End Sub


End Class
