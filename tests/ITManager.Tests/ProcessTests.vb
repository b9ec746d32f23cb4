''' <summary>
''' Jobs that end or restart the program run it as a process of its own under the test's display,
''' driven with xdotool as a user drives it.
''' </summary>
Public Class ProcessTests

    Private Shared Function Xdo(ByVal args As String) As String
        Using p As Process = Process.Start(New ProcessStartInfo("timeout", "20 xdotool " & args) With {.UseShellExecute = False, .RedirectStandardOutput = True})
            Dim output As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return output.Trim()
        End Using
    End Function

    ''' <summary>Starts ITManager.exe in a folder of its own with its own registry (HOME).</summary>
    Private Shared Function StartProgram(ByVal home As String) As Process
        Dim app As String = Path.Combine(home, "app")
        Directory.CreateDirectory(app)
        For Each f As String In Directory.GetFiles(AppDomain.CurrentDomain.BaseDirectory)
            IO.File.Copy(f, Path.Combine(app, Path.GetFileName(f)))
        Next
        Dim psi As New ProcessStartInfo("sh", "-c 'exec mono ITManager.exe >/dev/null 2>&1'") With {.WorkingDirectory = app, .UseShellExecute = False}
        psi.EnvironmentVariables("HOME") = home
        Return Process.Start(psi)
    End Function

    Private Shared Sub StopProgram(ByVal home As String)
        Process.Start("pkill", "-f " & Path.Combine(home, "app")).WaitForExit()
    End Sub

    ' Job: a new database (cAddDatabase) writes the embedded template to a chosen file, and the
    ' program starts again on it.
    <Fact>
    Public Sub NewDatabaseIsWrittenFromTheTemplateAndOpened()
        Dim home As String = Path.Combine(Path.GetTempPath, "itm-" & Guid.NewGuid.ToString("N"))
        Dim target As String = Path.Combine(home, "neu.mh")
        StartProgram(home)
        Try
            Dim win As String = Xdo("search --sync --onlyvisible --name ""Anmeldung IT-Manager""").Split(CChar(vbLf))(0)
            ' the button "Neue Datenbank..." (group box at 7,80, button at 9,103)
            Xdo("mousemove --window " & win & " 90 199 click 1")
            Xdo("search --sync --onlyvisible --name ""Save As""")
            Xdo("type --delay 20 " & target)
            Xdo("key Return")
            Dim until As Date = Now.AddSeconds(20)
            While Now < until AndAlso Not IO.File.Exists(target)
                Threading.Thread.Sleep(200)
            End While
            Assert.True(IO.File.Exists(target))
            Xdo("search --sync --onlyvisible --name ""Anmeldung IT-Manager""")
            ' the program started again on the new database
            Dim registry As String = IO.File.ReadAllText(Directory.GetFiles(Path.Combine(home, ".mono"), "values.xml", SearchOption.AllDirectories).First(Function(f) f.Contains("options")))
            Assert.Contains(target, registry)
        Finally
            StopProgram(home)
        End Try
        sDatabase = target
        Assert.Equal("LOCKED", Decrypt(getStammInfo("Company")))
    End Sub

End Class
