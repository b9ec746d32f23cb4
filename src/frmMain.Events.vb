' Runs the main window's lifecycle and routes its menu, toolbar and grid events to shared
' routines. Loading starts with a modal login and closes the form if the login fails. Otherwise it
' restores the status bar, splitter positions and preview and ID toggles from stored settings, and
' builds the remote menus from the database. Once the form is shown, it fills the archive filter
' and clicks the last saved module button, whose handler sets iModul, the title, the search grid,
' the category list and the result list. On closing it writes recent files, window position,
' splitter distances and preview state, which the next load reads back.
#Region "Imports"

Imports System.Windows.Forms
Imports System.Drawing
Imports System.Threading
Imports System.Data.Odbc
Imports ITManager.UserRegistry_Checker
Imports System.Security.Cryptography
Imports Microsoft.Win32

#End Region

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Load Functions"
    ''' <summary>
    ''' Each step after the login dialog assumes a successful login; any exception in this method
    ''' skips every step after it and is both shown to the user and logged.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            Me.tsProgress.Text = ""

            Dim logF As New frmLogin
            With logF
                ' Reset before the modal dialog so that loading continues only if loginState is
                ' True once ShowDialog returns.
                loginState = False
                .ShowDialog()
                If loginState Then
                Else
                    ' Close does not leave this method; without a login nothing below runs.
                    Me.Close()
                    Exit Sub
                End If
            End With
            tsDB.Text = "Datenbank: " & sDatabase

            'Formular positionieren
            posForm(Me, 0)

            'Statusbar Infos
            ts5.ForeColor = Color.Blue
            ts3.Text = "Benutzer: " & Environment.UserName
            ts4.Text = String.Format("Version {0}", My.Application.Info.Version.ToString())
            ts5.Text = Environment.UserDomainName & "\" & Environment.MachineName

            'Zwischen Teilern einstellen
            SplitContainer1.SplitterDistance = CInt(getSRegKey("spli1Dis", 300))
            SplitContainer2.SplitterDistance = CInt(getSRegKey("spli2Dis", 400))

            ' The company name is read from the master data, decrypted and shown as the licence
            ' holder in the status bar.
            tslizenz.Text = "Lizenziert für: " & Decrypt(getStammInfo("Company"))

            ' The default 1 shows the preview; the panel is collapsed exactly when the toggle is
            ' off, and FormClosing writes the toggle back under the same key.
            Dim v As Boolean = convert2Bol(getSRegKey("showpreview", 1))
            tbPreviewButton.Checked = v
            Me.SplitContainer2.Panel2Collapsed = Not v

            'Id anzeigen
            Dim p As String = getSRegKey("ShowID", 1)
            ' CBool converts the numeric string, so "1" gives True and "0" gives False.
            tbShowID.Checked = CBool(p)

            gridMain.AllowDrop = True

            ' Builds the remote entries of both menus from the database.
            createRemoteMenu()

            grid.Font = New Font("Arial", 9)
            gridMain.Font = New Font("Arial", 9)

        Catch ex As Exception
            MessageBox.Show(ex.Message, sApp, MessageBoxButtons.OK, MessageBoxIcon.Error)
            errLog(ex.ToString())
        End Try

    End Sub

    ''' <summary>
    ''' Runs after Load, so it only runs once the login has succeeded.
    ''' </summary>
    Private Sub frmMain_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Try
            With tArchiv
                .Items.Add("Nein")
                .Items.Add("Ja")
                .Items.Add("Alle")
                ' Moving the selection from nothing to index 0 raises SelectedIndexChanged, which
                ' already calls loadList once before any module is clicked.
                .SelectedIndex = 0
            End With

            'zuletzt geöffnetes Modul anklicken
            iModul = getRegKey("lastModul", 0)

            ' PerformClick runs the matching module handler, which sets iModul and reloads the
            ' lists; the title set here then overwrites the handler's title, e.g. 4 ends as
            ' "Ticket Verwaltung" rather than "Ticket Management". Stored values 8 to 10, or
            ' values above 11, match no case and open no module.
            Select Case iModul
                Case 0
                    tbHardware.PerformClick()
                    lTitel.Text = "Hardware"
                Case 1
                    tbSoftware.PerformClick()
                    lTitel.Text = "Software"
                Case 2
                    tbDoku.PerformClick()
                    lTitel.Text = "Dokumentation"
                Case 3
                    tbProjekte.PerformClick()
                    lTitel.Text = "Projekte"
                Case 4
                    tbTickets.PerformClick()
                    lTitel.Text = "Ticket Verwaltung"
                Case 5
                    tbZugriff.PerformClick()
                    lTitel.Text = "Berechtigungen für Benutzer"
                Case 6
                    tbPass.PerformClick()
                    lTitel.Text = "Sicherheit"
                Case 7
                    tbUsers.PerformClick()
                    lTitel.Text = "Anwender Verwaltung"
                Case 11
                    tbLieferanten.PerformClick()
                    lTitel.Text = "Lieferanten"

            End Select

            'Online-Update beim Start pruefen (frmOnlineUpdate: "Beim jedem Start prüfen")
            If convert2Bol(CInt(getSRegKey("checkonlineupdate", "1"))) Then
                Dim o As New clsOnlineUpdate
                ' The update form opens non-modally, and only when the check returns True.
                If o.checkonlineUpdate() Then
                    Dim frmUpdate As New frmOnlineUpdate
                    frmUpdate.Show()
                End If
            End If
        Catch ex As Exception
            errLog(ex.ToString())
        End Try


    End Sub
