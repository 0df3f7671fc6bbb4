''' <summary>
''' Checks the timed PMS run, which reads export.txt from the program folder and sends each line to
''' the TV server as a check-in, check-out or message. The empty stage calls Register, writes the
''' settings and the export, and runs the child. It then inspects the files left behind and the
''' requests recorded since a count taken beforehand. The child stage waits on the main window's log
''' for the lines of the first run. A second run is forced by raising Timer_PMS_Tick once Timer_PMS
''' is enabled again.
''' </summary>
Public Class PmsLinkTests
    ' Starts the program and waits until the first PMS run has logged the given line.
    Private Shared Function RunFirstCheck(lastLine As String) As Start_Form
        Dim main As Start_Form = StartProgram()
        ' The limit of 40000 equals the Timer_PMS interval that default settings give (see
        ' StartTests), so the wait still covers a run that starts after one full interval.
        Pump(40000, Function() main.TxT_log.Text.Contains(lastLine))
        Return main
    End Function

    <Fact>
    Public Sub Separated_export_is_sent_to_the_TV_server_and_deleted()
        If Stage() = "" Then
            Register()
            WritePmsSettings(separated:=True)
            ' Semicolon-separated records: GI;room;first;last;language checks a guest in, GO;room
            ' checks out, and XM;room;text sends a message.
            File.WriteAllLines(Path.Combine(Folder, "export.txt"), {"GI;101;Mario;Rossi;GER", "GO;109", "XM;101;Welcome"})
            ' NewLynkRequests(since) skips requests made before this count, so only this run's
            ' requests are searched.
            Dim since As Integer = LynkRequests()
            RunChild("run")
            Assert.False(File.Exists(Path.Combine(Folder, "export.txt")))
            Assert.Contains("POST /openapi/multicheckin room=101 guest={""1"":{""name"":""Mario Rossi:", NewLynkRequests(since))
            ' The export's GER reaches the server as language=DEU, and a check-in from the export
            ' does not power the TV on, unlike the Rooms window, which sends poweron=True.
            Assert.Contains("language=DEU poweron=False", NewLynkRequests(since))
            Return
        End If
        Dim log As String = RunFirstCheck("Send Message to Room:101").TxT_log.Text
        Assert.Contains("Send ACK to Server - Result from server: Success", log)
        Assert.Contains("Send Check-IN Mario Rossi Room:101 GER - Result from server: Success", log)
        ' Room 109 was never checked in, so the server answers Room unoccupied and the run goes on
        ' to the message line.
        Assert.Contains("Send Check-OUT soft Room:109 - Result from server: Room unoccupied", log)
        Assert.Contains("Send Message to Room:101 - Result from server: Success", log)
    End Sub

    <Fact>
    Public Sub Fixed_length_export_is_sent_to_the_TV_server()
        If Stage() = "" Then
            Register()
            WritePmsSettings(separated:=False)
            ' Fixed-width records: a two-letter code, a three-digit room and a space, then first
            ' and last name each padded to 15 characters, then the language. The log shows the
            ' names trimmed.
            File.WriteAllLines(Path.Combine(Folder, "export.txt"), {"GI201 Anna           Bianchi        ITA", "XM201 Good morning", "GO201"})
            RunChild("run")
            Return
        End If
        ' Waits for the last record, the check-out, so the earlier two are already logged.
        Dim log As String = RunFirstCheck("Send Check-OUT soft Room:201").TxT_log.Text
        Assert.Contains("Send Check-IN Anna Bianchi Room:201 ITA - Result from server: Success", log)
        Assert.Contains("Send Message to Room:201 - Result from server: Success", log)
        Assert.Contains("Send Check-OUT soft Room:201 - Result from server: Success", log)
    End Sub

    <Fact>
    Public Sub Kept_export_sends_only_the_lines_after_the_marker_and_skips_bad_ones()
        If Stage() = "" Then
            Register()
            ' With deleteExport False the export stays, and breackpoint.txt marks the last line
            ' already sent.
            WritePmsSettings(separated:=True, deleteExport:=False)
            ' Only the lines after GO;105 count. GI;107 lacks a name and language and is skipped,
            ' XM;106;Hi is sent, and the final empty line is ignored. Afterwards the marker holds
            ' XM;106;Hi, the last non-empty line.
            File.WriteAllLines(Path.Combine(Folder, "export.txt"), {"GI;105;Anna;Bianchi;ITA", "GO;105", "GI;107", "XM;106;Hi", ""})
            File.WriteAllText(Path.Combine(Folder, "breackpoint.txt"), "GO;105" & vbCrLf)
            Dim since As Integer = LynkRequests()
            RunChild("run")
            Assert.True(File.Exists(Path.Combine(Folder, "export.txt")))
            Assert.Equal("XM;106;Hi", ReadFile("breackpoint.txt").Trim())
            Assert.DoesNotContain("room=105", NewLynkRequests(since))
            Assert.DoesNotContain("room=107", NewLynkRequests(since))
            Return
        End If
        Dim main As Start_Form = RunFirstCheck("Send Message to Room:106")
        Assert.Contains("Send Message to Room:106 - Result from server: Room unoccupied", main.TxT_log.Text)
        ' GI;105 lies before the marker and GI;107 is skipped, so no check-in is logged.
        Assert.DoesNotContain("Check-IN", main.TxT_log.Text)
        ' out_file.txt receives exactly the lines after the marker, the skipped GI;107 included
        ' and the empty line left out.
        Assert.Equal({"GI;107", "XM;106;Hi"}, File.ReadAllLines(Path.Combine(Folder, "out_file.txt")))
        ' A run with no line after the marker sends nothing and logs no error.
        Pump(20000, Function() main.Timer_PMS.Enabled)
        Dim idleSince As Integer = LynkRequests()
        Dim logSince As Integer = main.TxT_log.TextLength
        Raise(main, "Timer_PMS_Tick")
        Pump(20000, Function() main.Timer_PMS.Enabled)
        ' room=1 matches every room used here (101 to 109), so any resend of an old line would
        ' show.
        Assert.DoesNotContain("room=1", NewLynkRequests(idleSince))
        ' Only the log text written after logSince is searched.
        Assert.DoesNotContain("Error:", main.TxT_log.Text.Substring(logSince))
    End Sub

    <Fact>
    Public Sub Locked_export_is_logged_and_read_at_the_next_run()
        If Stage() = "" Then
            Register()
            WritePmsSettings()
            File.WriteAllLines(Path.Combine(Folder, "export.txt"), {"GO;103"})
            RunChild("run")
            Assert.False(File.Exists(Path.Combine(Folder, "export.txt")))
            Return
        End If
        Dim main As Start_Form
        ' FileShare.None keeps the program from opening export.txt while this stream is open, so
        ' the first run can only log an error.
        Using pms As New FileStream(Path.Combine(Folder, "export.txt"), FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            main = RunFirstCheck("Error: ")
            Pump(500)
            ' The timer stays enabled after the failed read, so a later run is still scheduled.
            Assert.True(main.Timer_PMS.Enabled)
        End Using
        ' The lock was released at End Using, so this run reads the file; the parent then finds it
        ' deleted.
        Raise(main, "Timer_PMS_Tick")
        Pump(20000, Function() main.TxT_log.Text.Contains("Send Check-OUT soft Room:103"))
        Assert.Contains("Send Check-OUT soft Room:103", main.TxT_log.Text)
    End Sub

    <Fact>
    Public Sub Server_down_leaves_the_export_untouched()
        If Stage() = "" Then
            Register()
            ' With the server port set to 1 the first run logs an error, and the parent finds
            ' GO;102 still in the export.
            WriteSettings(port:="1")
            WritePmsSettings()
            File.WriteAllLines(Path.Combine(Folder, "export.txt"), {"GO;102"})
            RunChild("run")
            Assert.Equal("GO;102", ReadFile("export.txt").Trim())
            Return
        End If
        Dim main As Start_Form = RunFirstCheck("Error: ")
        Pump(500)
        ' A failed send shows the disconnected picture and hides the connected one.
        Assert.True(main.Picture_Disconnesso.Visible)
        Assert.False(main.Picture_Connesso.Visible)
    End Sub

    <Fact>
    Public Sub Log_panel_shows_and_hides_and_is_written_to_a_dated_file()
        If Stage() = "" Then
            Register()
            ' With logFile True the log is also written to a file in the folder named by day,
            ' month and four-digit year, as dd-MM-yyyy.log.
            WriteSettings(logFile:="True")
            WritePmsSettings()
            RunChild("run")
            Assert.Contains("Send ACK to Server - Result from server: Success", ReadFile(Format(Now, "dd-MM-yyyy") & ".log"))
            Return
        End If
        Dim main As Start_Form = RunFirstCheck("Send ACK to Server")
        ' PictureBox1 hides the log panel, and ToolStripButton4 shows it again.
        Click(main.PictureBox1)
        Assert.False(main.Panel_log.Visible)
        Click(main.ToolStripButton4)
        Assert.True(main.Panel_log.Visible)
        Raise(main, "Timer_log_Tick")
        ' After the tick Log_Text is empty, and the parent finds the ACK line in the dated file.
        Assert.Equal("", SolteRa.Module1.Log_Text)
    End Sub
End Class
