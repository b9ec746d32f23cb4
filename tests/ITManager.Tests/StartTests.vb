Public Class StartTests

    ' Start and log in. A new database from the template is locked; the demo activation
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

    ' A read-only field, such as the database path at the login, keeps its text: F1 adds no
    ' stamp, Delete takes nothing away, its own menu opens on a right click and offers no clearing.
    ' Key presses and clicks still reach the handlers of the form, and a file field offers Paste
    ' again once it may be edited.
    <Fact>
    Public Sub ReadOnlyFieldsKeepTheirText()
        Ui(Sub()
               NewDatabase()
               saveRegKey("sqldefaultdatabase", sDatabase)
               Dim login As New frmLogin
               login.Show()
               Dim host As New Form
               Dim file As New MHTextMulti With {.Text = "c:\tools\konsole.exe", .Text_ReadOnly = True}
               host.Controls.Add(file)
               host.Show()
               Dim send = Sub(field As TextBox, msg As Integer, wParam As IntPtr) GetType(TextBox).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(field, {Message.Create(field.Handle, msg, wParam, IntPtr.Zero)})
               For Each field As TextBox In {login.tDB, file}
                   Dim text As String = field.Text
                   Dim pressed As Boolean = False, clicked As Boolean = False
                   AddHandler field.KeyPress, Sub() pressed = True
                   AddHandler field.MouseDown, Sub() clicked = True
                   field.SelectAll()
                   For Each key As Keys In {Keys.F1, Keys.Delete}
                       send(field, &H100, New IntPtr(key))
                   Next
                   ' Mono's own menu of a text box, which would take the right click, is gone
                   Assert.Null(GetType(Control).GetField("context_menu", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(field))
                   send(field, &H7B, field.Handle)
                   Assert.True(field.ContextMenuStrip.Visible)
                   field.ContextMenuStrip.Close()
                   ServiceTests.Raise(field, "OnKeyPress", New KeyPressEventArgs("x"c))
                   ServiceTests.Raise(field, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
                   Assert.Equal(text, field.Text)
                   Assert.True(pressed)
                   Assert.True(clicked)
               Next
               Assert.False(login.tDB.mnuClear.Enabled)
               Assert.False(file.mnuPaste.Enabled)
               file.Text_ReadOnly = False
               ServiceTests.Raise(file, "OnMouseDown", New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0))
               Assert.True(file.mnuPaste.Enabled)
               host.Dispose()
               login.Dispose()
           End Sub)
    End Sub

    ' Beenden lists the opened database once, first, in recent.txt.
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
