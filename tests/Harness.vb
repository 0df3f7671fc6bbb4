Imports System.Reflection
Imports System.Runtime.CompilerServices

' Each test runs the program's forms in a child process of this exe (SolteRa.exe's jobs end with
' End, and Start_Form loads once a process). This exe's folder is the program folder: SolteRa.exe
' and its data are copied beside it. A test calls Stage(): in the xunit process it is "", in a
' child it is the stage name that RunChild passed.
Public Module Harness
    Public ReadOnly Folder As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
    Public ReadOnly Messages As New List(Of String)
    Private Registry As String

    Function Main(args As String()) As Integer
        If args.Length < 3 OrElse args(0) <> "--child" Then Return 2
        Dim method As MethodInfo = GetType(Harness).Assembly.GetType(args(1)).GetMethod(args(2))
        Try
            method.Invoke(Activator.CreateInstance(method.DeclaringType), Nothing)
        Catch ex As TargetInvocationException
            Console.WriteLine("FAILED: " & ex.InnerException.ToString())
            Environment.Exit(1)
        End Try
        ' Exit, not Return: the program's worker threads would keep the process alive.
        Environment.Exit(0)
        Return 0
    End Function

    Function Stage() As String
        Return If(Environment.GetEnvironmentVariable("SOLTERA_TEST_STAGE"), "")
    End Function

    ' Clears what earlier tests left in the program folder and gives this test its own registry.
    Sub Reset()
        For Each name As String In {"option2.xml", "option_pms.xml", "option_rooms.inf", "hil.dll", "unlock_license.xml",
                                    "nssm.services", "breackpoint.txt", "out_file.txt", "export.txt", "rooms.txt",
                                    "WebUpdate/test.tb", "WebUpdate/update.exe", "WebUpdate/Web_Update.exe", "WebUpdate/web_update_ran.txt"}
            File.Delete(Path.Combine(Folder, name))
        Next
        For Each log As String In Directory.GetFiles(Folder, "*.log")
            File.Delete(log)
        Next
        For Each name As String In {"WebUpdate/languages.xml", "WebUpdate/update.tb"}
            File.Copy(Path.Combine(Folder, "../../../src", name), Path.Combine(Folder, name), True)
        Next
        Registry = Path.Combine(Path.GetTempPath(), "soltera-registry-" & Guid.NewGuid().ToString("N"))
    End Sub

    ' Runs the calling test again in a child process at the given stage; returns its output.
    Function RunChild(stageName As String, Optional expectExit As Integer = 0, <CallerMemberName> Optional test As String = "",
                      Optional testClass As Type = Nothing) As String
        testClass = If(testClass, New StackTrace().GetFrame(1).GetMethod().DeclaringType)
        Dim start As New ProcessStartInfo("mono", """" & Assembly.GetExecutingAssembly().Location & """ --child " & testClass.FullName & " " & test)
        start.UseShellExecute = False
        start.RedirectStandardOutput = True
        start.RedirectStandardError = True
        start.WorkingDirectory = Folder
        start.EnvironmentVariables("SOLTERA_TEST_STAGE") = stageName
        start.EnvironmentVariables("MONO_REGISTRY_PATH") = Registry
        Using child As Process = Process.Start(start)
            Dim errors = child.StandardError.ReadToEndAsync()
            Dim output As String = child.StandardOutput.ReadToEnd()
            If Not child.WaitForExit(180000) Then child.Kill()
            Assert.True(child.ExitCode = expectExit, test & "/" & stageName & " exited " & child.ExitCode & ":" & vbLf & output & errors.Result)
            Return output
        End Using
    End Function

    ' Writes the main settings as Main_Config does; the update server is down unless named.
    Sub WriteSettings(Optional language As String = "English", Optional system As String = "Lynk Reach 4 IP",
                      Optional webUpdate As String = "127.0.0.1:1", Optional logFile As String = "False", Optional port As String = "8080")
        File.WriteAllText(Path.Combine(Folder, "option2.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><Data><Lynk_Server>127.0.0.1</Lynk_Server><Port_Server>" & port & "</Port_Server>" &
            "<Server_Web_Update>" & webUpdate & "</Server_Web_Update><Samsung_System>" & system & "</Samsung_System>" &
            "<Language_App>" & language & "</Language_App><Check_PMS_Time>40</Check_PMS_Time><Log_File>" & logFile & "</Log_File></Data>")
    End Sub

    ' Writes the PMS settings as Config_PMS does, for the layouts that src/db_cfg.sql ships, with
    ' export.txt in the program folder as the PMS export file.
    Sub WritePmsSettings(Optional separated As Boolean = True, Optional deleteExport As Boolean = True)
        Dim s As String = SolteRa.Module1.SEP
        Dim checkIn As String = If(separated, "True|GI|;|2|3|True|4|True|5", "True|GI| |2|6|True|21|True|36")
        Dim message As String = If(separated, "True|XM|;|2|3", "True|XM| |2|6")
        File.WriteAllText(Path.Combine(Folder, "option_pms.xml"),
            "<?xml version=""1.0"" encoding=""utf-8""?><Data><File_Shared>" & Path.Combine(Folder, "export.txt") & "</File_Shared>" &
            "<File_Rooms>" & deleteExport & s & Path.Combine(Folder, "option_rooms.inf") & "</File_Rooms>" &
            "<PMS_Check_IN>" & checkIn.Replace("|", s) & "</PMS_Check_IN>" &
            "<PMS_Check_OUT>" & If(separated, "True|GO|;|2", "True|GO| |2").Replace("|", s) & "</PMS_Check_OUT>" &
            "<PMS_Send_MSG>" & message.Replace("|", s) & "</PMS_Send_MSG><Separator_TYPE>" & separated & "</Separator_TYPE></Data>")
    End Sub

    ' The trial days that the start shows after today's registration (DateDiff of Module1).
    Function TrialDays() As String
        Return CStr(DateDiff(DateInterval.Day, Now, Today.AddDays(16)))
    End Function

    ' Shows the main window as the program's start does and lets its load and first PMS run finish.
    Function StartProgram(Optional waitMs As Integer = 500) As Start_Form
        Dim main As Start_Form = SolteRa.My.MyProject.Forms.Start_Form
        main.Show()
        Pump(waitMs)
        Return main
    End Function

    ' Runs the message loop (worker threads Invoke onto it) for the given time or until done.
    Sub Pump(ms As Integer, Optional done As Func(Of Boolean) = Nothing)
        Dim until As Date = Now.AddMilliseconds(ms)
        Do While Now < until
            Application.DoEvents()
            If done IsNot Nothing AndAlso done() Then Exit Do
            Threading.Thread.Sleep(20)
        Loop
    End Sub

    ' Answers every message box with the button of that text, keeping each message in Messages.
    Private Reply As String
    Private Answering As Boolean
    Sub Answer(buttonText As String)
        Reply = buttonText
        If Answering Then Return
        Answering = True
        Dim timer As New Timer() With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each box As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not box.GetType().Name.Contains("MessageBox") Then Continue For
                    Dim text As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    Messages.Add(CStr(text.GetValue(box)))
                    Console.WriteLine("MsgBox: " & Messages.Last())
                    box.Controls.OfType(Of Button)().First(Function(b) b.Text = Reply).PerformClick()
                Next
            End Sub
        timer.Start()
    End Sub

    ' Clicks a control as a user does: PerformClick where there is one, else its Click event.
    Sub Click(target As Object)
        If TypeOf target Is Button Then
            DirectCast(target, Button).PerformClick()
        ElseIf TypeOf target Is ToolStripItem Then
            DirectCast(target, ToolStripItem).PerformClick()
        Else
            target.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
        End If
        Pump(200)
    End Sub

    ' Calls a form's private handler (timer ticks) with empty arguments.
    Sub Raise(form As Object, handler As String)
        form.GetType().GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form, {form, EventArgs.Empty})
        Pump(200)
    End Sub

    ' Registers this program as a user does (License at the first start), so the trial runs.
    Function Register() As String
        Reset()
        WriteSettings()
        Return RunChild("register", test:=NameOf(LicenseTests.Registration_stores_the_customer_and_starts_the_trial), testClass:=GetType(LicenseTests))
    End Function

    ' Asks the licence server stand-in (MariaDB, as root on this machine).
    Function Query(sql As String) As String
        Dim start As New ProcessStartInfo("mysql", "-N -B -e """ & sql & """") With {.UseShellExecute = False, .RedirectStandardOutput = True}
        Using mysql As Process = Process.Start(start)
            Dim output As String = mysql.StandardOutput.ReadToEnd().Trim()
            mysql.WaitForExit()
            Return output
        End Using
    End Function

    ' How many requests the TV server stand-in has printed so far.
    Function LynkRequests() As Integer
        Return File.ReadAllLines("/tmp/soltera-lynk.log").Length
    End Function

    ' The requests the TV server stand-in printed after the first `since`.
    Function NewLynkRequests(since As Integer) As String
        Return String.Join(vbLf, File.ReadAllLines("/tmp/soltera-lynk.log").Skip(since))
    End Function

    Function ReadFile(name As String) As String
        Return File.ReadAllText(Path.Combine(Folder, name))
    End Function
End Module
