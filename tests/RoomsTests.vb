Imports System.ComponentModel
Imports System.Reflection

Public Class RoomsTests
    ''' <summary>
    ''' Writes the room file in the layout the import saves (three rooms and an empty last line, as
    ''' Room_list_is_imported_saved_and_counted checks), so the program starts with rooms 101 to
    ''' 103.
    ''' </summary>
    Private Shared Sub WriteRoomList()
        WritePmsSettings()
        File.WriteAllLines(Path.Combine(Folder, "option_rooms.inf"), {"101", "102", "103", ""})
    End Sub

    ''' <summary>
    ''' Fails at once if Rooms_ON did not bring up the Rooms window.
    ''' </summary>
    Private Shared Function OpenRooms(main As Start_Form) As Rooms
        Click(main.Rooms_ON)
        Dim window As Rooms = SolteRa.My.MyProject.Forms.Rooms
        Assert.True(window.Visible)
        Return window
    End Function

    ''' <summary>
    ''' Room buttons in Pannello are looked up by a control name equal to the room number; clicking
    ''' one selects it, and Label_Room must then show it.
    ''' </summary>
    Private Shared Sub SelectRoom(window As Rooms, room As String)
        Click(window.Pannello.Controls(room))
        Assert.Equal(room, window.Label_Room.Text)
    End Sub

    <Fact>
    Public Sub Room_list_is_imported_saved_and_counted()
        If Stage() = "" Then
            Register()
            WritePmsSettings()
            File.WriteAllLines(Path.Combine(Folder, "rooms.txt"), {"101", "102", "103"})
            RunChild("run")
            Assert.Equal({"101", "102", "103", ""}, File.ReadAllLines(Path.Combine(Folder, "option_rooms.inf")))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        ' With no option_rooms.inf, Rooms_OFF is shown and opens the room list in its start state,
        ' with Gruppo_Start visible.
        Assert.True(main.Rooms_OFF.Visible)
        Click(main.Rooms_OFF)
        Dim list As Elenco_Rooms = SolteRa.My.MyProject.Forms.Elenco_Rooms
        Assert.True(list.Gruppo_Start.Visible)
        ' The file the user picks in the browse dialog.
        list.OpenFileDialog2.FileName = Path.Combine(Folder, "rooms.txt")
        ' The handler is non-public, so it is called by reflection with a new CancelEventArgs; it
        ' loads the three rooms into Grid_Rooms.
        list.GetType().GetMethod("OpenFileDialog2_FileOk", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(list, {list.OpenFileDialog2, New CancelEventArgs()})
        Assert.Equal(3, list.Grid_Rooms.RowCount)
        ' Saving writes option_rooms.inf (checked by the parent), shows the count 3 on the main
        ' window and swaps Rooms_OFF for Rooms_ON.
        Click(list.Btn_Salva)
        Assert.Equal("3", main.Numero_Rooms.Text)
        Assert.True(main.Rooms_ON.Visible)
        Assert.False(main.Rooms_OFF.Visible)
        Click(main.ToolStripButton6)
        ' ToolStripButton6 opens the list again, this time without the start group; Grid_Rooms(0,
        ' 1) is column 0 of row 1, the second room.
        list = SolteRa.My.MyProject.Forms.Elenco_Rooms
        Assert.False(list.Gruppo_Start.Visible)
        Assert.Equal("102", list.Grid_Rooms(0, 1).Value)
    End Sub

    <Fact>
    Public Sub Rooms_window_checks_a_guest_in_and_powers_the_TV_on()
        If Stage() = "" Then
            Register()
            WriteRoomList()
            Dim since As Integer = LynkRequests()
            RunChild("run")
            Dim requests As String = NewLynkRequests(since)
            ' A check-in from this window sends poweron=True with the chosen language, and the
            ' tvon command names room 102 in roomlist.
            Assert.Contains("language=ITA poweron=True", requests)
            Assert.Contains("body=command=tvon&roomlist=102 -> 0", requests)
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Dim window As Rooms = OpenRooms(main)
        Assert.Equal(3, window.Pannello.Controls.Count)
        window.Search_Room2.Text = "102"
        ' Button6 narrows Pannello to the room typed in Search_Room2.
        Click(window.Button6)
        Assert.Equal({"102"}, window.Pannello.Controls.Cast(Of Control).Select(Function(b) b.Text))
        SelectRoom(window, "102")
        Click(window.Btn_Check_In)
        Assert.True(window.Group_Guest_Name.Enabled)
        window.TxT_Guest_Name.Text = "Luca"
        window.Cbo_Language.Text = "ITA"
        Click(window.Button12)
        Assert.Contains("Send Check-IN Luca Room:102 ITA - Result from server: Success", main.TxT_log.Text)
        ' After the check-in the panel lists all three rooms again, so the room is selected anew
        ' before the next command.
        Assert.Equal(3, window.Pannello.Controls.Count)
        SelectRoom(window, "102")
        ' Queued for the confirmation that Button9 asks for before sending tvon.
        Answer("Yes")
        Click(window.Button9)
        Assert.Contains("Send Remote Command  tvon Room:102 - Result from server: Success", main.TxT_log.Text)
    End Sub

    <Fact>
    Public Sub Rooms_window_checks_out_and_sends_message_volume_reboot_and_power_off()
        If Stage() = "" Then
            Register()
            WriteRoomList()
            Dim since As Integer = LynkRequests()
            RunChild("run")
            Assert.Contains("body=command=unmute&roomlist=101&value=45 -> 0", NewLynkRequests(since))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Dim window As Rooms = OpenRooms(main)
        ' One Yes is queued before the first SelectRoom, for Button3's check-out confirmation.
        Answer("Yes")
        SelectRoom(window, "101")
        Click(window.Button3)
        ' The server's answer is not pinned down, only that a check-out was sent.
        Assert.Contains("Send Check-OUT soft Room:101 - Result from server: ", main.TxT_log.Text)
        SelectRoom(window, "101")
        Click(window.Button4)
        window.Txt_Msg_Send.Text = "Hello"
        ' Room 101 was just checked out, so the message is answered Room unoccupied.
        Click(window.Button13)
        Assert.Contains("Send Message from RECEPTION to Room:101 - Result from server: Room unoccupied", main.TxT_log.Text)
        SelectRoom(window, "101")
        Click(window.Button5)
        window.Track_Volume.Value = 45
        ' Setting Value does not raise Scroll, so the handler is raised by hand; it copies 45 into
        ' TxT_Set_Vol, which Button14 then sends as value=45 with unmute.
        Raise(window, "Track_Volume_Scroll")
        Assert.Equal("45", window.TxT_Set_Vol.Text)
        Click(window.Button14)
        Assert.Contains("Send Remote Command  unmute Room:101 - Result from server: Success", main.TxT_log.Text)
        Click(window.Button2)
        Assert.Contains("Send Remote Command  tvreboot Room:101 - Result from server: Success", main.TxT_log.Text)
        Click(window.Button10)
        Assert.Contains("Send Remote Command  tvoff Room:101 - Result from server: Success", main.TxT_log.Text)
    End Sub

    <Fact>
    Public Sub RF_layout_hides_the_TV_commands_and_nothing_is_sent_without_a_name_or_a_yes()
        If Stage() = "" Then
            Register()
            ' The RF system setting hides the TV-only commands in the Rooms window.
            WriteSettings(system:="Lynk Reach 4 RF")
            WriteRoomList()
            Dim since As Integer = LynkRequests()
            RunChild("run")
            Assert.DoesNotContain("room=103", NewLynkRequests(since))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Dim window As Rooms = OpenRooms(main)
        Assert.False(window.Button9.Visible)
        Assert.False(window.Group_Volume.Visible)
        Assert.False(window.Group_Message.Visible)
        Assert.True(window.Button12.Visible)
        ' 10 matches no room even though 101 to 103 start with it, so the search compares the
        ' whole number; Button1 then brings all rooms back.
        window.Search_Room2.Text = "10"
        Click(window.Button6)
        Assert.Equal(0, window.Pannello.Controls.Count)
        Click(window.Button1)
        Assert.Equal(3, window.Pannello.Controls.Count)
        SelectRoom(window, "103")
        Click(window.Btn_Check_In)
        ' With no guest name typed, Button12 sends nothing and the name group stays enabled.
        Click(window.Button12)
        Assert.True(window.Group_Guest_Name.Enabled)
        ' No declines the check-out, so nothing for room 103 reaches the log or the server.
        Answer("No")
        Click(window.Button3)
        Assert.DoesNotContain("Room:103", main.TxT_log.Text)
    End Sub
End Class
