''' <summary>
''' Drives the main configuration form across separate runs of the program. Each test checks
''' Stage(): with an empty stage it prepares the folder and calls RunChild with a stage name, and it
''' can inspect the text RunChild returns; the named stages start the program and click through its
''' forms. The first test chains three such runs, so the option2.xml written by one run is what the
''' next start reads. Dialog answers are queued with Answer before the click that brings up the
''' dialog.
''' </summary>
Public Class MainConfigTests
    <Fact>
    Public Sub Main_settings_are_saved_and_read_at_the_next_start()
        Select Case Stage()
            Case ""
                Reset()
                Assert.Contains("MsgBox: Config data saved. Restart program", RunChild("save"))
                ' The IP typed in the save stage must appear in the written file.
                Assert.Contains("<Lynk_Server>127.0.0.1</Lynk_Server>", ReadFile("option2.xml"))
                ' The load stage makes its assertions inside the child, and its output is not
                ' examined here.
                RunChild("load")
                ' A PMS time that is no number stops loading, and the file can still be saved over.
                File.WriteAllText(Path.Combine(Folder, "option2.xml"), ReadFile("option2.xml").Replace(">45<", ">abc<"))
                ' The resave stage saves without touching any field, so the written Check_PMS_Time
                ' is whatever the form held when loading stopped: 60, not the 45 that was
                ' replaced.
                Assert.Contains("MsgBox: Config data saved. Restart program", RunChild("resave"))
                Assert.Contains("<Check_PMS_Time>60</Check_PMS_Time>", ReadFile("option2.xml"))
            Case "save"
                StartProgram()
                ' Forms are reached through the default instances of My.Forms, so this is the same
                ' window the program shows.
                Dim config As Main_Config = SolteRa.My.MyProject.Forms.Main_Config
                config.TxT_Config_Server.Text = "127.0.0.1"
                config.TxT_porta.Text = "8080"
                config.Cbo_Samsung_System.Text = "Lynk Reach 4 IP"
                config.Combo_Lingua.Text = "English"
                config.TxT_Config_Web_Update.Text = "127.0.0.1:1"
                ' In the load stage, 45 comes back as a Timer_PMS interval of 45000, so the saved
                ' value is in seconds and the timer runs in milliseconds.
                config.Time_PMS.Value = 45
                config.CheckBox1.Checked = True
                ' The answer is queued before the click because saving shows the "Config data
                ' saved" message box that the parent looks for.
                Answer("OK")
                Click(config.Btn_Salva)
                Pump(5000)
                ' Printed only if execution gets past the five-second pump; the parent does not
                ' check for it.
                Console.WriteLine("not ended")
            Case "load"
                Dim main As Start_Form = StartProgram()
                Assert.Equal("127.0.0.1", main.Label_IP.Text)
                Assert.Equal(45000, main.Timer_PMS.Interval)
                Assert.True(SolteRa.Module1.Logging_To_File)
                Assert.Equal("License Detail", SolteRa.My.MyProject.Forms.License.Text)
                ' ToolStripButton5 opens Main_Config again, and its controls must show the loaded
                ' values.
                Click(main.ToolStripButton5)
                Dim config As Main_Config = SolteRa.My.MyProject.Forms.Main_Config
                Assert.Equal("8080", config.TxT_porta.Text)
                ' Time_PMS.Value is compared as a Decimal, hence 45D.
                Assert.Equal(45D, config.Time_PMS.Value)
                Assert.True(config.CheckBox1.Checked)
                Assert.Equal("Main Configuration", config.Text)
            Case "resave"
                Click(StartProgram().ToolStripButton5)
                Answer("OK")
                Click(SolteRa.My.MyProject.Forms.Main_Config.Btn_Salva)
                Pump(5000)
                Console.WriteLine("not ended")
        End Select
    End Sub

    <Fact>
    Public Sub Each_empty_setting_gives_its_message_and_nothing_is_written()
        ' After Reset no option2.xml exists, so any file found later would have been written by
        ' the save button.
        If Stage() = "" Then
            Reset()
            RunChild("run")
            Return
        End If
        StartProgram()
        Dim config As Main_Config = SolteRa.My.MyProject.Forms.Main_Config
        ' Cleared so that all five checks start empty; the list fills the fields in the order the
        ' form tests them.
        config.TxT_Config_Web_Update.Text = ""
        Dim steps As New List(Of Tuple(Of Action, String)) From {
            Tuple.Create(Of Action, String)(Sub() config.TxT_Config_Server.Text = "127.0.0.1", "Please set Server IP Address"),
            Tuple.Create(Of Action, String)(Sub() config.TxT_porta.Text = "8080", "Please set Server TCP Server port"),
            Tuple.Create(Of Action, String)(Sub() config.Cbo_Samsung_System.Text = "Lynk Reach 4 RF", "Please set Samsung Solution"),
            Tuple.Create(Of Action, String)(Sub() config.Combo_Lingua.Text = "Italiano", "Please set Language for Software"),
            Tuple.Create(Of Action, String)(Sub() config.TxT_Config_Web_Update.Text = "127.0.0.1:1", "Please set Server for web-update")}
        ' Each pass clicks save while this step's field is still empty. The first pass reports the
        ' server IP, then the step fills it so the next pass reaches the port, and so on. After
        ' the fifth fill the loop ends without another click, so no file is ever written.
        For Each [step] In steps
            Click(config.Btn_Salva)
            Assert.Equal([step].Item2, config.Label_Error.Text)
            ' No partial save happens while any field is empty.
            Assert.False(File.Exists(Path.Combine(Folder, "option2.xml")))
            [step].Item1.Invoke()
        Next
    End Sub

    <Fact>
    Public Sub Service_is_installed_followed_and_removed_through_nssm()
        If Stage() = "" Then
            Reset()
            RunChild("run")
            Return
        End If
        StartProgram()
        Dim config As Main_Config = SolteRa.My.MyProject.Forms.Main_Config
        ' After Reset no service is registered, so the form starts from the not-installed label.
        Assert.Equal("Service not installed", config.Label_Service.Text)
        ' When the install prompt is answered No, nothing changes.
        Answer("No")
        Click(config.Service_OFF)
        Assert.Equal("Service not installed", config.Label_Service.Text)
        Answer("Yes")
        Click(config.Service_OFF)
        Assert.Equal("Service installed and running....", config.Label_Service.Text)
        ' nssm.services holds the registration as pipe-separated fields; these two checks find the
        ' program's name and the auto-start, running state.
        Assert.Contains("SolteRa|", ReadFile("nssm.services"))
        Assert.Contains("|SERVICE_AUTO_START|Running", ReadFile("nssm.services"))
        ' A change made outside the form shows at the next Timer_Service tick.
        Process.Start(New ProcessStartInfo("mono", "nssm.exe stop SolteRa") With {.UseShellExecute = False, .WorkingDirectory = Folder}).WaitForExit()
        Raise(config, "Timer_Service_Tick")
        Assert.Equal("Service installed but STOPPED", config.Label_Service.Text)
        ' Service_ON removes the registration: the label goes back and the program's entry leaves
        ' nssm.services.
        Click(config.Service_ON)
        Assert.Equal("Service not installed", config.Label_Service.Text)
        Assert.DoesNotContain("SolteRa|", ReadFile("nssm.services"))
    End Sub

    <Fact>
    Public Sub Help_picture_opens_the_help_pop_up()
        If Stage() = "" Then
            Reset()
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Click(SolteRa.My.MyProject.Forms.Main_Config.Picture_Help)
        ' Pop_up_Help counts only when it is a visible MDI child of the main window.
        Assert.Contains("Pop_up_Help", main.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Name))
    End Sub

    <Fact>
    Public Sub Exit_ends_the_program()
        If Stage() = "" Then
            Reset()
            ' Settings are written so the program starts fully configured, not on the
            ' configuration-only screen StartTests shows.
            WriteSettings()
            Assert.DoesNotContain("still running", RunChild("run"))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Click(main.ToolStripButton1)
        ' Reached only if the click did not end the process; the parent asserts that this text is
        ' absent.
        Console.WriteLine("still running")
    End Sub
End Class
