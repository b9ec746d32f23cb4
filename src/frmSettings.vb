Imports ITManager.modSys
Imports System.Windows.Forms
Imports System.Data.SqlClient
''' <summary>
''' Calls mhs.loadSettings, sets mhs as pg's SelectedObject, and writes back with mhs.SaveSettings
''' from OK or Apply. Every close saves the window position, whichever button closed the form.
''' </summary>
Public Class frmSettings

  Private Sub frmSettings_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
    Try
      mhs.loadSettings()

      pg.SelectedObject = mhs
      posForm(Me, 0)
    Catch ex As Exception
      errLog("Fehler in: " & System.Reflection.MethodBase.GetCurrentMethod.Name & vbNewLine & ex.ToString())
    End Try
  End Sub

  Private Sub frmSettings_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    posFormSave(Me, Me.WindowState)
  End Sub

  Private Sub frmSettings_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown


    Select Case e.KeyCode
      Case Keys.Escape
        Me.Close()
    End Select

  End Sub

  Private Sub cOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cOK.Click
    Try
      mhs.SaveSettings()
      ' Saving happens before this check. A non-empty result from checkPasswort keeps the form
      ' open, and only an empty result leads to the reload and Close.
      If mhs.checkPasswort().Length > 0 Then
        Exit Sub
      End If


      mhs.loadSettings()

      Me.Close()
    Catch ex As Exception
      errLog(ex.ToString())
    End Try


  End Sub

  Private Sub cCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cCancel.Click
    Me.Close()
  End Sub

  Private Sub cApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cApply.Click
    ' Apply saves without the checkPasswort step or the reload and leaves the form open.
    mhs.SaveSettings()
  End Sub
End Class
