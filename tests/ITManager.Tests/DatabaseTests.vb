''' <summary>Login, licence, database update, reorganisation and custom fields.</summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Checks the option rb2 and presses OK on a freshly shown licence form; the Dialogs scope
    ''' answers or closes any modal dialog that OK opens, so the call returns instead of waiting on
    ''' it, and leaving the scope rethrows a failed answer.
    ''' </summary>
    Private Shared Sub ActivateDemo()
        Using d As New Dialogs
            Dim f As New frmLicence
            f.Show()
            f.rb2.Checked = True
            f.cmdOK.PerformClick()
        End Using
    End Sub

    ''' <summary>
    ''' Clears loginState first, so afterwards it reflects only this attempt, and stores sDatabase
    ''' under "sqldefaultdatabase" before frmLogin is made; returns each modal dialog's text, e.g.
    ''' one containing "Ungültige Anmeldung" for a wrong password.
    ''' </summary>
    Private Shared Function Login(ByVal password As String) As List(Of String)
        Using d As New Dialogs
            loginState = False
            saveRegKey("sqldefaultdatabase", sDatabase)
            Dim f As New frmLogin
            f.Show()
            f.tPass.Text = password
            f.login()
            Pump()
            ' The form may already be disposed by the time the login is over, so it is disposed
            ' here only if it is still alive.
            If Not f.IsDisposed Then f.Dispose()
            Return d.Texts
        End Using
    End Function

    <Fact>
    Public Sub LoginNeedsTheSystemPassword()
        ' syspass and syspass1 are set to the same value and saved before either login, so the
        ' wrong password and then the right one are both checked against "geheim1".
        Ui(Sub()
               NewDatabase()
               ActivateDemo()
               mhs.syspass = "geheim1"
               mhs.syspass1 = "geheim1"
               mhs.SaveSettings()
               Assert.Contains(Login("falsch"), Function(t) t.Contains("Ungültige Anmeldung"))
               Assert.False(loginState)
               Login("geheim1")
               Assert.True(loginState)
           End Sub)
    End Sub

    <Fact>
    Public Sub LockedDatabaseOpensTheLicenceDialogUntilDemoActivation()
        ' No licence is activated here, so the login opens frmLicence, which the handler closes
        ' without a choice; the login must then fail.
        Ui(Sub()
               NewDatabase()
               Using d As New Dialogs
                   d.Handle(Of frmLicence)(Sub(f) f.Close())
                   loginState = False
                   saveRegKey("sqldefaultdatabase", sDatabase)
                   Dim login As New frmLogin
                   login.Show()
                   login.login()
                   Pump()
                   Assert.False(loginState)
                   ' Each recorded text starts with the dialog's title followed by ": ", so
                   ' StartsWith matches the licence form by its title.
                   Assert.Contains(d.Texts, Function(t) t.StartsWith("Lizenzverwaltung"))
                   login.Dispose()
               End Using
               ActivateDemo()
               ' The stored Count is encrypted, so it is decrypted before being compared with "1".
               Assert.Equal("1", Decrypt(getStammInfo("Count")))
               Login("")
               Assert.True(loginState)
           End Sub)
    End Sub

    <Fact>
    Public Sub LicenceFileThatDoesNotDecryptIsRefused()
        ' The licence file holds valid Base64 of plain UTF-8 text, so it passes Base64 decoding
        ' but is no encrypted licence.
        Ui(Sub()
               NewDatabase()
               Dim file As String = Path.Combine(Path.GetDirectoryName(sDatabase), "fremd.lic")
               IO.File.WriteAllText(file, Convert.ToBase64String(Text.Encoding.UTF8.GetBytes("keine Lizenz, nur Text")))
               Using d As New Dialogs
                   Dim f As New frmLicence
                   f.Show()
                   f.rb1.Checked = True
                   ' The file dialog is matched by its class name; the handler is registered
                   ' before cmdOK is pressed because the timer hands only dialogs that open later
                   ' to it, filling the first empty ComboBox with the path and pressing Open.
                   d.Handle("DialogForm", Sub(dlg)
                                              Dialogs.AllControls(dlg).OfType(Of ComboBox)().First(Function(c) c.Text = "").Text = file
                                              Dialogs.PressButton(dlg, "Open")
                                          End Sub)
                   f.cmdOK.PerformClick()
                   Pump()
                   Assert.Contains(d.Texts, Function(t) t.Contains("Datei kann nicht entschlüsselt werden!"))
                   f.Close()
               End Using
               ' A refused file leaves the company entry decrypting to "LOCKED".
               Assert.Equal("LOCKED", Decrypt(getStammInfo("Company")))
           End Sub)
    End Sub



    <Fact>
    Public Sub OlderDatabaseIsUpdatedAtLogin()
        Ui(Sub()
               NewDatabase()
               execSQL("alter table tTickets drop fBearbeiter")
               mhs.saveData2DB("Database", "1.0.0.0")
               Dim db As New clsDatabase
               Assert.Equal(0, db.ExistsColumn("tTickets", "fBearbeiter"))
               Using d As New Dialogs
                   d.Click("Yes")
                   Dim login As New frmLogin
                   login.VersionsCheck()
                   Pump()
                   login.Dispose()
               End Using
               Assert.Equal(1, db.ExistsColumn("tTickets", "fBearbeiter"))
               ' After the update, the stored version equals the program's own version string.
               Assert.Equal(Global.ITManager.My.MyProject.Application.Info.Version.ToString, getStammInfo("Database"))
               db.dbSQL.Close()
           End Sub)
    End Sub

    ' Versions are compared part by part, so a database with a two-digit part where the
    ' program has one digit is newer: the program is outdated, and no update is offered.
    <Fact>
    Public Sub NewerDatabaseReportsTheProgramOutdated()
        Ui(Sub()
               NewDatabase()
               Dim v As Version = Global.ITManager.My.MyProject.Application.Info.Version
               mhs.saveData2DB("Database", New Version(v.Major, v.Minor, v.Build + 10, v.Revision).ToString)
               Using d As New Dialogs
                   Dim login As New frmLogin
                   login.VersionsCheck()
                   Pump()
                   login.Dispose()
                   ' Single also proves that exactly one dialog opened, so no update question came
                   ' before the message.
                   Assert.Contains("Das Programm ist nicht mehr aktuell.", d.Texts.Single)
               End Using
           End Sub)
    End Sub

    <Fact>
    Public Sub UpdateFromTheLoginLinkListsWhatItAdds()
        ' dbAktion("update") passes three dialogs: a message box answered Yes, frmKennwort
        ' confirmed with OK, and frmDBUpdate started; each answer matches by type and is used
        ' once.
        Ui(Sub()
               NewDatabase()
               execSQL("alter table tTickets drop fBearbeiter")
               Dim log As New List(Of String)
               Using d As New Dialogs
                   d.Click("Yes")
                   d.Handle(Of frmKennwort)(Sub(f) f.cOK.PerformClick())
                   d.Handle(Of frmDBUpdate)(Sub(f)
                                                f.cStart.PerformClick()
                                                ' The log is read from ListView1 before the form is
                                                ' closed, while its items are still there.
                                                log.AddRange(f.ListView1.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
                                                f.Close()
                                            End Sub)
                   saveRegKey("sqldefaultdatabase", sDatabase)
                   Dim login As New frmLogin
                   login.Show()
                   login.dbAktion("update")
                   login.Dispose()
               End Using
               Assert.Contains("fBearbeiter angelegt", log)
               Assert.Equal(1, New clsDatabase().ExistsColumn("tTickets", "fBearbeiter"))
           End Sub)
    End Sub

    <Fact>
    Public Sub ReorganisationCompactsTheDatabase()
        Ui(Sub()
               Dim file As String = NewDatabase()
               ' A row inserted before the reorganisation must still be readable afterwards,
               ' proving that the data survived the compaction.
               execSQL("insert into tStamm (fldArt, fldWert) values ('Standort', 'Keller')")
               Using d As New Dialogs
                   d.Click("Yes")
                   repairDB()
                   Assert.Contains(d.Texts, Function(t) t.Contains("Reorganisation der Datenbank  durchgeführt!"))
               End Using
               Assert.True(IO.File.Exists(file))
               Assert.Equal("Keller", get_RetVal1("Standort", "tStamm", "fldWert", "fldArt"))
           End Sub)
    End Sub

    ' Custom fields through frmSachmerkmal and frmSachmerkmalDetail.
    <Fact>
    Public Sub CustomFieldsOfEveryTypeAreAddedRenamedMovedAndDeleted()
        ' Hardware is chosen, so every field gets fModul 0; fields are added in the order of
        ' types, so fIndividual4 is the Checkbox.
        Ui(Sub()
               NewDatabase()
               Dim types() As String = {"Textbox", "Textbox (Mehrzeilig)", "Kategorie", "Checkbox", "Zahlenfeld", "Datum", "Dateiauswahl", "Verzeichnisauswahl", "E-Mail", "Internetadresse"}
               Dim f As New frmSachmerkmal
               f.Show()
               f.tbHardware.PerformClick()
               For Each t As String In types
                   ' A new Dialogs per field, because each frmSachmerkmalDetail answer is consumed
                   ' by its first match.
                   Using d As New Dialogs
                       d.Handle(Of frmSachmerkmalDetail)(Sub(x)
                                                             x.tSubject.Text = "Feld " & t
                                                             x.tTyp.Text = t
                                                             x.cOK.PerformClick()
                                                         End Sub)
                       f.tbADDDB.PerformClick()
                       Pump(100)
                   End Using
               Next
               Dim db As New clsDatabase
               For i As Integer = 1 To types.Length
                   Assert.Equal(1, db.ExistsColumn("tHardware", "fIndividual" & i))
               Next
               Assert.Equal(types.Length, f.gridmain.RowCount)
               Assert.Equal(types.Length, CInt(getDSSQL("select count(*) from tsFields where fModul = 0 and fIndividual = -1", 0)))
               ' a Yes/No field is never NULL
               execSQL("insert into tHardware (fNetbiosname) values ('PC1')")
               ' The insert sets no value for fIndividual4, yet no row has it NULL, so the Yes/No
               ' column fills in a value itself.
               Assert.Equal(0, CInt(getDSSQL("select count(*) from tHardware where fIndividual4 is null", 0)))

               ' rename the first, move the second up, delete the last
               f.gridmain.CurrentCell = f.gridmain.Rows(0).Cells(2)
               ' Row 0 is fIndividual1; only its alias changes, so the column keeps its name.
               Using d As New Dialogs
                   d.Handle(Of frmSachmerkmalDetail)(Sub(x)
                                                         x.tSubject.Text = "Seriennummer"
                                                         x.cOK.PerformClick()
                                                     End Sub)
                   f.tbEdit.PerformClick()
               End Using
               Assert.Equal("Seriennummer", get_RetVal1("fIndividual1", "tsFields", "fAlias", "fField"))
               f.gridmain.CurrentCell = f.gridmain.Rows(1).Cells(2)
               f.tbUp.PerformClick()
               ' Moving row 1 up swaps the sort values: fIndividual2 gets 1 and fIndividual1 gets
               ' 2.
               Assert.Equal("1", get_RetVal1("fIndividual2", "tsFields", "fSort1", "fField"))
               Assert.Equal("2", get_RetVal1("fIndividual1", "tsFields", "fSort1", "fField"))
               ' The last row is fIndividual10, the Internetadresse field, whose column is dropped
               ' after Yes.
               f.gridmain.CurrentCell = f.gridmain.Rows(types.Length - 1).Cells(2)
               Using d As New Dialogs
                   d.Click("Yes")
                   f.tbDBDel.PerformClick()
               End Using
               Assert.Equal(0, db.ExistsColumn("tHardware", "fIndividual10"))
               Assert.Equal(types.Length - 1, f.gridmain.RowCount)
               f.Close()
               ' The connection of db is closed once the grid steps are done.
               db.dbSQL.Close()

               ' the record editor's page shows a label and an input for each field
               Dim tp As New TabPage
               ' Module 0 has nine fields left after the deletion.
               loadSearchControls(0, tp)
               ' The field moved to sort 1 comes first on the page, ahead of the renamed
               ' Seriennummer.
               Assert.Equal("Feld Textbox (Mehrzeilig)", tp.Controls(0).Text)
               ' A label and an input for each of the nine fields give 9 × 2 = 18 controls.
               Assert.Equal((types.Length - 1) * 2, tp.Controls.Count)
               ' the second row begins below the first row's multi-line box
               Assert.InRange(tp.Controls(3).Top, tp.Controls(1).Bottom, Integer.MaxValue)
           End Sub)
    End Sub

End Class
