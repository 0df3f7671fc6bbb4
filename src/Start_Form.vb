' Links a property-management export file to a room server over HTTP. At startup it loads
' configuration and license data, then a timer keeps starting a worker thread. Each worker run
' checks the server, reads the export and turns matching lines into check-in, check-out or message
' calls. Workers reach controls only through ChangeControlText, Server_Connected and
' Server_Disconnected, which re-enter themselves on the UI thread with Invoke. Timer_PMS and
' Timer_Licenze are switched off before their worker starts and back on by a MethodInvoker the
' worker invokes at its end. Timer_log writes the shared Log_Text buffer to a daily file.
Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Net.Mail
Imports System.Threading
Imports System.Security.Permissions
Public Class Start_Form
#Region "Delegati Multi Thread"
    ''' <summary>
    ''' ChangeControlText uses this to call itself again on the UI thread with the same control and
    ''' text.
    ''' </summary>
    Private Delegate Sub ChangeControlTextDelegate(ByVal ctrl As Control, ByVal text As String)
    ''' <summary>
    ''' Server_Connected and Server_Disconnected share this parameterless signature for their
    ''' re-entry through Invoke.
    ''' </summary>
    Private Delegate Sub Status_Image_Server()
    ''' <summary>
    ''' Check_PMS invokes this at its end to turn Timer_PMS back on from the UI thread. It is
    ''' created once and reused by every run.
    ''' </summary>
    Private _invokeMePMS As MethodInvoker = New MethodInvoker(AddressOf _Stop_Thread_PMS)
    ''' <summary>
    ''' Thread_VeriFy_License invokes this so the license timer is re-enabled and Verify_Licenze
    ''' runs on the UI thread.
    ''' </summary>
    Private _invokeMe As MethodInvoker = New MethodInvoker(AddressOf _Stop_Thread_VeriFy)
#End Region
    Private Connessione_CUBRID As Boolean = False
