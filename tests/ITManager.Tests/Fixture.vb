Imports System.Threading

''' <summary>
''' Runs test steps on one UI thread with its own message loop, and gives each test a fresh copy of
''' the template database with its own document folder.
''' </summary>
Public Module Fixture
    Private host As Form
    Private ReadOnly ready As New ManualResetEvent(False)

    Public Sub Ui(ByVal action As Action)
        If host Is Nothing Then
            Dim t As New Thread(Sub()
                                    host = New Form
                                    Dim h As IntPtr = host.Handle
                                    ready.Set()
                                    Application.Run()
                                End Sub)
            t.IsBackground = True
            t.SetApartmentState(ApartmentState.STA)
            t.Start()
            ready.WaitOne()
            ' the loop ends before the runtime shuts down: a UI thread aborted at the shutdown
            ' runs Windows Forms code beside the finalizers of every object left
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub()
                                                                host.BeginInvoke(Sub() Application.ExitThread())
                                                                t.Join(10000)
                                                            End Sub
        End If
        Dim failure As Exception = Nothing
        host.Invoke(Sub()
                        Try
                            action()
                        Catch ex As Exception
                            failure = ex
                        End Try
                        ' the step's garbage is finalized while this thread waits: Mono's finalizers
                        ' of forms and combo boxes lay out controls, which beside this thread's
                        ' own drawing can crash libgdiplus
                        GC.Collect()
                        GC.WaitForPendingFinalizers()
                    End Sub)
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>A copy of the embedded template beside an empty document folder; the program uses both.</summary>
    Public Function NewDatabase() As String
        Dim dir As String = Path.Combine(Path.GetTempPath, "itm-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(dir)
        Dim file As String = Path.Combine(dir, "test.mh")
        Using r As Stream = GetType(frmLogin).Assembly.GetManifestResourceStream("ITManager.mhitmanager.mh"), w As Stream = IO.File.Create(file)
            r.CopyTo(w)
        End Using
        modSys.sDatabase = file
        modSys.mhs.DocPath = Path.Combine(dir, "docs")
        modSys.mhs.saveData2DB("DocPath", modSys.mhs.DocPath)
        ' the database is as new as the program (under the test runner the entry assembly,
        ' whose version My.Application.Info reports, is the runner)
        modSys.mhs.saveData2DB("Database", Global.ITManager.My.MyProject.Application.Info.Version.ToString)
        Return file
    End Function

    ''' <summary>Lets pending messages (Shown, timers, refreshes) run.</summary>
    Public Sub Pump(Optional ByVal ms As Integer = 200)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Thread.Sleep(10)
        Loop While Now < until
    End Sub

    ''' <summary>
    ''' Starts the main window as the program does (frmMain shows frmLogin first) on the given
    ''' database file, logging in with the password; a locked database is activated as a demo on
    ''' the way, through frmLicence as a user does it. The update check at the start is off
    ''' unless asked for (frmOnlineUpdate's checkbox).
    ''' </summary>
    Public Function StartMain(ByVal database As String, Optional ByVal password As String = "", Optional ByVal checkUpdate As Boolean = False) As frmMain
        Global.ITManager.My.MyProject.Forms.frmMain = Nothing
        modSys.saveRegKey("sqldefaultdatabase", database)
        modSys.saveRegKey("checkonlineupdate", If(checkUpdate, "1", "0"))
        Dim main As frmMain = Global.ITManager.My.MyProject.Forms.frmMain
        Using d As New Dialogs
            d.Handle(Of frmLogin)(Sub(login)
                         login.tPass.Text = password
                         login.cOK.PerformClick()
                         If Not loginState Then login.cOK.PerformClick()
                     End Sub)
            d.Handle(Of frmLicence)(Sub(licence)
                         licence.rb2.Checked = True
                         licence.cmdOK.PerformClick()
                     End Sub)
            main.Show()
            Pump()
        End Using
        Return main
    End Function

    Public Sub CloseMain()
        Global.ITManager.My.MyProject.Forms.frmMain = Nothing
    End Sub
End Module