#End Region

#Region "Unload"


    ''' <summary>
    ''' Each save step runs in order inside one Try, so an exception in an early step skips the
    ''' later saves (for example the splitter and preview settings).
    ''' </summary>
    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Try
            'Recent- und Pinfiles eintragen
            WriteRecentFiles()
            ' The False argument overwrites recent.txt with the current sArrayFile text instead of
            ' appending to it.
            My.Computer.FileSystem.WriteAllText(appDataITM & "\recent.txt", sArrayFile, False)

            'alle verbindungen trennen
            deleteMyConnection()

            frmDebug.Close()

            posFormSave(Me, Me.WindowState)

            'Zwischen Teilern einstellen
            saveRegKey("spli1Dis", CStr(SplitContainer1.SplitterDistance), "")
            saveRegKey("spli2Dis", CStr(SplitContainer2.SplitterDistance), "")

            'Vorschau zustand einstellen
            saveRegKey("showpreview", CStr(convert2Byte(Me.tbPreviewButton.Checked)), "")

        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub
#End Region

#Region "Formulare Events"
    'F12 zum löschen aller eingaben
    Private Sub frmMain_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' F12 clears all search entries; F1 opens the help table of contents, and a help failure
        ' is only logged.
        Select Case e.KeyCode
            Case Keys.F12
                gridClear()
            Case Keys.F1

                Try
                    startHelp(Me, "ITManager", HelpNavigator.TableOfContents)
                Catch ex As Exception
                    errLog(ex.ToString())
                End Try
        End Select
    End Sub
#End Region

