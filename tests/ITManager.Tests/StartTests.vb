Public Class StartTests

    ' Job: start and log in. A new database from the template is locked; the demo activation
    ' lets the login in and the main window opens on the last module.
    <Fact>
    Public Sub MainWindowOpensAfterLoginOnTheLastModule()
        Ui(Sub()
               Dim db As String = NewDatabase()
               modSys.saveRegKey("lastModul", "4")
               Dim main As frmMain = StartMain(db)
               Assert.True(loginState)
               Assert.True(main.Visible)
               Assert.Equal("DEMO", Decrypt(getStammInfo("Company")))
               Assert.Equal("Ticket Verwaltung", main.lTitel.Text)
               Assert.NotNull(main.gridMain.DataSource)
               ' licence info from the menu
               main.mnuLizenz.PerformClick()
               Dim licence As frmLicence = Application.OpenForms.OfType(Of frmLicence).Single()
               Assert.Equal("Lizenziert für: DEMO", licence.lCompany.Text)
               licence.Close()
               CloseMain()
           End Sub)
    End Sub

    ' Rule: Beenden lists the opened database once, first, in recent.txt.
    <Fact>
    Public Sub BeendenListsTheDatabaseInRecentFiles()
        Ui(Sub()
               Dim db As String = NewDatabase()
               Dim main As frmMain = StartMain(db)
               main.mnuEnd.PerformClick()
               Dim lines() As String = File.ReadAllLines(appDataITM & "\recent.txt")
               Assert.Equal(db, lines(0))
               Assert.Single(lines, db)
               CloseMain()
           End Sub)
    End Sub

End Class
