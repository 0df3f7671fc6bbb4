' Shows the rooms of Datatable_Rooms as buttons and sends room commands to a Lynk server over
' HTTP. Rooms_Load adds the one column of Datatable_Rooms2 and copies the rows into it, filtered
' by Search_Room2. It then draws one button per row in Pannello. Clicking a room puts its name in
' Label_Room, which every command and check-in/out call reads. Each request goes to an /openapi
' endpoint on Lynk_Server and Porta_Server, and its status code or error is appended to
' Start_Form.TxT_log. resetta then clears the filter, redraws the buttons and disables the room
' actions until another room is clicked.
Imports System.Threading
Imports System.IO
Imports System.Net
Imports System.Text
Imports CUBRID.Data.CUBRIDClient
Imports System.Collections.Specialized
Imports System.Xml

Public Class Rooms
    Dim Stringa_Ricerca_Room As String = ""
    ''' <summary>
    ''' Starts as "ENG". Carica_Language_LS3 replaces it with the first active language flag, and
    ''' Btn_Check_In_Click puts it into Cbo_Language.
    ''' </summary>
    Dim Default_language As String = "ENG"
    ''' <summary>
    ''' Changes Label2 only when LANGUAGE_APP is "English"; any other value leaves the designer
    ''' text.
    ''' </summary>
    Private Sub Form_Language()
        If LANGUAGE_APP = "English" Then
            Label2.Text = "Search Room"

        End If


    End Sub

    ''' <summary>
    ''' Fills Cbo_Language from every Conf element of languages.xml in the WebUpdate folder under
    ''' the application directory.
    ''' </summary>
    Private Sub Carica_Linguaggio_R4()
        Dim document As XmlDocument = New XmlDocument()
        ' Nothing here catches a missing or malformed file, so the exception leaves this method,
        ' and Rooms_Load calls it outside any Try.
        document.Load(My.Application.Info.DirectoryPath + "\WebUpdate\languages.xml")
        Dim elemList As XmlNodeList = document.GetElementsByTagName("Conf")
        ' i walks the list in step with the For Each, so elemList.Item(i) is always the current
        ' element.
        Dim i As Integer = 0
        For Each element As XmlElement In elemList
            ' Each Conf entry needs at least two "|" fields, because only the second one is shown
            ' in the combo.
            Dim val() As String = Split(elemList.Item(i).InnerText, "|")
            Cbo_Language.Items.Add(val(1))
            i = i + 1
        Next
    End Sub

    ''' <summary>
    ''' Refilters first, then redraws the panel for the active system. If Samsung_System matches
    ''' neither name, the table is refiltered but the old buttons stay.
    ''' </summary>
    Private Sub Search_Rooms()
        Make_datatable()
        If Samsung_System = "Lynk Reach 4 RF" Then
            Disegna_LRRF()
        ElseIf Samsung_System = "Lynk Reach 4 IP" Then
            Disegna_LRRF_ip()
        End If

    End Sub

    Private Sub Button6_Click(sender As Object, e As EventArgs) Handles Button6.Click

        Try
            Search_Rooms()
        Catch ex As Exception
            ' Search errors are shown in a message box rather than written to the log.
            MsgBox(Err.Description)

        End Try


    End Sub
    ''' <summary>
    ''' Filtered copy of Datatable_Rooms that the drawing methods read. Its single "Rooms" column is
    ''' added in Rooms_Load.
    ''' </summary>
    Dim Datatable_Rooms2 As New DataTable()
    Private Sub Make_datatable()
        ' Clear drops the rows but keeps the column, so the table can be refilled on every search.
        Datatable_Rooms2.Clear()
        For i As Integer = 0 To Datatable_Rooms.Rows.Count - 1
            ' An empty search copies every room. Otherwise a row is kept only when its whole value
            ' equals the text, so searching "201" keeps "201" but not "2010".
            If Search_Room2.Text = "" Then
                Datatable_Rooms2.Rows.Add(Datatable_Rooms.Rows(i)(0))
            Else
                If Datatable_Rooms.Rows(i)(0) = Search_Room2.Text Then
                    Datatable_Rooms2.Rows.Add(Datatable_Rooms.Rows(i)(0))
                End If

            End If
        Next
    End Sub
    Private Sub Rooms_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The column must exist before Make_datatable runs, because it adds one-value rows.
        Dim Colonna As DataColumn = New DataColumn("Rooms", GetType(String))
        Datatable_Rooms2.Columns.Add(Colonna)
        Make_datatable()
        ' The RF system hides the TV power, reboot, volume and message controls. Both systems load
        ' the language list, clear the inputs and draw the buttons.
        If Samsung_System = "Lynk Reach 4 RF" Then
            Cbo_Language.Visible = False
            Group_Volume.Visible = False
            Button10.Visible = False
            Button9.Visible = False
            Button2.Visible = False
            Button5.Visible = False
            Button4.Visible = False
            Group_Message.Visible = False
            Carica_Linguaggio_R4()
            Clean_All_Data()
            Disegna_LRRF()
        ElseIf Samsung_System = "Lynk Reach 4 IP" Then
            Carica_Linguaggio_R4()
            Clean_All_Data()
            Disegna_LRRF_ip()
        End If


    End Sub

    ''' <summary>
    ''' Reads the active language flags, ordered by lan_idx. The first row read becomes
    ''' Default_language; with no rows it stays "ENG".
    ''' </summary>
    Private Sub Carica_Language_LS3()
        Dim comando_Sql As CUBRIDCommand = DB_CUBRID.CreateCommand
        comando_Sql.CommandText = "SELECT lan_flag From sds_language where lan_active=1 order by lan_idx "
        ' Opens the shared connection only if it is closed, but always closes it at the end.
        If DB_CUBRID.State = ConnectionState.Closed Then
            DB_CUBRID.Open()
        End If
        Dim Reader_2 As CUBRIDDataReader = comando_Sql.ExecuteReader
        Dim Primo_giro As Boolean = False
        While Reader_2.Read()
            Cbo_Language.Items.Add(Reader_2.GetString(0))
            If Primo_giro = False Then
                Default_language = Reader_2.GetString(0)
                Primo_giro = True
            End If
        End While
        Reader_2.Close()
        DB_CUBRID.Close()
    End Sub

    ''' <summary>
    ''' Empties the room and input fields and disables the three input groups, so only their own
    ''' buttons enable them again.
    ''' </summary>
    Private Sub Clean_All_Data()
        Label_Room.Text = ""
        TxT_Guest_Name.Text = ""
        Txt_Msg_Send.Text = ""
        ' The slider and the text box are both set to 30 so they agree; Track_Volume_Scroll keeps
        ' them in step afterwards.
        Track_Volume.Value = 30
        TxT_Set_Vol.Text = "30"
        Group_Guest_Name.Enabled = False
        Group_Message.Enabled = False
        Group_Volume.Enabled = False

    End Sub
    ''' <summary>
    ''' Shared Click handler of every dynamic room button. Each button's Name is its room string, so
    ''' Label_Room gets the room that later commands target.
    ''' </summary>
    Private Sub Bottoncino_Click(sender As Object, e As EventArgs)
        Label_guest_ID.Text = ""
        GroupBox2.Enabled = True

        Clean_All_Data()
        Button2.Enabled = True
        Button4.Enabled = True
        Button5.Enabled = True
        Btn_Check_In.Enabled = True
        Button9.Enabled = True
        Button10.Enabled = True
        Button3.Enabled = True
        Btn_Check_In.Enabled = True
        ' sender is read late-bound through .name, as Object.
        Label_Room.Text = sender.name.ToString

    End Sub

    ''' <summary>
    ''' Rebuilds Pannello with one button per row of Datatable_Rooms2.
    ''' </summary>
    Private Sub Disegna_LRRF()
        ' The old room buttons are disposed, not only removed, so their window handles are freed.
        For Each Vecchio As Control In Pannello.Controls.Cast(Of Control)().ToArray()
            Vecchio.Dispose()
        Next
        Pannello.Controls.Clear()
        For i As Integer = 0 To Datatable_Rooms2.Rows.Count - 1
            Dim Stringa_Room As String = Datatable_Rooms2.Rows(i)(0)
            Dim Pulsante As New Button
            ' Setting Parent is what puts the button into Pannello; no location is set here.
            Pulsante.Parent = Pannello
            Pulsante.Name = Stringa_Room
            Pulsante.Size = New Size(110, 40)
            Pulsante.FlatStyle = FlatStyle.Flat
            Pulsante.ForeColor = Color.White
            Pulsante.BackColor = Color.SteelBlue
            Pulsante.FlatAppearance.BorderColor = Color.Black
            Dim len_button As Integer
            ' Names of up to six characters get a 9-point font and longer ones 7 points, so "1204"
            ' is drawn at 9 and "Suite-101" at 7.
            If Len(Stringa_Room) <= 6 Then
                len_button = 9
            End If
            If Len(Stringa_Room) > 6 Then
                len_button = 7
            End If
            Pulsante.TextAlign = ContentAlignment.MiddleCenter
            Pulsante.Text = Stringa_Room
            Pulsante.Font = New Font("Arial", len_button, FontStyle.Bold)
            AddHandler Pulsante.Click, AddressOf Bottoncino_Click
        Next i
    End Sub
    ''' <summary>
    ''' Same body as Disegna_LRRF, used when the system is the IP variant.
    ''' </summary>
    Private Sub Disegna_LRRF_ip()
        ' The old room buttons are disposed, not only removed, so their window handles are freed.
        For Each Vecchio As Control In Pannello.Controls.Cast(Of Control)().ToArray()
            Vecchio.Dispose()
        Next
        Pannello.Controls.Clear()
        For i As Integer = 0 To Datatable_Rooms2.Rows.Count - 1
            Dim Stringa_Room As String = Datatable_Rooms2.Rows(i)(0)
            Dim Pulsante As New Button
            Pulsante.Parent = Pannello
            Pulsante.Name = Stringa_Room
            Pulsante.Size = New Size(110, 40)
            Pulsante.FlatStyle = FlatStyle.Flat
            Pulsante.ForeColor = Color.White
            Pulsante.BackColor = Color.SteelBlue
            Pulsante.FlatAppearance.BorderColor = Color.Black
            Dim len_button As Integer
            If Len(Stringa_Room) <= 6 Then
                len_button = 9
            End If
            If Len(Stringa_Room) > 6 Then
                len_button = 7
            End If
            Pulsante.TextAlign = ContentAlignment.MiddleCenter
            Pulsante.Text = Stringa_Room
            Pulsante.Font = New Font("Arial", len_button, FontStyle.Bold)
            AddHandler Pulsante.Click, AddressOf Bottoncino_Click
        Next i
    End Sub

    ''' <summary>
    ''' After confirmation, sends "tvon" to the selected room. "-1" tells Invio_RemoteCommand to
    ''' leave out the value field.
    ''' </summary>
    Private Sub Button9_Click(sender As Object, e As EventArgs) Handles Button9.Click
        Dim messaggio As String, risposta As Integer
        messaggio = "Do you want power-on the HTV"
        risposta = MsgBox(messaggio, vbYesNo, "Operation on HTV Room " & Label_Room.Text)
        If risposta = vbYes Then
        Else
            Exit Sub
        End If
        Invio_RemoteCommand(Label_Room.Text, "tvon", "-1", Porta_Server)
    End Sub

    ''' <summary>
    ''' POSTs a form-encoded command to /openapi/remotecommand and logs the status code found in the
    ''' reply. Errors are only logged.
    ''' </summary>
    Private Sub Invio_RemoteCommand(Room_Number As String, Stringa_Command As String, Valore As String, Port_HTTP As String)
        Try
            Dim WebRequest As System.Net.HttpWebRequest
            Dim WebResponse As System.Net.WebResponse
            WebRequest = System.Net.WebRequest.Create("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/remotecommand")
            Dim vUTF8 As New System.Text.UTF8Encoding
            Dim vEncodedRequest As Byte()
            Dim stringona As String
            ' command=tvon&roomlist=201&value=45
            If Valore = "-1" Then
                stringona = "command=" & Stringa_Command & "&roomlist=" & Room_Number

            Else
                stringona = "command=" & Stringa_Command & "&roomlist=" & Room_Number & "&value=" & Valore
            End If

            ' ContentLength must match the encoded byte count, so it is taken from the UTF-8 bytes
            ' rather than the string length.
            vEncodedRequest = vUTF8.GetBytes(stringona)
            WebRequest.Method = "POST"
            WebRequest.ContentType = "application/x-www-form-urlencoded"
            WebRequest.ContentLength = vEncodedRequest.Length
            Using stream = WebRequest.GetRequestStream()
                stream.Write(vEncodedRequest, 0, vEncodedRequest.Length)
            End Using

            WebResponse = WebRequest.GetResponse()
            Using responseStream = WebResponse.GetResponseStream()
                Dim vStreamReader As New StreamReader(responseStream)
                Dim responseString = vStreamReader.ReadToEnd()
                ' "<statuscode>" is 12 characters, and Mid is 1-based. If the tag starts at index
                ' 40, the position is 53 and Mid reads index 52, the first character after the
                ' tag. If the tag is missing, IndexOf gives -1 and Mid reads the 12th character.
                Dim position_code As Integer = responseString.IndexOf("<statuscode>") + 13
                Start_Form.TxT_log.Text = Start_Form.TxT_log.Text & Now & " Send Remote Command  " & Stringa_Command & " Room:" & Room_Number & " - Result from server: " & Return_Status_Code(Mid(responseString, position_code, 1)) & vbCrLf
            End Using
        Catch ex As Exception
            Start_Form.TxT_log.Text &= Now & " Error: " & Err.Description & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Shows the wait cursor, blocks the calling thread for Interval milliseconds, then restores
    ''' the cursor.
    ''' </summary>
    Private Sub Wait_Cursor(Interval As Integer)
        Me.Cursor = Cursors.WaitCursor
        Thread.Sleep(Interval)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Opens guest entry with the default language preselected and an empty name.
    ''' </summary>
    Private Sub Btn_Check_In_Click(sender As Object, e As EventArgs) Handles Btn_Check_In.Click
        Group_Guest_Name.Enabled = True
        Cbo_Language.Text = Default_language
        TxT_Guest_Name.Text = ""
    End Sub

    Private Sub Button10_Click(sender As Object, e As EventArgs) Handles Button10.Click
        Dim messaggio As String, risposta As Integer
        messaggio = "Do you want power-OFF the HTV"
        risposta = MsgBox(messaggio, vbYesNo, "Operation on HTV Room " & Label_Room.Text)
        If risposta = vbYes Then
        Else
            Exit Sub
        End If
        ' Same confirmation flow as power-on, with the "tvoff" command.
        Invio_RemoteCommand(Label_Room.Text, "tvoff", "-1", Porta_Server)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Dim messaggio As String, risposta As Integer
        messaggio = "Do you want reboot the HTV"
        risposta = MsgBox(messaggio, vbYesNo, "Operation on HTV Room " & Label_Room.Text)
        If risposta = vbYes Then
        Else
            Exit Sub
        End If
        ' Same confirmation flow, with the "tvreboot" command.
        Invio_RemoteCommand(Label_Room.Text, "tvreboot", "-1", Porta_Server)
    End Sub

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button5.Click
        ' Only enables volume entry; Button14 sends the value.
        Group_Volume.Enabled = True

    End Sub

    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click
        Group_Message.Enabled = True
        Txt_Msg_Send.Text = ""

    End Sub

    ''' <summary>
    ''' Check-in: with an empty name nothing happens. Otherwise the room is checked out without
    ''' logging, and after 6 s the guest is checked in with power-on and the form is reset.
    ''' </summary>
    Private Sub Button12_Click(sender As Object, e As EventArgs) Handles Button12.Click
        If TxT_Guest_Name.Text = "" Then
            Exit Sub
        Else
            Group_Guest_Name.Enabled = False
            Send_Check_OUT_Easy(Label_Room.Text, Porta_Server, False)
            ' These sleeps, plus 2 s inside each of the two calls, block the UI thread for about
            ' 10 s in total.
            Thread.Sleep(6000)
            Send_Check_IN(Label_Room.Text, TxT_Guest_Name.Text, Cbo_Language.Text, True, Porta_Server)
            resetta()
        End If
    End Sub

    Private Sub Button14_Click(sender As Object, e As EventArgs) Handles Button14.Click
        Dim messaggio As String, risposta As Integer
        messaggio = "Do you want set volumes to HTV"
        risposta = MsgBox(messaggio, vbYesNo, "Operation on HTV Room " & Label_Room.Text)
        If risposta = vbYes Then
        Else
            Exit Sub
        End If
        Group_Volume.Enabled = False

        ' The chosen volume is sent with the "unmute" command as its value.
        Invio_RemoteCommand(Label_Room.Text, "unmute", TxT_Set_Vol.Text, Porta_Server)
    End Sub

    ''' <summary>
    ''' Posts a CONFIRM message titled RECEPTION to the selected room, with closetime 150, then
    ''' resets the form even if the send failed.
    ''' </summary>
    Private Sub Button13_Click(sender As Object, e As EventArgs) Handles Button13.Click
        Try
            Dim myWebClient As New System.Net.WebClient()
            ' The message is reserved one minute ahead, so at 14:59 the date part is followed by
            ' "15:00".
            Dim myDate As String = Format(Now.AddMinutes(1), "yyyyMMdd HH:mm")

            Dim myNameValueCollection As New System.Collections.Specialized.NameValueCollection()
            myNameValueCollection.Add("roomlist", Label_Room.Text)
            myNameValueCollection.Add("title", "RECEPTION")
            myNameValueCollection.Add("message", Txt_Msg_Send.Text)
            myNameValueCollection.Add("messagetype", "CONFIRM")
            myNameValueCollection.Add("closetime", "150")
            myNameValueCollection.Add("reservedtime", myDate)
            Dim binaryData() As Byte = myWebClient.UploadValues("http://" & Lynk_Server & ":" & Porta_Server & "/openapi/message",
            "POST", myNameValueCollection)
            Dim vEncodedResponse As String = New System.Text.UTF8Encoding().GetString(binaryData)
            ' Same status-code extraction as in Invio_RemoteCommand.
            Dim position_code As Integer = vEncodedResponse.IndexOf("<statuscode>") + 13
            Thread.Sleep(2000)
            Start_Form.TxT_log.Text = Start_Form.TxT_log.Text & Now & " Send Message from RECEPTION to Room:" & Label_Room.Text & " - Result from server: " & Return_Status_Code(Mid(vEncodedResponse, position_code, 1)) & vbCrLf
            myWebClient.Dispose()
        Catch ex As Exception
            Start_Form.TxT_log.Text &= Now & " Error: " & Err.Description & vbCrLf
        End Try
        resetta()

    End Sub

    Private Sub Track_Volume_Scroll(sender As Object, e As EventArgs) Handles Track_Volume.Scroll
        TxT_Set_Vol.Text = Track_Volume.Value.ToString
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        resetta()
    End Sub
    ''' <summary>
    ''' Clears the search, rebuilds the room buttons and disables every room action, so a room must
    ''' be clicked again before the next command.
    ''' </summary>
    Private Sub resetta()
        Search_Room2.Text = ""
        Make_datatable()
        If Samsung_System = "Lynk Reach 4 RF" Then
            Clean_All_Data()
            Disegna_LRRF()
        ElseIf Samsung_System = "Lynk Reach 4 IP" Then
            Clean_All_Data()
            Disegna_LRRF_ip()
        End If
        Button10.Enabled = False
        Button5.Enabled = False
        Button2.Enabled = False
        Button9.Enabled = False
        Button4.Enabled = False
        Button3.Enabled = False
        Btn_Check_In.Enabled = False
    End Sub

    ''' <summary>
    ''' Checks out by sending DELETE to /openapi/checkout, with the room in a header and an empty
    ''' body. When logging is False, as during check-in, success is not logged but errors still are.
    ''' </summary>
    Private Sub Send_Check_OUT_Easy(Room_Number As String, Port_HTTP As String, logging As Boolean)
        Try
            Dim client As New WebClient()
            client.Headers.Add("roomnumber", Room_Number)
            Dim resp() As Byte = client.UploadData("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/checkout", "DELETE", System.Text.Encoding.UTF8.GetBytes(""))
            ' The reply is decoded as ASCII, which is enough to find the tag and its one-character
            ' code.
            Dim reply As String = System.Text.Encoding.ASCII.GetString(resp)
            Thread.Sleep(2000)
            Dim position_code As Integer = reply.IndexOf("<statuscode>") + 13
            If logging = True Then
                Start_Form.TxT_log.Text += Now & " Send Check-OUT soft Room:" & Room_Number & " - Result from server: " & Return_Status_Code(Mid(reply, position_code, 1)) & vbCrLf
            End If
        Catch ex As Exception

            Start_Form.TxT_log.Text &= Now & " Error: " & Err.Description & vbCrLf
        End Try
    End Sub
    ''' <summary>
    ''' Checks in through /openapi/multicheckin, passing guest, room, language code and power-on
    ''' flag as headers on an empty POST.
    ''' </summary>
    Private Sub Send_Check_IN(Room_Number As String, Guest_Name As String, Language_Sams As String, Power_ON As Boolean, Port_HTTP As String)
        Try
            Dim generator As New Random()
            ' Next excludes its upper bound, so the suffix runs from 20000 to 49999.
            Dim value As Integer = generator.Next(20000, 50000)
            Dim client As New WebClient()
            Dim codice_lingua As String = Caricar_Linguaggio(Language_Sams)
            ' Backslashes and quotes in the name are escaped for the JSON header, then ":" and the
            ' random number are appended. For example, O"Neil becomes O\"Neil:31234.
            client.Headers.Add("guestdetails", "{""1"":{""name"":""" & Replace(Replace(Guest_Name, "\", "\\"), """", "\""") & ":" & value & """,""company"":""""}}")
            client.Headers.Add("roomnumber", Room_Number)
            client.Headers.Add("language", codice_lingua)
            ' Boolean.ToString sends "True" or "False".
            client.Headers.Add("poweron", Power_ON.ToString)

            Dim resp() As Byte = client.UploadData("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/multicheckin", "POST", System.Text.Encoding.UTF8.GetBytes(""))
            Dim reply As String = System.Text.Encoding.ASCII.GetString(resp)
            Thread.Sleep(2000)
            Dim position_code As Integer = reply.IndexOf("<statuscode>") + 13
            Start_Form.TxT_log.Text = Start_Form.TxT_log.Text & Now & " Send Check-IN " & Guest_Name & " Room:" & Room_Number & " " & Language_Sams & " - Result from server: " & Return_Status_Code(Mid(reply, position_code, 1)) & vbCrLf
        Catch ex As Exception
            Start_Form.TxT_log.Text &= Now & " Error: " & Err.Description & vbCrLf

        End Try
    End Sub


    ''' <summary>
    ''' Confirmed check-out, logged, followed by a full reset of the form.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim messaggio As String, risposta As Integer
        messaggio = "Check-OUT Guest "
        risposta = MsgBox(messaggio, vbYesNo, "Operation on HTV Room " & Label_Room.Text)
        If risposta = vbYes Then
        Else
            Exit Sub
        End If
        Send_Check_OUT_Easy(Label_Room.Text, Porta_Server, True)
        resetta()

    End Sub

End Class
