''' <summary>
''' Steps that end or restart the program start it as a process of its own under the test's display,
''' driven with xdotool as a user drives it.
''' </summary>
Public Class ProcessTests

    ' A search that meets a window closing on the way ends with BadWindow and finds nothing: it is
    ' asked again.
    Private Shared Function Xdo(ByVal args As String) As String
        Dim until As Date = Now.AddSeconds(20)
        Dim output As String
        Do
            Using p As Process = Process.Start(New ProcessStartInfo("timeout", "20 xdotool " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
                output = p.StandardOutput.ReadToEnd().Trim()
                p.WaitForExit()
            End Using
        Loop While output = "" AndAlso args.StartsWith("search") AndAlso Now < until
        Return output
    End Function

    ''' <summary>Clicks a point of the login window given in its designer's coordinates (client 478 x 365), scaled as Mono laid it out.</summary>
    Private Shared Sub ClickAt(ByVal win As String, ByVal x As Integer, ByVal y As Integer)
        Dim geometry() As String = Xdo("getwindowgeometry --shell " & win).Split(CChar(vbLf))
        Dim width As Integer = CInt(geometry.First(Function(l) l.StartsWith("WIDTH=")).Substring(6))
        Dim height As Integer = CInt(geometry.First(Function(l) l.StartsWith("HEIGHT=")).Substring(7))
        Xdo("mousemove --window " & win & " " & (x * width \ 478) & " " & (y * height \ 365) & " click 1")
    End Sub

    ''' <summary>Starts ITManager.exe in a folder of its own with its own registry (HOME), by its full path, which StopProgram looks for.</summary>
    Private Shared Function StartProgram(ByVal home As String) As Process
        Dim app As String = Path.Combine(home, "app")
        Directory.CreateDirectory(app)
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            IO.File.Copy(f, Path.Combine(app, Path.GetFileName(f)))
        Next
        Dim psi As New ProcessStartInfo("sh", "-c 'exec mono " & Path.Combine(app, "ITManager.exe") & " >/dev/null 2>&1'") With {.WorkingDirectory = app, .UseShellExecute = False}
        psi.EnvironmentVariables("HOME") = home
        Return Process.Start(psi)
    End Function

    Private Shared Sub StopProgram(ByVal home As String)
        Process.Start("pkill", "-f " & Path.Combine(home, "app")).WaitForExit()
    End Sub

    ' A new database (cAddDatabase) writes the embedded template to a chosen file, and the
    ' program starts again on it.
    <Fact>
    Public Sub NewDatabaseIsWrittenFromTheTemplateAndOpened()
        Dim home As String = Path.Combine(Path.GetTempPath, "itm-" & Guid.NewGuid.ToString("N"))
        Dim target As String = Path.Combine(home, "neu.mh")
        StartProgram(home)
        Try
            Dim win As String = Xdo("search --sync --onlyvisible --name ""Anmeldung IT-Manager""").Split(CChar(vbLf))(0)
            ClickAt(win, 90, 199) ' "Neue Datenbank...": group box at 7,80, button at 9,103
            Xdo("search --sync --onlyvisible --name ""Save As""")
            Xdo("type --delay 20 " & target)
            Xdo("key Return")
            Dim until As Date = Now.AddSeconds(20)
            While Now < until AndAlso Not IO.File.Exists(target)
                Threading.Thread.Sleep(200)
            End While
            Assert.True(IO.File.Exists(target))
            Xdo("search --sync --onlyvisible --name ""Anmeldung IT-Manager""")
            ' the program starts again on the new database, which it keeps in its registry
            until = Now.AddSeconds(20)
            Dim registry As String = ""
            While Now < until AndAlso Not registry.Contains(target)
                Threading.Thread.Sleep(200)
                registry = String.Join("", Directory.GetFiles(Path.Combine(home, ".mono"), "values.xml", SearchOption.AllDirectories).Select(Function(f) IO.File.ReadAllText(f)))
            End While
            Assert.Contains(target, registry)
        Finally
            StopProgram(home)
        End Try
        sDatabase = target
        Assert.Equal("LOCKED", Decrypt(getStammInfo("Company")))
    End Sub

    ' The start shows the login; Beenden ends the program.
    <Fact>
    Public Sub CancelAtLoginEndsTheProgram()
        Dim home As String = Path.Combine(Path.GetTempPath, "itm-" & Guid.NewGuid.ToString("N"))
        Dim program As Process = StartProgram(home)
        Try
            Dim win As String = Xdo("search --sync --onlyvisible --name ""Anmeldung IT-Manager""").Split(CChar(vbLf))(0)
            ClickAt(win, 421, 340) ' "Beenden" at 374,324
            Assert.True(program.WaitForExit(20000))
        Finally
            StopProgram(home)
        End Try
    End Sub

End Class