#Region "Form Load"
    Private Sub Form_Language()
        ' Only the English setting changes texts here; any other value keeps the texts set in the
        ' designer.
        If Module1.LANGUAGE_APP = "English" Then
            Me.ToolStripButton2.Text = "License"
            Me.Label_Descrizione_licenza.Text = "License expiration days:"
            Me.ToolStripButton1.ToolTipText = "End Program"
            Me.ToolStripButton5.ToolTipText = "Main Config"
            Me.ToolStripButton3.ToolTipText = "Configuration PMS link"
            Me.ToolStripButton4.ToolTipText = "Logging preview"
            Me.ToolStripButton6.ToolTipText = "Import Rooms list from file"
            Me.ToolStripButton2.ToolTipText = "License configuration"
            Btn_Buy_License.ToolTipText = "How to buy the license"
            Me.ToolTipRooms.SetToolTip(Rooms_ON, "Send commands to Rooms")
            Me.ToolTipRooms.SetToolTip(PictureBox1, "Hide Log windows")
            ToolTipRooms.SetToolTip(Picture_Disconnesso, "Server Samsung disconnected")
            Me.ToolStripButton6.Text = "Room List"
            Me.ToolStripButton2.Text = "License"
            Me.Btn_Buy_License.Text = "Buy License"
        End If
    End Sub
    ''' <summary>
    ''' Makes the connected picture the visible one of the pair. A worker calling it re-enters
    ''' through Invoke, which waits until the UI thread has run it.
    ''' </summary>
    Private Sub Server_Connected()
        If Me.InvokeRequired Then
            Me.Invoke(New Status_Image_Server(AddressOf Server_Connected))
        Else
            Me.Picture_Connesso.Visible = True
            Me.Picture_Disconnesso.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Mirror of Server_Connected: only the disconnected picture stays visible.
    ''' </summary>
    Private Sub Server_Disconnected()
        If Me.InvokeRequired Then
            Me.Invoke(New Status_Image_Server(AddressOf Server_Disconnected))
        Else
            Me.Picture_Connesso.Visible = False
            Me.Picture_Disconnesso.Visible = True
        End If
    End Sub
    Private Sub ChangeControlText(ByVal ctrl As Control, ByVal text As String)
        If Me.InvokeRequired Then
            Invoke(New ChangeControlTextDelegate(AddressOf ChangeControlText), ctrl, text)
        Else
            ' Shows the text in the control after a timestamp and adds a line break.
            ' Module1.Log_File receives the bare text at level 1.
            ctrl.Text += Now & " " & text & vbCrLf
            Module1.Log_File(text, 1)
        End If
    End Sub

    Private Sub Start_Form_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The paths are set first because every later step builds file names from Program_Path.
        Module1.File_Rooms = My.Application.Info.DirectoryPath & "\option_rooms.inf"
        Program_Path = My.Application.Info.DirectoryPath
        ' Datatable_Rooms gets its single "Rooms" column here; adding a column with the same name
        ' to the same table again would throw.
        Dim MyColumna As DataColumn = New DataColumn("Rooms", GetType(String))
        Module1.Datatable_Rooms.Columns.Add(MyColumna)
        Dim Leggo_Configurazione As String
        Module1.DB_MySQL.ConnectionString = myConnectionString_MySql
        Leggo_Configurazione = Module1.Program_Path & "\option2.xml"
        ' Without option2.xml the program shows only the main configuration window and returns. In
        ' that case no license timer, PMS thread or update check starts in this run.
        If File.Exists(Leggo_Configurazione) = False Then
            Main_Config.MdiParent = Me
            Main_Config.Show()
            Me.Panel_log.Visible = False
            Me.Barra_Menu.Visible = False
            Exit Sub
        Else
            Carica_Dati_Conf()
            Form_Language()
            Me.Barra_Menu.Visible = True
            ' When Write_Initial_License returns False, the license window opens and First_AVV is
            ' set. First_AVV stops Check_PMS from logging the expired-license message.
            If Write_Initial_License() = False Then
                nuova_registrazione = True
                License.MdiParent = Me
                License.Show()
                Module1.First_AVV = True
                Me.Panel_log.Visible = False
                Me.Barra_Menu.Visible = False
            End If
            Dim Errore_Lic As Byte = Carica_Dati_Licenza()
            ' Code 7 from Carica_Dati_Licenza is the only result logged here; other codes go on to
            ' Verify_Licenze without a message.
            If Errore_Lic = 7 Then
                If LANGUAGE_APP = "English" Then
                    ChangeControlText(TxT_log, "License error, data wrong. Please contact info@vendor.example")
                Else
                    ChangeControlText(TxT_log, "Errore Licenza, i dati sono incongruenti. Contattare info@vendor.example")
                End If
            End If
            Verify_Licenze()
            Me.Timer_Licenze.Enabled = True
            Dim Leggo_Configurazione_Pms As String
            Leggo_Configurazione_Pms = Module1.Program_Path & "\option_pms.xml"
            ' A missing PMS file only shows a warning and leaves the PMS variables unloaded; the
            ' first check still starts right after.
            If File.Exists(Leggo_Configurazione_Pms) = False Then
                If LANGUAGE_APP = "English" Then
                    Me.Label_Error.Text = "PMS configuration not correct"
                Else
                    Me.Label_Error.Text = "Configurazione PMS inesistente"
                End If
            Else
                Carica_Variabili_PMS()
            End If
            ' The first check starts at once instead of waiting for the first Timer_PMS tick.
            Eseguo_Thread_Check_PMS()
            If Verifica_Internet_Base() = True Then
                ' When an update is found, Web_Update runs and Load returns before the window
                ' title is set.
                If check_Update_Online() = True Then
                    Module1.Web_Update()
                    Exit Sub
                End If
            End If
            Me.Text = "SolteRa ver. " + Versione_Software + "   Copyright © SolteRa 2018 "
        End If
    End Sub
#End Region
#Region "Check and send to Rooms"
    ''' <summary>
    ''' Builds out_file.txt from only the export lines written since the previous run. It uses a
    ''' marker line kept in breackpoint.txt.
    ''' </summary>
    Private Sub Crea_File_Alternativo()
        Dim Pms_File_path As String = Program_Path & "\breackpoint.txt"
        Dim text_search As String
        ' Only the first line of breackpoint.txt is used as the marker. Without that file a fixed
        ' text is searched for instead, and copying runs until a line contains it.
        If File.Exists(Pms_File_path) Then
            ' File number 1 is also used by Check_PMS. It is closed here before Check_PMS opens it
            ' again, since one number cannot be open twice.
            FileOpen(1, Pms_File_path, OpenMode.Input)
            text_search = LineInput(1)
            FileClose(1)
        Else
            text_search = "Stringa da non controllare"
        End If
        ' Starts with two slots, and each stored line grows the array by one, so an unused slot
        ' always follows the last line. Empty lines are skipped because an empty string equals
        ' Nothing in a VB string comparison.
        Dim myString() As String = New String(1) {}
        FileOpen(1, Pms_File, OpenMode.Input)
        Dim iCounter2 As Short = 0
        Dim riga2 As String
        Do While Not EOF(1)
            riga2 = LineInput(1)
            If riga2 = Nothing Then
                Continue Do
            Else
                myString(iCounter2) = riga2
                iCounter2 = iCounter2 + 1
                ReDim Preserve myString(iCounter2)
            End If
        Loop
        FileClose(1)
        Dim fileWriter As System.IO.StreamWriter
        ' The last non-empty line read becomes the marker for the next run; an export without one
        ' keeps the old marker. It is written before out_file.txt is built.
        If iCounter2 > 0 Then
            fileWriter = New System.IO.StreamWriter(Pms_File_path)
            fileWriter.WriteLine(myString(iCounter2 - 1))
            fileWriter.Close()
        End If
        ' The first ReDim in the loop shrinks this array to one slot. If no line was stored, it
        ' keeps its two empty slots and out_file.txt is written empty.
        Dim Reverse_File() As String = New String(1) {}
        Dim Contatore_Reverse As Integer = 0
        ' Copies the stored lines newest first, skipping the empty trailing slot.
        For X = myString.Length - 1 To 0 Step -1
            If myString(X) = Nothing Then
                Continue For
            End If
            ReDim Preserve Reverse_File(Contatore_Reverse)
            Reverse_File(Contatore_Reverse) = myString(X)
            Contatore_Reverse = Contatore_Reverse + 1
        Next
        ' Check_PMS reads this shared field as its input file once this method returns.
        Pms_File_Alternativo = Program_Path & "\out_file.txt"
        Dim Fill_result As StreamWriter = New StreamWriter(Pms_File_Alternativo)
        ' Lines are walked newest first, and copying stops at the first line containing the
        ' marker, which is itself left out. Each line goes in front of those after it, so
        ' out_file.txt holds only the new lines, in file order, and records are sent as the PMS
        ' wrote them. Example: lines A, B, C, D with marker B give C then D.
        Dim Righe_Nuove As String = ""
        For J = 0 To Reverse_File.Length - 1
            If Reverse_File(J) Is Nothing Then
                Continue For
            End If
            If Reverse_File(J).Contains(text_search) Then
                Exit For
            End If
            Righe_Nuove = Reverse_File(J) & vbCrLf & Righe_Nuove
        Next
        Fill_result.Write(Righe_Nuove)
        Fill_result.Close()
    End Sub

    ''' <summary>
    ''' Runs on a worker thread. Timer_PMS stays off from Eseguo_Thread_Check_PMS until the Invoke at
    ''' the end (or after a failed read of the export file), so two runs never overlap.
    ''' </summary>
    Private Sub Check_PMS()
        Dim Result_Check As Integer
        ' Label_d holds the remaining license days. Below 1 no server call is made, and the expiry
        ' is logged unless this is the first start.
        If Me.Label_d.Text < 1 Then
            Server_Disconnected()
            Dim Gior As Integer = Me.Label_d.Text
            If First_AVV = False Then
                If LANGUAGE_APP = "English" Then
                    ChangeControlText(TxT_log, "License expired " & Math.Abs(Gior) & " days. Please contact info@vendor.example")
                Else
                    ChangeControlText(TxT_log, "Licenza scaduta da " & Math.Abs(Gior) & " giorni. Contattare info@vendor.example")
                End If
            End If
        Else
            ' Any nonzero result, including the -1 of a failed request, marks the server as
            ' disconnected and leaves the export file for a later run.
            Result_Check = Send_Check_ON_OFF(Lynk_Server, Porta_Server)
            If Result_Check <> 0 Then
                Server_Disconnected()
            Else
                Server_Connected()
                ' With Pms_File_Delete false, the original export stays and the filtered copy is
                ' read. With it true, the original is read whole and then deleted, so each line is
                ' handled once either way.
                Dim File_Test As String = Pms_File
                If File.Exists(Pms_File) Then
                    ' Grows by one slot per line read, leaving an empty last slot. The loops below
                    ' skip that slot by stopping at Count - 2; for example, three lines give four
                    ' slots and J runs 0 to 2.
                    Dim myString() As String = New String(0) {}
                    Try
                        If Pms_File_Delete = False Then
                            Crea_File_Alternativo()
                            File_Test = Pms_File_Alternativo
                        End If
                        FileOpen(1, File_Test, OpenMode.Input)
                        Dim iCounter As Short = 0
                        Dim riga As String
                        Do While Not EOF(1)
                            riga = LineInput(1)
                            myString(iCounter) = riga
                            iCounter = iCounter + 1
                            ReDim Preserve myString(iCounter)
                        Loop
                        FileClose(1)
                        If Pms_File_Delete = True Then
                            ' The file is deleted only after it has been read without error; a
                            ' failed read leaves it for the next run.
                            My.Computer.FileSystem.DeleteFile(File_Test)
                        End If
                    Catch ex As Exception
                        ' A locked or unreadable export file is logged and read again at the next
                        ' run; nothing of it is sent now.
                        FileClose(1)
                        ChangeControlText(TxT_log, Now & " Error: " & Err.Description)
                        Me.Invoke(_invokeMePMS)
                        Exit Sub
                    End Try
                    ' Each setting is split by SEP into fields: 0 is the enabled flag, 1 the text
                    ' that marks the record and 2 the field separator. For check-in, 3 and 4 are
                    ' the room and guest name positions, 5 and 6 the second-name flag and
                    ' position, 7 and 8 the language flag and position. Check-out uses 3 for the
                    ' room; messages use 3 for the room and 4 for the text.
                    Dim Check_in As String() = Split(Pms_Check_In, SEP)
                    Dim Check_out As String() = Split(Pms_Check_OUT, SEP)
                    Dim Messaggio_PMS As String() = Split(Pms_Msg, SEP)

                    ' True means delimited lines with 1-based field numbers. False means
                    ' fixed-width lines whose positions are 0-based character offsets, hence the
                    ' +1 before each Mid.
                    If Tipo_Separatore = True Then
                        For J = 0 To myString.Count - 2
                            ' A bad position, a short line or a non-Boolean flag throws, and the
                            ' Catch logs it and skips the rest of that line, including the other
                            ' record types. One line may match more than one type.
                            Try
                                If Check_in(0) = "True" Then
                                    If myString(J).Contains(Check_in(1)) Then
                                        ' Example: the line "CI;101;ROSSI" with separator ";" and
                                        ' room position 2 uses index 1 and gives "101".
                                        Dim myString_Elaborata As String() = Split(myString(J), Check_in(2))
                                        Dim posizione As Integer = Check_in(4)
                                        Dim Guest_Name As String = myString_Elaborata(posizione - 1)
                                        posizione = Check_in(3)
                                        Dim Room_Number As String = myString_Elaborata(posizione - 1)
                                        If Check_in(5) = "True" Then
                                            posizione = Check_in(6)
                                            Guest_Name = Guest_Name + " " + myString_Elaborata(posizione - 1)
                                        End If
                                        Dim Language_Sams As String = "False"
                                        If Check_in(7) = True Then
                                            posizione = Check_in(8)
                                            Language_Sams = myString_Elaborata(posizione - 1)
                                        End If
                                        ' Each check-in first sends an unlogged check-out for the
                                        ' room, waits 6 seconds, then checks in with power off.
                                        ' With the 2-second wait inside each call, a check-in line
                                        ' takes at least 10 seconds.
                                        Send_Check_OUT_Easy(Room_Number, Porta_Server, False)
                                        Threading.Thread.Sleep(6000)
                                        Send_Check_IN(Room_Number, Guest_Name, Language_Sams, False, Porta_Server)
                                    End If
                                End If
                                If Check_out(0) = "True" Then
                                    ' Check-out reads only the room field and logs the server's
                                    ' result.
                                    If myString(J).Contains(Check_out(1)) Then
                                        Dim myString_Elaborata As String() = Split(myString(J), Check_out(2))
                                        Dim posizione As Integer = Check_out(3)
                                        Dim Room_Number As String = myString_Elaborata(posizione - 1)
                                        Send_Check_OUT_Easy(Room_Number, Porta_Server, True)
                                    End If
                                End If
                                If Messaggio_PMS(0) = "True" Then
                                    If myString(J).Contains(Messaggio_PMS(1)) Then
                                        Dim myString_Elaborata As String() = Split(myString(J), Messaggio_PMS(2))
                                        Dim posizione As Integer = Messaggio_PMS(3)
                                        ' The room field goes to the server unchanged as the
                                        ' roomlist value.
                                        Dim Roomlist As String = myString_Elaborata(posizione - 1)
                                        posizione = Messaggio_PMS(4)
                                        Dim Message_Text As String = myString_Elaborata(posizione - 1)
                                        Send_Message_PMS(Roomlist, Message_Text, Porta_Server)
                                    End If
                                End If
                            Catch ex As Exception
                                ChangeControlText(TxT_log, Now & " Error: " & Err.Description)
                            End Try
                        Next
                    ElseIf Tipo_Separatore = False Then
                        For J = 0 To myString.Count - 2
                            Try
                                If Check_in(0) = "True" Then
                                    If myString(J).Contains(Check_in(1)) Then
                                        Dim posizione As Integer = Check_in(4) + 1
                                        ' Fixed widths: the name is 15 characters, the room 4 and
                                        ' the language 3. Spaces are removed from the room.
                                        Dim Guest_Name As String = Mid(myString(J), posizione, 15)
                                        posizione = Check_in(3) + 1
                                        Dim Room_Number As String = Mid(myString(J), posizione, 4)
                                        Room_Number = Replace(Room_Number, " ", "")
                                        If Check_in(5) = "True" Then
                                            posizione = Check_in(6) + 1
                                            ' The two name parts are joined by "@", then all
                                            ' spaces are removed and the "@" becomes the only
                                            ' space. For example, "ROSSI" and "MARIO", each padded
                                            ' to 15, give "ROSSI MARIO"; a space inside either
                                            ' part is lost.
                                            Guest_Name = Guest_Name + "@" + Mid(myString(J), posizione, 15)
                                            Guest_Name = Replace(Guest_Name, " ", "")
                                            Guest_Name = Replace(Guest_Name, "@", " ")
                                        End If
                                        Dim Language_Sams As String = "False"
                                        If Check_in(7) = True Then
                                            posizione = Check_in(8) + 1
                                            Language_Sams = Mid(myString(J), posizione, 3)
                                        End If
                                        Send_Check_OUT_Easy(Room_Number, Porta_Server, False)
                                        Threading.Thread.Sleep(6000)
                                        Send_Check_IN(Room_Number, Guest_Name, Language_Sams, False, Porta_Server)
                                    End If
                                End If
                                If Check_out(0) = "True" Then
                                    If myString(J).Contains(Check_out(1)) Then
                                        Dim posizione As Integer = Check_out(3) + 1
                                        Dim Room_Number As String = Mid(myString(J), posizione, 4)
                                        Room_Number = Replace(Room_Number, " ", "")
                                        Send_Check_OUT_Easy(Room_Number, Porta_Server, True)
                                    End If
                                End If
                                If Messaggio_PMS(0) = "True" Then
                                    If myString(J).Contains(Messaggio_PMS(1)) Then
                                        Dim posizione As Integer = Messaggio_PMS(3) + 1
                                        Dim Roomlist As String = Mid(myString(J), posizione, 4)
                                        Roomlist = Replace(Roomlist, " ", "")
                                        posizione = Messaggio_PMS(4) + 1
                                        ' The message text runs from the position to the end of
                                        ' the line. For example, a 30-character line with position
                                        ' 20 gives posizione 21 and length 10, so characters 21 to
                                        ' 30.
                                        Dim Message_Text As String = Mid(myString(J), posizione, (myString(J).Length - (posizione - 1)))
                                        Send_Message_PMS(Roomlist, Message_Text, Porta_Server)
                                    End If
                                End If
                            Catch ex As Exception
                                ChangeControlText(TxT_log, Now & " Error: " & Err.Description)
                            End Try
                        Next
                    End If
                End If
            End If
        End If
        ' Re-enables Timer_PMS on the UI thread, and the next tick starts a new run.
        Me.Invoke(_invokeMePMS)
    End Sub
    Private Sub Eseguo_Thread_Check_PMS()
        ' Turned off before the thread starts, so a tick cannot launch a second run while this one
        ' works.
        Me.Timer_PMS.Enabled = False
        Dim mythread As New System.Threading.Thread(AddressOf Check_PMS)
        mythread.Start()
    End Sub
    Private Sub _Stop_Thread_PMS()
        Me.Timer_PMS.Enabled = True
    End Sub
#End Region
#Region "Rooms and Lynk Function"
    ''' <summary>
    ''' Posts an empty body to /openapi/hello and returns the one character after
    ''' "&lt;statuscode&gt;" as an Integer. A failed request, or a character that will not convert,
    ''' returns -1.
    ''' </summary>
    Private Function Send_Check_ON_OFF(ByVal Ip_Address As String, ByVal Port_HTTP As String) As Integer 'Controlla lo stato di funzionamento dell'applicazione Server
        Try
            Dim client As New WebClient
            Dim responseData As Byte() = client.UploadData("http://" & Ip_Address & ":" & Port_HTTP & "/openapi/hello", "POST", System.Text.Encoding.UTF8.GetBytes(""))
            Dim srcHTML As String = System.Text.Encoding.ASCII.GetString(responseData)
            ' The waits in these calls run on the Check_PMS worker, spacing requests to the server
            ' without freezing the form.
            Threading.Thread.Sleep(3000)
            ' "<statuscode>" is 12 characters, so its 0-based index plus 13 is the 1-based Mid
            ' position of the character after the tag. For example, a tag at index 40 gives
            ' position 53.
            Dim position As Integer = srcHTML.IndexOf("<statuscode>") + 13
            ChangeControlText(TxT_log, "Send ACK to Server - Result from server: " & Return_Status_Code(Mid(srcHTML, position, 1)))
            Return Mid(srcHTML, position, 1)
        Catch ex As Exception
            ChangeControlText(TxT_log, "Error: " & Err.Description)
            Return -1
        End Try
    End Function
    ''' <summary>
    ''' End stops the process at once, without the usual form closing events.
    ''' </summary>
    Private Sub ToolStripButton1_Click(sender As Object, e As EventArgs) Handles ToolStripButton1.Click
        End
    End Sub
    Private Sub ToolStripButton2_Click(sender As Object, e As EventArgs) Handles ToolStripButton2.Click
        License.MdiParent = Me
        License.Show()
    End Sub
    Private Sub Timer_Licenze_Tick(sender As Object, e As EventArgs) Handles Timer_Licenze.Tick
        ' The timer stays off while the worker runs. Without internet it is switched back on and
        ' the check is retried at the next tick.
        Timer_Licenze.Enabled = False
        If Module1.Verifica_Internet_Base = True Then
            Dim mythread As New System.Threading.Thread(AddressOf Thread_VeriFy_License)
            mythread.Start()
        Else
            Me.Timer_Licenze.Enabled = True
        End If
    End Sub
    Private Sub Thread_VeriFy_License()
        Dim Errore_Lic As Byte = Carica_Dati_Licenza()
        If Errore_Lic = 7 Then
            If LANGUAGE_APP = "English" Then
                ChangeControlText(TxT_log, "License Error, the data are incorrect. Please contact info@vendor.example")
            Else
                ChangeControlText(TxT_log, "Errore Licenza, i dati sono incongruenti. Contattare info@vendor.example")
            End If
        End If
        Verify_Licenze()
        ' Invoke waits for the UI thread, where the timer is re-enabled and Verify_Licenze runs a
        ' second time.
        Me.Invoke(_invokeMe)
    End Sub

    ''' <summary>
    ''' Runs on the UI thread through _invokeMe, so the timer and Verify_Licenze are touched there.
    ''' </summary>
    Private Sub _Stop_Thread_VeriFy()
        Me.Timer_Licenze.Enabled = True
        Verify_Licenze()
    End Sub
    Private Sub ToolStripButton3_Click(sender As Object, e As EventArgs) Handles ToolStripButton3.Click
        Config_PMS.MdiParent = Me
        Config_PMS.Show()
    End Sub

    Private Sub ToolStripButton4_Click(sender As Object, e As EventArgs) Handles ToolStripButton4.Click
        Panel_log.Visible = True
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        Panel_log.Visible = False
    End Sub

    Private Sub ToolStripButton5_Click(sender As Object, e As EventArgs) Handles ToolStripButton5.Click
        Main_Config.MdiParent = Me
        Main_Config.Show()
    End Sub
    ''' <summary>
    ''' Schedules a CONFIRM message titled RECEPTION one minute ahead for the given rooms, with
    ''' closetime 150.
    ''' </summary>
    Private Sub Send_Message_PMS(ByVal roomlist As String, ByVal TextMessage As String, ByVal Port_HTTP As String)
        Try
            Dim client As New WebClient
            Dim Data_Send As String
            ' One configured system type gets the reserved time with seconds; every other type
            ' gets it to the minute.
            If Samsung_System = "Lynk Sinc 3" Then
                Data_Send = Format(Now.AddMinutes(1), "yyyyMMdd HH:mm:ss")
            Else
                Data_Send = Format(Now.AddMinutes(1), "yyyyMMdd HH:mm")
            End If
            Dim data As New Collections.Specialized.NameValueCollection()
            data.Add("roomlist", roomlist)
            data.Add("title", "RECEPTION")
            data.Add("message", TextMessage)
            data.Add("messagetype", "CONFIRM")
            data.Add("closetime", "150")
            data.Add("reservedtime", Data_Send)
            Dim response As Byte() = client.UploadValues("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/message", "POST", data)
            ' This response is decoded as UTF-8 and the others as ASCII; only the single status
            ' character is used either way.
            Dim resString As String = New System.Text.UTF8Encoding().GetString(response)
            Dim position As Integer = resString.IndexOf("<statuscode>") + 13
            Threading.Thread.Sleep(2000)
            client.Dispose()
            ChangeControlText(TxT_log, "Send Message to Room:" & roomlist & " - Result from server: " & Return_Status_Code(Mid(resString, position, 1)))
        Catch ex As Exception
            ChangeControlText(TxT_log, "Error: " & Err.Description)
        End Try
    End Sub

    ''' <summary>
    ''' Logging is False when this is the first half of a check-in, so only the check-in result is
    ''' logged then.
    ''' </summary>
    Private Sub Send_Check_OUT_Easy(ByVal Room_Number As String, ByVal Port_HTTP As String, ByVal Logging As Boolean)
        Try
            Dim client As New WebClient
            client.Headers.Add("roomnumber", Room_Number)
            Dim responseData As Byte() = client.UploadData("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/checkout", "DELETE", System.Text.Encoding.UTF8.GetBytes(""))
            Dim srcHTML As String = System.Text.Encoding.ASCII.GetString(responseData)
            Dim position As Integer = srcHTML.IndexOf("<statuscode>") + 13

            Threading.Thread.Sleep(2000)
            client.Dispose()
            If Logging = True Then
                ChangeControlText(TxT_log, Now & " Send Check-OUT soft Room:" & Room_Number & " - Result from server: " & Return_Status_Code(Mid(srcHTML, position, 1)))
            End If
        Catch ex As Exception
            ChangeControlText(TxT_log, Now & " Error: " & Err.Description)
        End Try
    End Sub
    Private Sub Send_Check_IN(ByVal Room_Number As String, ByVal Guest_Name As String, ByVal Language_Sams As String, ByVal Power_ON As Boolean, ByVal Port_HTTP As String)
        Try
            Dim RanNum As New Random
            Dim RanNumResult As Integer
            ' Next excludes its upper bound, so the number appended to the guest name is from
            ' 20000 to 49999.
            RanNumResult = RanNum.Next(20000, 50000)
            Dim client As New WebClient
            Dim MyLing As String = Caricar_Linguaggio(Language_Sams)
            ' Backslashes are doubled before quotes are escaped, so the backslashes added for
            ' quotes are not doubled again. For example, O"Neil with number 23456 becomes the name
            ' O\"Neil:23456 in the guestdetails JSON.
            client.Headers.Add("guestdetails", "{""1"":{""name"":""" + Replace(Replace(Guest_Name, "\", "\\"), """", "\""") + ":" & RanNumResult & """,""company"":""""}}")
            client.Headers.Add("roomnumber", Room_Number)
            client.Headers.Add("language", MyLing)
            client.Headers.Add("poweron", Power_ON.ToString)
            Dim responseData As Byte() = client.UploadData("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/multicheckin", "POST", System.Text.Encoding.UTF8.GetBytes(""))
            Dim srcHTML As String = System.Text.Encoding.ASCII.GetString(responseData)
            Dim position As Integer = srcHTML.IndexOf("<statuscode>") + 13

            Threading.Thread.Sleep(2000)
            client.Dispose()
            ChangeControlText(TxT_log, Now & " Send Check-IN " & Guest_Name & " Room:" & Room_Number & " " & Language_Sams & " - Result from server: " & Return_Status_Code(Mid(srcHTML, position, 1)))
        Catch ex As Exception
            ChangeControlText(TxT_log, Now & " Error: " & Err.Description)
        End Try
    End Sub
    ''' <summary>
    ''' Logs the whole raw response of /openapi/roominfo instead of a decoded status character.
    ''' </summary>
    Private Function Send_Check_Room_Info(ByVal Room_Number As String, ByVal Port_HTTP As String) As String
        Try
            Dim client As New WebClient
            client.Headers.Add("roomnumber", Room_Number)
            Dim responseData As Byte() = client.UploadData("http://" & Lynk_Server & ":" & Port_HTTP & "/openapi/roominfo", "POST", System.Text.Encoding.UTF8.GetBytes(""))
            Dim srcHTML As String = System.Text.Encoding.ASCII.GetString(responseData)
            Threading.Thread.Sleep(2000)
            Dim position As Integer = srcHTML.IndexOf("<statuscode>") + 13
            ChangeControlText(TxT_log, "Check Roominfo " & srcHTML)
        Catch ex As Exception
            ChangeControlText(TxT_log, "Error: " & Err.Description)
        End Try
    End Function
    Private Sub Timer_PMS_Tick(sender As Object, e As EventArgs) Handles Timer_PMS.Tick
        Eseguo_Thread_Check_PMS()
    End Sub
    Private Sub TxT_log_TextChanged(sender As Object, e As EventArgs) Handles TxT_log.TextChanged
        ' Once the log passes 32667 characters it is cleared. The caret is then put back at the
        ' start.
        If TxT_log.TextLength > 32667 Then
            TxT_log.Text = ""
        End If
        TxT_log.Select(0, 0)
    End Sub
    ''' <summary>
    ''' Opens Rooms; the Handles clause for this button is on ToolStripButton6_Click_1, which opens
    ''' Elenco_Rooms.
    ''' </summary>
    Private Sub ToolStripButton6_Click(sender As Object, e As EventArgs)
        Rooms.MdiParent = Me
        Rooms.Show()
    End Sub
    Private Sub Label_d_TextChanged(sender As Object, e As EventArgs) Handles Label_d.TextChanged
        ' CInt throws if the label holds no number. Below 1 day the expiry message and the buy
        ' button are shown; otherwise both are cleared.
        If CInt(Me.Label_d.Text) < 1 Then
            If LANGUAGE_APP = "English" Then
                Label_Error.Text = "License Expired"
            Else
                Label_Error.Text = "Licenza di utilizzo scaduta"
            End If
            Btn_Buy_License.Visible = True
        Else
            Label_Error.Text = ""
            Btn_Buy_License.Visible = False
        End If
    End Sub
    Private Sub Btn_Buy_License_Click(sender As Object, e As EventArgs) Handles Btn_Buy_License.Click
        Licenza_Scaduta.MdiParent = Me
        Licenza_Scaduta.Show()
    End Sub
    Private Sub Picture_Connesso_Click(sender As Object, e As EventArgs) Handles Picture_Connesso.Click
    End Sub
    Private Sub Picture_Disconnesso_Click(sender As Object, e As EventArgs) Handles Picture_Disconnesso.Click
        Main_Config.MdiParent = Me
        Main_Config.Show()
    End Sub
    Private Sub Rooms_OFF_Click(sender As Object, e As EventArgs) Handles Rooms_OFF.Click
        Elenco_Rooms.MdiParent = Me
        Elenco_Rooms.Show()
    End Sub

    Private Sub ToolStripButton6_Click_1(sender As Object, e As EventArgs) Handles ToolStripButton6.Click
        Elenco_Rooms.MdiParent = Me
        Elenco_Rooms.Show()
    End Sub
    Private Sub Panel_log_Paint(sender As Object, e As PaintEventArgs) Handles Panel_log.Paint
    End Sub

    Private Sub Rooms_ON_Click(sender As Object, e As EventArgs) Handles Rooms_ON.Click
        ' Uses the same below-1 rule as Check_PMS: an expired license opens the purchase window
        ' instead of the room commands.
        If Me.Label_d.Text < 1 Then
            Licenza_Scaduta.MdiParent = Me
            Licenza_Scaduta.Show()
        Else
            Rooms.MdiParent = Me
            Rooms.Show()
        End If
    End Sub

    Private Sub Timer_log_Tick(sender As Object, e As EventArgs) Handles Timer_log.Tick
        ' One file per day, named by day, month and year. When file logging is off, the buffer is
        ' still emptied so it does not keep growing.
        Dim Path_File_Log As String = Program_Path & "\" & Format(Now, "dd-MM-yyyy") & ".log"
        If Logging_To_File = False Then
            Log_Text = ""
        ElseIf File.Exists(Path_File_Log) Then
            Dim w As StreamWriter
            w = File.AppendText(Path_File_Log)
            w.Write(Log_Text)
            w.Close()
            Log_Text = ""
        ElseIf File.Exists(Path_File_Log) = False Then
            Dim w As StreamWriter
            w = New StreamWriter(Path_File_Log)
            w.Write(Log_Text)
            w.Close()
            Log_Text = ""
        End If
    End Sub
#End Region
End Class
