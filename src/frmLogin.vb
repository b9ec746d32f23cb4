Imports System.IO

Public Class frmLogin

    ''' <summary>
    ''' Load decides whether a usable database file exists. If it does, it loads settings, runs the
    ''' version check, records this session and shows the password box; if not, it hides both the OK
    ''' button and the password box so the user must first pick a file through cDBSearch. Any
    ''' exception also hides the password box, which leaves Enter unable to log in.
    ''' </summary>
    Private Sub frmLogin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim retVal As Integer
        lProgress.Text = ""
        Try
            lStatus.Text = ""
            tDB.Text = getSRegKey("sqldefaultdatabase", Application.StartupPath & "\mhitmanager.mh")
            sDatabase = tDB.Text

            hlpProvider1.HelpNamespace = Application.StartupPath & "\IT-Manager.chm"
            hlpProvider1.SetHelpNavigator(Me, HelpNavigator.KeywordIndex)
            hlpProvider1.SetHelpKeyword(Me, "Login")

            ' The order matters here: settings are loaded first, then VersionsCheck may run a
            ' database update or close the form, and only after that does writeConnection record
            ' the session.
            If File.Exists(sDatabase) Then
                lStatus.ForeColor = Color.Green
                lStatus.Text = "Verbindung zur Datenbank hergestellt."
                mhs.loadSettings()
                tPass.Visible = True
                VersionsCheck()
                writeConnection()
                retVal = CInt(Decrypt(getStammInfo("Count")))
            Else
                ' This placeholder text doubles as a marker: KeyDown compares tDB.Text with this
                ' exact string to refuse Enter logins, and FormClosing saves whatever tDB holds,
                ' this text included.
                tDB.Text = "Datenbank wählen..."
                cOK.Visible = False
                lStatus.Text = "Keine Verbindung zur Datenbank..."
                tPass.Visible = False
            End If

            tPass.Select()
            ' Command() returns the raw command-line arguments, so only an argument string of
            ' exactly "debug" opens the debug window.
            If Command() = "debug" Then
                frmDebug.Show()
            End If
            If Not Directory.Exists(appDataITM) Then MkDir(appDataITM)

        Catch ex As Exception
            tPass.Visible = False
            lStatus.Text = "Problem beim Verbinden mit der Datenbank..."
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Compares the running assembly's version with the version string stored in the database. A
    ''' newer application offers a database update, and declining that offer closes the form. A
    ''' newer database closes the form with a request to update the program.
    ''' </summary>
    Public Sub VersionsCheck()
        Dim appV As Version = My.Application.Info.Version
        Dim dbV As Version = Nothing
        Try
            ' Compared part by part; a missing or unreadable version counts as older.
            DbVersion = getStammInfo("Database")
            Version.TryParse(DbVersion, dbV)

            If appV.CompareTo(dbV) > 0 Then
                If MessageBox.Show("Die Datenbank ist nicht mehr aktuell." & LineBreak(2) & "Soll ein Datenbankupdate ausgeführt werden?" & vbNewLine & "Vergewissern Sie sich, dass sie eine Sicherungskopie der Datenbank besitzen.", sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                    Dim x As New frmDBUpdate
                    x.DBUpdate()
                Else
                    Me.Close()
                End If
            End If

            If appV.CompareTo(dbV) < 0 Then
                MessageBox.Show("Das Programm ist nicht mehr aktuell." & vbNewLine & "Bitte erneuern Sie Ihr Programm.", sApp, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.Close()
            End If

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' The path is saved on every close, so the last chosen or newly created database is offered on
    ''' the next start; Application.Restart in cAddDatabase relies on this.
    ''' </summary>
    Private Sub frmLogin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        saveRegKey("sqldefaultdatabase", tDB.Text, "")
    End Sub

    Private Sub frmLogin_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        Try

            Select Case e.KeyCode
                Case Keys.Escape
                    Me.Close()
                Case Keys.Enter
                    ' Enter only logs in when a real database has been chosen and the password box
                    ' is visible, which matches the state set by Load or cDBSearch.
                    If tDB.Text <> "Datenbank wählen..." And tPass.Visible = True Then
                        login()
                    End If
            End Select

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cOK.Click
        login()
    End Sub

    ''' <summary>
    ''' login reads the encrypted system password from the config row whose fArt is "syspass",
    ''' decrypts it and compares it with tPass. If the stored value is empty, sPass stays "", so an
    ''' empty password box matches.
    ''' </summary>
    Public Sub login()
        Dim s1, sPass As String
        Try
            sPass = ""
            s1 = get_RetVal1("syspass", tblConfig, "fWert", "fArt")
            ' Decrypt is called only when a value exists, which keeps the empty case as a plain
            ' empty-string comparison.
            If s1.Length > 0 Then sPass = Decrypt(s1)
            If tPass.Text = sPass Then
                setAction()
            Else
                MessageBox.Show("Ungültige Anmeldung", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                tPass.SelectAll()
                tPass.Select()
            End If

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try

    End Sub


    ''' <summary>
    ''' If the stored Company value decrypts to "LOCKED", the licence dialog is shown modally and
    ''' the login form stays open. Otherwise loginState is set to True, and this is the only place
    ''' in this class that sets it, before the form closes.
    ''' </summary>
    Public Sub setAction()
        Try
            'Open Licence form if DB is locked
            If Decrypt(getStammInfo("Company")) = "LOCKED" Then
                Dim dlg As New frmLicence
                With dlg
                    .ShowDialog()
                End With
            Else
                'set login TRUE
                Me.Visible = False
                loginState = True
                Me.Close()
            End If

        Catch ex As Exception
            errLog(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' deleteMyConnection runs before End because End stops the process at once, so no later code
    ''' gets a chance to remove this session's connection record.
    ''' </summary>
    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        deleteMyConnection()
        End
    End Sub


    ''' <summary>
    ''' Enter on the OK button, on tPass and in tUser_KeyDown all lead to the same login routine.
    ''' </summary>
    Private Sub OK_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles cOK.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                login()
        End Select
    End Sub

    Private Sub tUser_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        Select Case e.KeyCode
            Case Keys.Enter
                login()
        End Select
    End Sub


    ''' <summary>
    ''' Inserts one row per session with computer, user and the current time. Single quotes are
    ''' doubled so that names containing an apostrophe stay valid inside the SQL literal. Now is
    ''' written in the current culture's date format. A failure is shown and logged but does not
    ''' stop the login.
    ''' </summary>
    Public Sub writeConnection()
        Try
            execSQL("insert into tConnections (computer, anwender, fdatum) values  ('" & Replace(sComputer, "'", "''") & "', '" & Replace(sNTUser, "'", "''") & "', '" & Now & "')", "")
        Catch ex As Exception
            MessageBox.Show(ex.Message, sApp, MessageBoxButtons.OK, MessageBoxIcon.Error)
            errLog(ex.ToString)
        End Try
    End Sub

    Public Function getUserCount() As Integer
        ' The SQL count covers all rows in tConnections; the result is converted with CInt, so a
        ' non-numeric return raises an exception to the caller.
        Return CInt(getDSSQL("select distinct( count (computer))  from tConnections", 0))
    End Function

    ''' <summary>
    ''' Choosing a file repeats Load's connect sequence and also updates the recent-files list. cOK
    ''' is made visible again because Load may have hidden it when no database was found.
    ''' </summary>
    Private Sub cDBSearch_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cDBSearch.Click
        Try
            Dim dlg As New System.Windows.Forms.OpenFileDialog
            With dlg
                .InitialDirectory = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\IT-Manager"
                .Filter = "Datenbank(*.mh)|*.mh"
                .FileName = tDB.Text
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    tDB.Text = .FileName
                    Dim retVal As Integer
                    sDatabase = tDB.Text
                    lStatus.ForeColor = Color.Green
                    lStatus.Text = "Verbindung zur Datenbank hergestellt."
                    tPass.Visible = True
                    tPass.Select()
                    cOK.Visible = True

                    VersionsCheck()
                    writeConnection()
                    WriteRecentFiles()
                    retVal = CInt(Decrypt(getStammInfo("Count")))
                End If

            End With
        Catch ex As Exception
            lStatus.ForeColor = Color.Red
            lStatus.Text = "Problem beim Verbinden mit der Datenbank..."
            MsgBox(ex.Message, MsgBoxStyle.Critical, sApp)
        End Try
    End Sub

    Private Sub tPass_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles tPass.KeyDown
        Select Case e.KeyCode
            Case Keys.Enter
                login()
        End Select
    End Sub

    Private Sub lDBUpdate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lDBUpdate.LinkClicked
        dbAktion("update")
    End Sub
    ''' <summary>
    ''' Before any maintenance action the user must confirm that nobody else is in the database,
    ''' then enter the same system password that login checks, this time in frmKennwort. sArt then
    ''' selects the update, repair or frmSachmerkmal dialog; any other sArt does nothing, even after
    ''' a correct password.
    ''' </summary>
    Public Sub dbAktion(ByVal sArt As String)
        Try
            If MessageBox.Show("Bei alle Datenbankaktionen, darf sich kein weiterer Benutzer in der Datenbank befinden." & vbNewLine & "Ist das der Fall?", sApp, MessageBoxButtons.YesNo, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.No Then Exit Sub
            Dim s1, sPass As String
            Dim x As New frmKennwort
            With x
                .StartPosition = FormStartPosition.CenterParent
                If .ShowDialog = System.Windows.Forms.DialogResult.OK Then
                    sPass = ""
                    s1 = get_RetVal1("syspass", tblConfig, "fWert", "fArt")
                    If s1.Length > 0 Then sPass = Decrypt(s1)
                    If .tPass.Text = sPass Then
                        Select Case sArt
                            Case "update"
                                ' This uses the default instance of frmDBUpdate rather than a new
                                ' one, unlike the automatic update in VersionsCheck.
                                Dim y As frmDBUpdate = frmDBUpdate
                                With y
                                    .ShowDialog()
                                End With
                            Case "repair"
                                repairDB()
                            Case "indivdual"
                                Dim y As New frmSachmerkmal
                                With y
                                    .ShowDialog()
                                End With
                        End Select
                    Else
                        MessageBox.Show("Ungültige Anmeldung", "Warnung", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        ' After a wrong password, focus returns to this form's tPass, not to the
                        ' box in frmKennwort.
                        tPass.SelectAll()
                        tPass.Select()
                    End If
                End If
            End With
        Catch ex As Exception
            MessageBox.Show(ex.Message, sApp, MessageBoxButtons.OK, MessageBoxIcon.Error)
            errLog(ex.ToString)
        End Try

    End Sub
    Private Sub lDBREorg_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lDBREorg.LinkClicked
        dbAktion("repair")
    End Sub
    Private Sub lIndividuallFields_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lIndividuallFields.LinkClicked
        dbAktion("indivdual")
    End Sub

    ''' <summary>
    ''' Copies the database template embedded as a manifest resource into the chosen file, then
    ''' restarts the application so it opens the new file.
    ''' </summary>
    Private Sub cAddDatabase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cAddDatabase.Click
        Dim sDBFile As String = ""
        Dim dlg As New SaveFileDialog
        With dlg
            .Filter = "OBDEZA-Datenbank|*.mh"
            If .ShowDialog = Windows.Forms.DialogResult.OK Then
                sDBFile = .FileName
                Using r As New BinaryReader(Me.GetType.Assembly.GetManifestResourceStream("ITManager.mhitmanager.mh"))
                    Using w As New BinaryWriter(New FileStream(sDBFile, FileMode.Create))
                        ' b(65535) gives a 65,536-byte buffer. A 200,000-byte template is read as
                        ' 65,536, 65,536, 65,536 and 3,392 bytes, and then 0 ends the loop.
                        Dim b(65535) As Byte
                        Dim ReadNumber As Integer = r.Read(b, 0, b.Length)
                        Dim count As Integer = 0
                        While ReadNumber > 0
                            lProgress.Text = "Datenbank wird erzeugt..."
                            Application.DoEvents()
                            count += 1
                            ' The progress label is hidden on every 100th chunk and shown
                            ' otherwise, and DoEvents lets the label repaint during the copy.
                            If count Mod 100 = 0 Then
                                lProgress.Visible = False
                            Else
                                lProgress.Visible = True
                            End If
                            ' Only ReadNumber bytes are written, so a short final read (or any
                            ' short read) does not copy stale buffer contents.
                            w.Write(b, 0, ReadNumber)
                            ReadNumber = r.Read(b, 0, b.Length)
                        End While
                        w.Flush()
                    End Using
                End Using
                ' tDB must hold the new path before Restart, because Restart closes this form,
                ' which raises FormClosing and saves tDB.Text to the registry.
                tDB.Text = .FileName
                sDatabase = tDB.Text
                Application.Restart()
            End If
        End With
    End Sub

    Private Sub MenuStrip1_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs)

    End Sub

End Class
