''' <summary>
''' Drives the registration and licence windows in child processes, and checks the results in the
''' licence database, hil.dll, the mail log and the main window. Register() resets the folder and
''' runs the "register" stage of the first test, which stores a customer and starts the trial. Most
''' later tests build on it and then read that state back in a "run" child. Message boxes are
''' answered by Answer, whose timer prints each text as "MsgBox: ...". RunChild returns that output,
''' so the parent can assert on it.
''' </summary>
Public Class LicenseTests
    ''' <summary>
    ''' Every field but the email is filled, so the refusal test can vary only the address.
    ''' </summary>
    Private Shared Sub FillRegistration(license As License, email As String)
        license.First_name.Text = "Mario"
        license.Last_Name.Text = "Rossi"
        license.Company_Name.Text = "Hotel Test"
        license.CmbCountry.Text = "Italy"
        license.email_Company.Text = email
        license.Number_Rooms.Value = 40
    End Sub

    <Fact>
    Public Sub Registration_stores_the_customer_and_starts_the_trial()
        Select Case Stage()
            Case ""
                ' Register runs this same test at stage "register". Its output must carry the
                ' saved-data box text that Answer printed.
                Assert.Contains("MsgBox: Config data saved. Restart program", Register())
                ' The newest customer row, printed by mysql -N -B as tab-separated columns, holds
                ' the company and the 40 rooms entered.
                Assert.Equal("Hotel Test" & vbTab & "40", Query("SELECT customer_company, rooms_request FROM soltera_licenze.customers ORDER BY id DESC LIMIT 1"))
                Assert.Contains("<NF>", ReadFile("hil.dll"))
                Assert.Contains("New registration SolteRa", File.ReadAllText("/tmp/soltera-smtp.log"))
                RunChild("trial")
            Case "register"
                StartProgram()
                Dim license As License = SolteRa.My.MyProject.Forms.License
                Assert.True(license.Visible)
                FillRegistration(license, "front.desk@hotel-test.example")
                ' The answering timer must already be running when the click opens a box.
                Answer("OK")
                Click(license.Invia)
                ' The registration is expected to end the process during this wait; the line below
                ' is printed only if it does not.
                Pump(20000)
                Console.WriteLine("not ended")
            ' A fresh process reads the stored registration, so the main window shows the trial
            ' and the license window stays hidden.
            Case "trial"
                Dim main As Start_Form = StartProgram()
                Assert.Equal(TrialDays(), main.Label_d.Text)
                Assert.True(main.Label_trial.Visible)
                Assert.False(SolteRa.My.MyProject.Forms.License.Visible)
        End Select
    End Sub

    <Fact>
    Public Sub Registration_with_missing_data_or_a_bad_email_is_refused()
        If Stage() = "" Then
            Reset()
            WriteSettings()
            Dim output As String = RunChild("run")
            Assert.Contains("MsgBox: Data missing", output)
            Assert.Contains("MsgBox: Please insert a valid email address", output)
            ' Reset deleted hil.dll, so reading it here shows the child's start wrote one, and a
            ' refused registration must leave no <NF> in it.
            Assert.DoesNotContain("<NF>", ReadFile("hil.dll"))
            Return
        End If
        StartProgram()
        Dim license As License = SolteRa.My.MyProject.Forms.License
        ' An empty address gives "Data missing"; the malformed one below gives the email message
        ' instead.
        FillRegistration(license, "")
        Answer("OK")
        Click(license.Invia)
        license.email_Company.Text = "not-an-address"
        Click(license.Invia)
    End Sub

    <Fact>
    Public Sub Licence_view_shows_the_stored_registration()
        If Stage() = "" Then
            Register()
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Click(main.ToolStripButton2)
        Dim license As License = SolteRa.My.MyProject.Forms.License
        Assert.Equal("Mario", license.First_name.Text)
        Assert.Equal("Hotel Test", license.Company_Name.Text)
        Assert.Equal("Italy", license.CmbCountry.Text)
        Assert.Equal("front.desk@hotel-test.example", license.email_Company.Text)
        Assert.Equal(40D, license.Number_Rooms.Value)
        ' The shown personal code matches the original-code field and is not empty.
        Assert.Equal(license.TxT_Personalcode_Ori.Text, license.TxT_personal_Code.Text)
        Assert.NotEqual("", license.TxT_personal_Code.Text)
    End Sub

    <Fact>
    Public Sub Unlock_code_is_refused_by_the_licence_server_and_the_trial_stays()
        If Stage() = "" Then
            Register()
            RunChild("run")
            ' A refused code must not write unlock_license.xml.
            Assert.False(File.Exists(Path.Combine(Folder, "unlock_license.xml")))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Click(main.ToolStripButton2)
        Dim license As License = SolteRa.My.MyProject.Forms.License
        license.TxT_Serial_unlock.Text = "A-CODE-OF-NO-LICENCE"
        Click(license.Button16)
        ' The refused code is cleared from the box, and the trial day count is unchanged.
        Assert.Equal("", license.TxT_Serial_unlock.Text)
        Assert.Equal(TrialDays(), main.Label_d.Text)
    End Sub

    <Fact>
    Public Sub Expired_licence_shows_the_buy_window_and_sends_nothing()
        ' No Register here, so the start finds no registration and reports the licence as expired.
        If Stage() = "" Then
            Reset()
            WriteSettings()
            WritePmsSettings()
            File.WriteAllText(Path.Combine(Folder, "export.txt"), "GI;101;Mario;Rossi;ENG" & vbCrLf)
            Dim requests As Integer = LynkRequests()
            RunChild("run")
            Assert.Equal(requests, LynkRequests())
            Assert.True(File.Exists(Path.Combine(Folder, "export.txt")))
            Return
        End If
        ' The longer wait lets the load finish its licence check before the label is read.
        Dim main As Start_Form = StartProgram(1000)
        Assert.Equal("License Expired", main.Label_Error.Text)
        Assert.True(main.Btn_Buy_License.Available, "buy button")
        Click(main.Btn_Buy_License)
        Dim expired As Licenza_Scaduta = SolteRa.My.MyProject.Forms.Licenza_Scaduta
        Assert.True(expired.Visible, "expired window")
        Assert.Contains(SolteRa.Module1.XSerial_Solvivex, expired.TextBox1.Text)
        expired.Close()
        ' With the licence expired, Rooms_ON opens the expired window again instead of Rooms.
        Click(main.Rooms_ON)
        Assert.True(SolteRa.My.MyProject.Forms.Licenza_Scaduta.Visible)
        Assert.False(SolteRa.My.MyProject.Forms.Rooms.Visible)
    End Sub

    <Fact>
    Public Sub Hourly_check_repeats_the_start_check()
        If Stage() = "" Then
            Register()
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        ' A wrong day count is planted so the assertion below shows the tick recomputed it.
        main.Label_d.Text = "0"
        Raise(main, "Timer_Licenze_Tick")
        ' The wait ends as soon as the timer is enabled again, after at most 10 seconds.
        Pump(10000, Function() main.Timer_Licenze.Enabled)
        Assert.True(main.Timer_Licenze.Enabled)
        Assert.Equal(TrialDays(), main.Label_d.Text)
    End Sub
End Class