#Region "Menu Remote Verbindung"
    ''' <summary>
    ''' Clears and refills both remote menus, so repeated calls never duplicate entries. Only rows
    ''' with fArchiv = 0 are listed, ordered by ID, and each pair of items shares the same row ID as
    ''' its Tag.
    ''' </summary>
    Sub createRemoteMenu()


        Try

            Me.mnuCRemote.DropDownItems.Clear()
            Me.mnuRemote.DropDownItems.Clear()

            Dim fName As String = ""
            Dim add As ToolStripItem
            Dim sql As String = "select ID, fName  from " & tblRemotes & " where fArchiv = 0 order by 1 asc"
            For Each row As DataRow In getDataRowCollection(sql, 0, 0)
                fName = getDBText(row("fName"))
                add = mnuCRemote.DropDownItems.Add(fName)
                Dim add2 As ToolStripItem = mnuRemote.DropDownItems.Add(fName)
                ' row(0) is the ID column, the first one in the select.
                add.Tag = row(0)
                add2.Tag = row(0)
            Next

            fName = Nothing
            add = Nothing
        Catch ex As Exception
            errLog(ex.ToString())
        End Try

    End Sub
#End Region

#Region "Menus"

    Private Sub tbClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' The toolbar, menu and context-menu handlers share editDS: New passes mode 0, Edit passes 1
    ''' and Copy passes 2, with empty strings for the remaining arguments.
    ''' </summary>
    Private Sub tbNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbNew.Click
        editDS(0, "", "", "", "")
    End Sub
    Private Sub tbEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbEdit.Click
        editDS(1, "", "", "", "")
    End Sub
    Private Sub mnuAbout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuAbout.Click
        Try
            Dim frmA As New frmAbout
            frmA.Show()
        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub
    Private Sub mnuEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEnd.Click
        Me.Close()
    End Sub
    Private Sub mnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        editDS(1, "", "", "", "")
    End Sub
    Private Sub mnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuEdit.Click
        editDS(1, "", "", "", "")
    End Sub
    Private Sub mnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDel.Click
        ' Menu and context-menu delete both go through dsDelete, just as the three archive entries
        ' share dsArchiv.
        dsDelete()
    End Sub
    Private Sub cMnuNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuNew.Click
        editDS(0, "", "", "", "")
    End Sub
    Private Sub cMnuEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuEdit.Click
        editDS(1, "", "", "", "")
    End Sub
    Private Sub cmnuDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuDel.Click
        dsDelete()
    End Sub
    Private Sub mnuArchiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuArchiv.Click
        dsArchiv()
    End Sub
    Private Sub cmnuArchiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmnuArchiv.Click
        dsArchiv()
    End Sub
    Private Sub ts4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ts4.Click
        Try
            Dim frmA As New frmAbout
            frmA.Show()
        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub
    Private Sub tbArchiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbArchiv.Click
        dsArchiv()
    End Sub
    Private Sub cMnuMessage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuMessage.Click
        Try
            ' Looks up the NetBIOS name of the selected row in the hardware table; a failure shows
            ' a message box and is also logged.
            Dim sNet As String = get_RetVal(gridMain.getID(), tblHardware, "fnetbiosname")
            NetSend(sNet)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & "Fehler bei Net Send!")
            errLog(ex.ToString())
        End Try
    End Sub
    Private Sub mnuMarkAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuMarkAll.Click
        selectAll()
    End Sub
    Private Sub cMnuMarkAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMnuMarkAll.Click
        selectAll()
    End Sub

#End Region

#Region "Toolbox Events"

    Private Sub Tree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        loadList()
    End Sub

#End Region

#Region "Timer1"


    ''' <summary>
    ''' The status bar date and time only refresh on each tick, so they lag by up to one timer
    ''' interval.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ts1.Text = Date.Now.ToLongDateString
        ts2.Text = Date.Now.ToShortTimeString
    End Sub
#End Region

#Region "Suche"
    Private Sub tbSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSearch.Click
        ' EndEdit commits a cell that is still being edited, so loadList sees the value just
        ' typed.
        grid.EndEdit()
        loadList()
    End Sub
    Private Sub tArchiv_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tArchiv.SelectedIndexChanged
        loadList()
    End Sub

    Private Sub grid_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid.CellClick
        ' Opening the editor on the first click lets the user type a search value at once.
        grid.BeginEdit(True)
    End Sub

    Private Sub grid_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grid.CellEndEdit
        ' Each committed search cell reloads the result list immediately, without waiting for the
        ' search button.
        loadList()
    End Sub
    Private Sub vorschaufenster_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs)
        Dim p As New Process()
        ' The clicked link text becomes the file name of a new process, so whatever handles that
        ' text opens it.
        p.StartInfo.FileName = e.LinkText
        p.Start()
    End Sub
    Private Sub vorschaufenster_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' Gives the preview box focus as soon as the mouse moves over it.
        vorschaufenster.Select()
    End Sub
    Private Sub tbSFlClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSFlClear.Click
        ' Commits any pending edit before clearing, so the old value is not written back after
        ' gridClear.
        grid.EndEdit()
        gridClear()
        loadList()
    End Sub

