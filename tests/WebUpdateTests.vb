''' <summary>
''' Checks the update step, both at start and from the maintenance window, against an update server
''' on port 2121 whose version is the first line of stubs/ftp/update.tb. A local WebUpdate/update.tb
''' holding that same version means no update at start. Otherwise, or when the maintenance window is
''' used, the update tool runs and the program ends, which AssertUpdateRan confirms from the files
''' left behind.
''' </summary>
Public Class WebUpdateTests
    Private Shared ReadOnly ServerVersion As String = File.ReadAllLines(Path.Combine(Folder, "../../../stubs/ftp/update.tb"))(0)

    <Fact>
    Public Sub Start_with_the_same_version_shows_it_in_the_title()
        If Stage() = "" Then
            Reset()
            WriteSettings(webUpdate:="127.0.0.1:2121")
            File.WriteAllText(Path.Combine(Folder, "WebUpdate/update.tb"), ServerVersion & vbCrLf)
            RunChild("run")
            ' With equal versions no update tool is placed in WebUpdate.
            Assert.False(File.Exists(Path.Combine(Folder, "WebUpdate/Web_Update.exe")))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Assert.StartsWith("SolteRa ver. " & ServerVersion & " ", main.Text)
    End Sub

    <Fact>
    Public Sub Start_with_a_newer_version_on_the_server_updates_and_ends()
        If Stage() = "" Then
            Reset()
            WriteSettings(webUpdate:="127.0.0.1:2121")
            ' Without the local update.tb the start updates and ends, so "still running" is never
            ' printed.
            Assert.DoesNotContain("still running", RunChild("run"))
            AssertUpdateRan()
            Return
        End If
        StartProgram()
        Console.WriteLine("still running")
    End Sub

    <Fact>
    Public Sub Start_goes_on_when_the_update_server_is_down()
        If Stage() = "" Then
            Reset()
            ' With the update server on port 1 the start must go on and still load the other
            ' settings.
            WriteSettings(webUpdate:="127.0.0.1:1")
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Assert.StartsWith("SolteRa ver. ", main.Text)
        Assert.Equal("127.0.0.1", main.Label_IP.Text)
    End Sub

    <Fact>
    Public Sub Maintenance_window_runs_the_update()
        If Stage() = "" Then
            Reset()
            WriteSettings(webUpdate:="127.0.0.1:2121")
            File.WriteAllText(Path.Combine(Folder, "WebUpdate/update.tb"), ServerVersion & vbCrLf)
            Assert.DoesNotContain("still running", RunChild("run"))
            AssertUpdateRan()
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Dim license As License = SolteRa.My.MyProject.Forms.License
        ' The maintenance password of stubs/README.md, typed a key at a time.
        For Each key As Char In "maint-0f2cb54d"
            license.TextBox1.Text &= key
        Next
        Dim window As WebUpdate = SolteRa.My.MyProject.Forms.WebUpdate
        Assert.True(window.Visible)
        Click(window.Btn_Update)
        Pump(3000)
        Console.WriteLine("still running")
    End Sub

    Private Shared Sub AssertUpdateRan()
        Assert.True(File.Exists(Path.Combine(Folder, "WebUpdate/update.exe")))
        ' The file must hold a path inside Folder; backslashes are turned into slashes before that
        ' check, so a Windows-style path also matches.
        Dim ran As String = Path.Combine(Folder, "WebUpdate/web_update_ran.txt")
        Dim until As Date = Now.AddSeconds(20)
        ' Polls every 200 ms for at most 20 seconds; the loop ends without failing at the limit,
        ' leaving the read below to fail if the file never appeared.
        Do Until File.Exists(ran) OrElse Now > until
            Threading.Thread.Sleep(200)
        Loop
        ' The path of the running program (in a test, the test exe that runs the program's forms).
        Assert.StartsWith(Folder & "/", File.ReadAllText(ran).Trim().Replace("\", "/"))
    End Sub
End Class
