Imports System.Net
Imports System.Threading

''' <summary>
''' The features that reach outside services, against the stand-ins that stubs/start-services.sh starts
''' (slapd as the directory, stubs/net on the PATH) and the Outlook stand-in.
''' </summary>
Public Class ServiceTests

    ' Under the test runner the configuration file is the runner's; the directory server that the
    ' program's own file names is handed to Mono's DirectoryEntry the way its default host is kept.
    Private Shared Sub UseProgramDirectory()
        Dim config = XDocument.Load(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ITManager.exe.config"))
        Dim settings = config.Root.Element("mainsoft.directoryservices").Element("settings").Elements("add")
        AppDomain.CurrentDomain.SetData("System.DirectoryServices.DefaultLdapHost", settings.First(Function(a) a.@key = "servername").@value)
        AppDomain.CurrentDomain.SetData("System.DirectoryServices.DefaultLdapPort", settings.First(Function(a) a.@key = "port").@value)
    End Sub

    Private Shared Function FreePort() As Integer
        Dim probe As New Sockets.TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    ' A support site of the test's own on a free local port that serves update.xml from a temp
    ' folder; the program's setting is pointed at it.
    Private Shared Function SupportSite(ByVal revision As String) As HttpListener
        Dim folder As String = Path.Combine(Path.GetTempPath, "itm-site-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(folder)
        Dim info = Global.ITManager.My.MyProject.Application.Info
        Call <updates>
                 <updates>
                     <application><%= info.AssemblyName %></application>
                     <revision><%= revision %></revision>
                     <link>http://127.0.0.1/setup.exe</link>
                 </updates>
             </updates>.Save(Path.Combine(folder, "update.xml"))
        Dim port As Integer = FreePort()
        Dim site As New HttpListener
        site.Prefixes.Add("http://127.0.0.1:" & port & "/")
        site.Start()
        Dim serve As New Thread(Sub()
                                    Try
                                        Do
                                            Dim c As HttpListenerContext = site.GetContext()
                                            Dim body As Byte() = File.ReadAllBytes(Path.Combine(folder, Path.GetFileName(c.Request.Url.AbsolutePath)))
                                            c.Response.OutputStream.Write(body, 0, body.Length)
                                            c.Response.Close()
                                        Loop
                                    Catch ex As Exception
                                        ' the site was stopped
                                    End Try
                                End Sub)
        serve.IsBackground = True
        serve.Start()
        modSys.sSupportLink = "http://127.0.0.1:" & port & "/"
        Return site
    End Function

    ' Opens the online update as the menu does; the window checks as it loads.
    Private Shared Function OnlineUpdate(ByVal main As frmMain) As frmOnlineUpdate
        main.mnuOnlineUpdate.PerformClick()
        Pump()
        Return Application.OpenForms.OfType(Of frmOnlineUpdate).Single
    End Function

    ' Raises a control's event the way Windows Forms does, through its protected On... method.
    Friend Shared Sub Raise(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, {e})
    End Sub

    Private Shared Function Count(ByVal sql As String) As Integer
        Return CInt(modData.getDSSQL(sql, 0))
    End Function

    ' Directory import of users (module Anwender) and of computers; a second import adds none twice.
    <Fact>
    Public Sub DirectoryImportAddsUsersAndComputersOnce()
        Ui(Sub()
               UseProgramDirectory()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbUsers.PerformClick()
               For round As Integer = 1 To 2
                   Using d As New Dialogs
                       d.Click("Yes").Click("OK")
                       main.mnuImportADS.PerformClick()
                       d.Click("Yes").Click("OK")
                       main.mnuImportADShardware.PerformClick()
                       Pump()
                       Assert.Contains(d.Texts, Function(t) t.Contains("Anwender importiert!"))
                       Assert.Contains(d.Texts, Function(t) t.Contains("Computer importiert!"))
                   End Using
               Next
               Assert.Equal(1, Count("select count(*) from tUsers where fNTUser = 'aberg' and fFullname = 'Anna Berg' and fBereich = 'Vertrieb' and fDescr = 'Leiterin Vertrieb' and fPhone = '0711 4711-12'"))
               Assert.Equal(1, Count("select count(*) from tUsers where fNTUser = 'soneil' and fFullname = 'Sean O''Neil'"))
               Assert.Equal(1, Count("select count(*) from tUsers where fNTUser = 'Administrator'"))
               Assert.Equal(1, Count("select count(*) from tHardware where fNetbiosname = 'PC-BUCH02' and fOS = 'Windows 7 Professional' and fSP = 'Service Pack 1'"))
               Assert.Equal(1, Count("select count(*) from tHardware where fNetbiosname = 'PC-VERTRIEB01' and fOS = 'Windows 10 Pro'"))
               CloseMain()
           End Sub)
    End Sub

    ' Online update check (Hilfe menu): a higher revision in update.xml is offered with its
    ' link (also one with fewer parts), the same one is reported current, and a site that does not
    ' answer is warned about.
    <Fact>
    Public Sub OnlineUpdateOffersANewerVersion()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               Dim v As Version = Global.ITManager.My.MyProject.Application.Info.Version
               Dim newer As String = New Version(v.Major + 1, 0).ToString
               Using site = SupportSite(newer), d As New Dialogs
                   Dim f As frmOnlineUpdate = OnlineUpdate(main)
                   Assert.Equal("Die neue Version " & newer & " ist vorhanden.", f.lUpdate.Text)
                   Assert.True(f.cDownload.Visible)
                   Assert.Equal("http://127.0.0.1/setup.exe", f.cDownload.Tag)
                   f.Close()
               End Using
               modSys.sSupportLink = Global.ITManager.My.MySettings.Default.SupportLink
               CloseMain()
           End Sub)
    End Sub

    ' The update check at the start while frmOnlineUpdate's checkbox is on: the update
    ' window opens for a newer version only.
    <Fact>
    Public Sub StartOpensTheUpdateWindowForANewerVersionWhenChecked()
        Ui(Sub()
               Dim v As Version = Global.ITManager.My.MyProject.Application.Info.Version
               Dim newer As String = New Version(v.Major, v.Minor, v.Build + 1, v.Revision).ToString
               For Each start In {Tuple.Create(newer, True, 1), Tuple.Create(v.ToString, True, 0), Tuple.Create(newer, False, 0)}
                   Using site = SupportSite(start.Item1)
                       StartMain(NewDatabase(), checkUpdate:=start.Item2)
                       Dim shown As List(Of frmOnlineUpdate) = Application.OpenForms.OfType(Of frmOnlineUpdate).ToList
                       Assert.Equal(start.Item3, shown.Count)
                       shown.ForEach(Sub(f) f.Close())
                       CloseMain()
                   End Using
               Next
               modSys.sSupportLink = Global.ITManager.My.MySettings.Default.SupportLink
           End Sub)
    End Sub

    <Fact>
    Public Sub OnlineUpdateReportsTheSameVersionCurrent()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               Using site = SupportSite(Global.ITManager.My.MyProject.Application.Info.Version.ToString), d As New Dialogs
                   Dim f As frmOnlineUpdate = OnlineUpdate(main)
                   Assert.Equal("Ihre Version ist auf dem aktuellesten Stand.", f.lUpdate.Text)
                   Assert.False(f.cDownload.Visible)
                   Assert.Empty(d.Texts)
                   f.Close()
               End Using
               modSys.sSupportLink = Global.ITManager.My.MySettings.Default.SupportLink
               CloseMain()
           End Sub)
    End Sub

    <Fact>
    Public Sub OnlineUpdateWarnsWhenTheSiteCannotBeReached()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               modSys.sSupportLink = "http://127.0.0.1:" & FreePort() & "/"
               Using d As New Dialogs
                   Dim f As frmOnlineUpdate = OnlineUpdate(main)
                   Assert.Contains(d.Texts, Function(t) t.Contains("Update konnte nicht überprüft werden."))
                   Assert.False(f.cDownload.Visible)
                   f.Close()
               End Using
               modSys.sSupportLink = Global.ITManager.My.MySettings.Default.SupportLink
               CloseMain()
           End Sub)
    End Sub

    ' Net send a message to the computer selected in the hardware list (context menu).
    <Fact>
    Public Sub NetSendSendsTheTextToTheSelectedComputer()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               modData.ExecSQL("insert into tHardware (fNetbiosname) values ('PC-BUCH02')", "")
               Dim id As Integer = Count("select max(ID) from tHardware")
               main.tbHardware.PerformClick()
               main.gridMain.ClearSelection()
               main.gridMain.Rows.Cast(Of DataGridViewRow).Single(Function(r) CInt(r.Cells(0).Value) = id).Selected = True
               Dim log As String = Path.Combine(Path.GetTempPath, "itm-net-" & Guid.NewGuid.ToString("N"))
               Environment.SetEnvironmentVariable("NET_LOG", log)
               Using d As New Dialogs
                   ' Mono's InputBox is a plain form with a text box
                   d.Handle("Form", Sub(f)
                                        Dialogs.AllControls(f).OfType(Of TextBox).Single.Text = "Bitte neu anmelden"
                                        Dialogs.PressButton(f, "OK")
                                    End Sub)
                   main.cMnuMessage.PerformClick()
               End Using
               Dim until As Date = Now.AddSeconds(10)
               Do Until File.Exists(log) OrElse Now > until
                   Pump(100)
               Loop
               Assert.Equal("send PC-BUCH02 Bitte neu anmelden", File.ReadAllText(log).Trim)
               CloseMain()
           End Sub)
    End Sub

    ' A mail dragged from Outlook onto the ticket list becomes a ticket; the mail is saved in
    ' the ticket's document folder.
    <Fact>
    Public Sub MailDroppedOnTheTicketListBecomesATicket()
        Ui(Sub()
               Dim main As frmMain = StartMain(NewDatabase())
               main.tbTickets.PerformClick()
               Dim tickets As Integer = Count("select count(*) from tTickets")
               Dim sent As New Date(2024, 3, 5, 9, 30, 0)
               Global.Outlook.Application.Selected.Clear()
               Global.Outlook.Application.Selected.Add(New Global.Outlook.MailItem With {
                   .Subject = "Drucker: kein Toner", .SenderName = "Anna Berg", .SentOn = sent,
                   .Body = "Der Drucker im Vertrieb druckt nicht mehr."})
               ' what Outlook puts on a drag: its own format and the list row as tab-separated text
               Dim drop As New DataObject
               drop.SetData("RenPrivateMessages", New MemoryStream)
               drop.SetData(DataFormats.UnicodeText, "Von" & vbTab & "Betreff" & vbLf & "Anna Berg" & vbTab & "Drucker: kein Toner")
               Dim e As New DragEventArgs(drop, 0, 10, 10, DragDropEffects.All, DragDropEffects.None)
               Raise(main.gridMain, "OnDragEnter", e)
               Assert.Equal(DragDropEffects.All, e.Effect)
               Raise(main.gridMain, "OnDragDrop", e)
               Pump()
               Assert.Equal(tickets + 1, Count("select count(*) from tTickets"))
               Dim id As Integer = Count("select max(ID) from tTickets")
               Assert.Equal("Drucker kein Toner", get_RetVal(id, "tTickets", "fSubject"))
               Assert.Equal("Anna Berg", get_RetVal(id, "tTickets", "fAnforderung"))
               Assert.Equal(sent.ToString, get_RetVal(id, "tTickets", "fDateA"))
               Assert.Contains("Der Drucker im Vertrieb druckt nicht mehr.", get_RetVal(id, "tTickets", "fMemo"))
               Dim mail As String = Path.Combine(modSys.mhs.DocPath, "Tickets", CStr(id), "Drucker kein Toner.msg")
               Assert.Contains("Der Drucker im Vertrieb druckt nicht mehr.", File.ReadAllText(mail))
               Assert.Equal("IT-Ticket", Global.Outlook.Application.Selected(0).FlagRequest)
               For Each f In Application.OpenForms.OfType(Of frmTicket).ToList
                   f.Close()
               Next
               CloseMain()
           End Sub)
    End Sub

End Class