#End Region

#Region "Window"

    Private Sub SplitContainer1_SplitterMoved(ByVal sender As System.Object, ByVal e As System.Windows.Forms.SplitterEventArgs) Handles SplitContainer1.SplitterMoved
        ' Caps only the drag; e.g. dropping at 620 snaps back to 500. The distance restored at
        ' Load is not capped.
        If SplitContainer1.SplitterDistance > 500 Then SplitContainer1.SplitterDistance = 500
    End Sub
#End Region

#Region "Datenzeile Kopieren"
    Private Sub cMNUCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cMNUCopy.Click
        editDS(2, "", "", "", "")
    End Sub

#End Region

#Region "Select Start Modul"

    Private Sub mnuStartModul_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStartModul.Click
        ' Saves the module currently open; frmMain_Shown reads this key to reopen it at the next
        ' start.
        saveRegKey("lastModul", CStr(iModul), "")
    End Sub

#End Region

#Region "Toolbox"

    ''' <summary>
    ''' Every module handler follows the same pattern: set the title, assign iModul, rebuild the
    ''' search grid, load the categories from tStamm filtered by the module's fldArt, then reload
    ''' the list. The iModul numbers here must match the cases in frmMain_Shown.
    ''' </summary>
    Private Sub tbHardware_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbHardware.Click
        Try
            lTitel.Text = "Hardware"
            iModul = 0
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Geraet' and fldWert is not null order by fldwert ")
            loadList()


        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbUsers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbUsers.Click
        Try
            lTitel.Text = "Anwender"
            iModul = 7
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Abteilung' and fldWert is not null order by fldwert ")
            loadList()

            ' Only the users module calls showImportADS.
            showImportADS(True)

        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbLieferanten_Click(ByVal sender As Object, ByVal e As EventArgs) Handles tbLieferanten.Click
        Try
            lTitel.Text = "Lieferanten"
            ' 11 matches the last case in frmMain_Shown; no module handler here uses 8 to 10.
            iModul = 11
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Lieferantenkategorie' and fldWert is not null order by fldwert ")
            loadList()


        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbSoftware_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbSoftware.Click
        Try
            lTitel.Text = "Software"
            iModul = 1
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Softwareart' and fldWert is not null order by fldwert ")
            loadList()


        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub
    Private Sub tbDoku_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbDoku.Click
        Try
            lTitel.Text = "Dokumentation"
            iModul = 2
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Dokumentations Kategorie' and fldWert is not null order by fldwert ")
            loadList()

        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbProjekte_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbProjekte.Click
        Try
            lTitel.Text = "Projekte"
            iModul = 3
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Projektart' and fldWert is not null order by fldwert ")
            loadList()


        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbTickets_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbTickets.Click
        Try
            lTitel.Text = "Ticket Management"
            iModul = 4
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Ticket Kategorie' and fldWert is not null order by fldwert ")
            loadList()

        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

    Private Sub tbZugriff_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbZugriff.Click
        Try
            lTitel.Text = "Berechtigungen für Benutzer"
            iModul = 5
            FillSearchGrid()
            loadListKat("select ID, fldwert from tStamm where fldArt = 'Zugriffsart' and fldWert is not null order by fldwert ")
            loadList()

        Catch ex As Exception
            errLog(ex.ToString())
        End Try
    End Sub

#End Region


End Class
