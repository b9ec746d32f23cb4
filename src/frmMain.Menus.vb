' Handles the main window's menu and toolbar clicks. Each handler opens another form, starts an
' external file through Process, or passes a fixed key to LoadStammListe. Handlers that can fail
' wrap their work in Try and send the exception text to errLog instead of rethrowing, so a failure
' leaves only a log entry. Child forms are created new on each click and shown modeless with Show,
' so repeated clicks open separate windows. The ShowID toggle writes its state through saveRegKey
' before it calls loadList.
Imports ITManager.modSys
Imports System.Windows.Forms
Imports Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub mnuLizenz_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLizenz.Click
        Try
            ' A fresh frmLicence is created on every click and no reference is kept, so earlier
            ' windows stay open independently.
            Dim f As New frmLicence
            f.Show()
        Catch ex As Exception
            errLog(ex.ToString())
        End Try


    End Sub

#Region "Standarddaten"

    ''' <summary>
    ''' The handlers in this region differ only by the literal they pass to LoadStammListe. That
    ''' exact text, spaces and case included, is the only thing telling the lists apart, so editing
    ''' a literal changes what that menu loads.
    ''' </summary>
    Private Sub mnuLagerorte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLagerorte.Click
        LoadStammListe("Lagerort")
    End Sub

    Private Sub mnuStandorte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuStandorte.Click
        LoadStammListe("Standort")
    End Sub

    Private Sub mnuHersteller_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuHersteller.Click
        LoadStammListe("Hersteller")
    End Sub

    Private Sub mnuGerate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuGerate.Click
        LoadStammListe("Geraet")
    End Sub

    Private Sub mnuBetriebssysteme_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuBetriebssysteme.Click
        LoadStammListe("OS")
    End Sub

    Private Sub mnuLizenzarten_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLizenzarten.Click
        LoadStammListe("Lizenz")
    End Sub

    Private Sub mnuSoftwarekategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSoftwarekategorien.Click
        LoadStammListe("Softwareart")
    End Sub

    Private Sub mnuLieferantenkategorien_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuLieferantenkategorien.Click
        LoadStammListe("Lieferantenkategorie")
    End Sub

    Private Sub mnuProjektkategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuProjektkategorien.Click
        LoadStammListe("Projektart")
    End Sub

    Private Sub mnuTicketkategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuTicketkategorien.Click
        LoadStammListe("Ticket Kategorie")
    End Sub

    Private Sub mnuPasswortkategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPasswortkategorien.Click
        LoadStammListe("Passwort Kategorie")
    End Sub

    Private Sub mnuDokumentationskategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuDokumentationskategorien.Click
        LoadStammListe("Dokumentations Kategorie")
    End Sub

    Private Sub mnuZugriffkategorien_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuZugriffkategorien.Click
        LoadStammListe("Zugriffsart")
    End Sub

#End Region

    Private Sub mnuSoftwarerevisionen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSoftwarerevisionen.Click
        LoadStammListe("Revisions Kategorie")
    End Sub

    Private Sub mnuSoftwareupdatemitteilungen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuSoftwareupdatemitteilungen.Click
        LoadStammListe("Update Mitteilung")
    End Sub

    Private Sub tbPreviewButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPreviewButton.Click

      ' A checked button shows the preview panel and an unchecked one collapses it, so after each
      ' click the panel matches the button state.
      SplitContainer2.Panel2Collapsed = Not tbPreviewButton.Checked


    End Sub

    Private Sub mnuImportADShardware_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuImportADShardware.Click
        Try
            ' Only a Yes answer runs ImportComputers, and No returns without doing anything; the
            ' prompt text says existing hardware is not overwritten.
            Dim antwort = MessageBox.Show("Hardware importieren?" & vbNewLine & "Bestehende wird nicht überschrieben.", modSys.sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Information)

            If antwort = Windows.Forms.DialogResult.Yes Then
                ImportComputers()
            End If

        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub

    Private Sub mnuhelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuhelp.Click
        Try
            With New Process
                ' The help file is expected next to the executable. If it is missing, Start throws
                ' and the exception only reaches errLog.
                .StartInfo.FileName = Application.StartupPath & "\IT-Manager.chm"
                .Start()
            End With
        Catch ex As Exception
            errLog(ex.ToString())
        End Try


    End Sub

    Private Sub mnuOrder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuOrder.Click
        Try
            With New Process
                ' sShopLink is passed unchanged as the file to start, and any failure from Start
                ' is logged rather than shown.
                .StartInfo.FileName = sShopLink
                .Start()
            End With
        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub

    Private Sub mnuAdd_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuAdd.Click
        Try
            ' editDS is given zero and four empty strings; no values from the grid are passed.
            editDS(0, "", "", "", "")
        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub

    Private Sub tbExcel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbExcel.Click
        ' The current text of lTitel is read at click time and passed along with gridMain.
        ExportGrid2Excel(gridMain, lTitel.Text)
    End Sub

    Private Sub mnuShowSQL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuShowSQL.Click
        Try
            Dim f As New frmSQL
            f.Show()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try

    End Sub

    Private Sub tbLog_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbLog.Click
        Try
            Dim f As New frmTagesprotokoll
            f.Show()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub gridMain_ColumnHeaderMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellMouseEventArgs) Handles gridMain.ColumnHeaderMouseClick
        ' Every column header click re-runs FormatingGrid on gridMain.
        FormatingGrid()
    End Sub

    Private Sub tbPrintAllDoku_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbPrintAllDoku.Click
        Try
            Dim f As New frmPrintAllDoku
            f.Show()
        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub tbShowID_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tbShowID.Click

        ' The flag is stored as the string "1" or "0" and written before loadList runs, so the
        ' registry already holds the new value when the list is rebuilt.
        If tbShowID.Checked Then
            saveRegKey("ShowID", "1", "")
        Else
            saveRegKey("ShowID", "0", "")
        End If

        loadList()

    End Sub

End Class
