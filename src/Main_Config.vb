' A configuration form that loads settings from option2.xml under Program_Path into its controls,
' validates them, writes them back and then ends the application. It also reports whether a
' Windows service named SolteRa exists and is running, and can install or remove that service by
' running nssm.exe several times in sequence. StatoServizio returns a string code, and
' verifica_Servizio turns that code into the visibility of the two service pictures and the text
' of the status label. The load event, Timer_Service and both service buttons all call
' verifica_Servizio.
Imports System.Xml
Imports System.ServiceProcess

Public Class Main_Config
    Private Sub Form_Language()

        ' Only the exact value "English" relabels the controls; any other language keeps the
        ' designer texts.
        If LANGUAGE_APP = "English" Then
            Me.Text = "Main Configuration"
            Label1.Text = "TCP Port"
            Label21.Text = "Samsung Solution"
            Label17.Text = "Time (sec.) to every PMS connection"
            Label2.Text = "Language application"
            CheckBox1.Text = "Enable logging in file"

        End If

    End Sub

    Private Sub Config_Main_Load(sender As Object, e As EventArgs) Handles Me.Load

        Form_Language()

        DB_OLE.ConnectionString = Connection_String_DB
        ' Chiamata caricamento dati dal file
        Call Carica_Dati_Conf()

        ' Mette il focus sul primo text box subito dopo il caricamento della form
        TxT_Config_Server.Select()

        ' The help icon is hidden while Start_Form shows its connected picture.
        If Start_Form.Picture_Connesso.Visible = True Then
            Picture_Help.Visible = False
        End If

        verifica_Servizio()
    End Sub
    ''' <summary>
    ''' StatoServizio yields only "-7", "1" or "0". Both "1" and "0" show Service_ON, so a stopped
    ''' but installed service still offers removal rather than installation.
    ''' </summary>
    Private Sub verifica_Servizio()
        Dim serviceName As String = "SolteRa"
        Dim myService As String
        myService = StatoServizio(serviceName)

        Select Case myService

            Case "-7"
                Service_ON.Visible = False
                Service_OFF.Visible = True
                Label_Service.Text = "Service not installed"

            Case "1"
                Service_ON.Visible = True
                Service_OFF.Visible = False
                Label_Service.Text = "Service installed and running...."

            Case "0"
                Service_ON.Visible = True
                Service_OFF.Visible = False
                Label_Service.Text = "Service installed but STOPPED"

        End Select


    End Sub
    ''' <summary>
    ''' Checks stop at the first empty field, so only one error message shows at a time. Time_PMS
    ''' and CheckBox1 are not checked because they always hold a value.
    ''' </summary>
    Private Sub Btn_Salva_Click(sender As Object, e As EventArgs) Handles Btn_Salva.Click

        If TxT_Config_Server.Text = "" Then
            Label_Error.Text = "Please set Server IP Address"
            Exit Sub
        End If

        If TxT_porta.Text = "" Then
            Label_Error.Text = "Please set Server TCP Server port"
            Exit Sub
        End If

        If Cbo_Samsung_System.Text = "" Then
            Label_Error.Text = "Please set Samsung Solution"
            Exit Sub
        End If

        If Combo_Lingua.Text = "" Then
            Label_Error.Text = "Please set Language for Software"
            Exit Sub
        End If

        If TxT_Config_Web_Update.Text = "" Then
            Label_Error.Text = "Please set Server for web-update"
            Exit Sub
        End If

        Label_Error.Text = ""

        ' Scrive dati in file
        Dim settings As New XmlWriterSettings()
        settings.Indent = True
        ' XmlWriter.Create replaces any existing file. The element names written below must match
        ' those Carica_Dati_Conf looks for, or the value will not load back.
        Dim w As XmlWriter = XmlWriter.Create(Program_Path & "\option2.xml", settings)

        With w
            ' Tag iniziale documento
            .WriteStartDocument()
            .WriteComment("Local_Config")

            ' Tag iniziale dei dati
            .WriteStartElement("Data")

            ' Lynk_Server
            .WriteStartElement("Lynk_Server")
            .WriteString(TxT_Config_Server.Text)
            .WriteEndElement()

            ' Port_server
            .WriteStartElement("Port_Server")
            .WriteString(TxT_porta.Text)
            .WriteEndElement()

            ' Server_Web_Update
            .WriteStartElement("Server_Web_Update")
            .WriteString(TxT_Config_Web_Update.Text)
            .WriteEndElement()

            ' Samsung System
            .WriteStartElement("Samsung_System")
            .WriteString(Cbo_Samsung_System.Text)
            .WriteEndElement()

            ' Language application
            .WriteStartElement("Language_App")
            .WriteString(Combo_Lingua.Text)
            .WriteEndElement()

            ' Tempo elaborazione PMS
            .WriteStartElement("Check_PMS_Time")
            .WriteString(Time_PMS.Value)
            .WriteEndElement()

            .WriteStartElement("Log_File")
            ' The Boolean is written as its string form, "True" or "False", which is what the
            ' loader compares against.
            .WriteString(CheckBox1.Checked)
            .WriteEndElement()

            ' Tag finale documento
            .WriteEndDocument()
            .Close()

        End With

        MsgBox("Config data saved. Restart program")
        ' The bare End after closing terminates the whole process, so the saved settings only take
        ' effect when the program is started again.
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' Reads the file node by node and copies each known element's inner text into its control.
    ''' Unknown elements are ignored, and absent ones leave the control unchanged.
    ''' </summary>
    Private Sub Carica_Dati_Conf()
        Dim r As XmlReader = Nothing
        Try
            Dim Fnome As String = Program_Path & "\option2.xml"
            ' A missing or unreadable file throws here and goes straight to the Catch, so the form
            ' keeps its designer values.
            r = New XmlTextReader(Fnome)
            Dim output As String
            While (r.Read())
                Select Case r.NodeType
                    Case XmlNodeType.Element
                        If r.Name = "Lynk_Server" Then
                            TxT_Config_Server.Text = r.ReadInnerXml.ToString
                        End If

                        If r.Name = "Port_Server" Then
                            TxT_porta.Text = r.ReadInnerXml.ToString
                        End If

                        If r.Name = "Server_Web_Update" Then
                            TxT_Config_Web_Update.Text = r.ReadInnerXml.ToString
                        End If

                        If r.Name = "Samsung_System" Then
                            Cbo_Samsung_System.Text = r.ReadInnerXml.ToString
                        End If

                        If r.Name = "Language_App" Then
                            Combo_Lingua.Text = r.ReadInnerXml.ToString
                        End If

                        If r.Name = "Check_PMS_Time" Then
                            ' A value that is not a number, or lies outside the 40 to 999 range of
                            ' Time_PMS, throws. The Catch then stops loading and closes the file, so
                            ' later elements such as Log_File keep their designer defaults. The same
                            ' happens when the file is missing.
                            Time_PMS.Value = CInt(r.ReadInnerXml.ToString)
                        End If

                        If r.Name = "Log_File" Then
                            output = r.ReadInnerXml.ToString
                            ' Only the exact text "False" unchecks the box; any other content,
                            ' including empty, checks it.
                            If output = "False" Then
                                CheckBox1.Checked = False
                            Else
                                CheckBox1.Checked = True
                            End If
                        End If


                End Select
            End While
            r.Close()
        Catch ex As Exception
            ' The error is swallowed, so the form opens with whatever values were loaded before
            ' the failure.
            If r IsNot Nothing Then r.Close()

        End Try

    End Sub

    Private Sub Picture_Help_Click(sender As Object, e As EventArgs) Handles Picture_Help.Click

        ' The help window opens as an MDI child of Start_Form.
        Pop_up_Help.MdiParent = Start_Form

        Pop_up_Help.Show()

    End Sub

    Private Sub Service_OFF_Click(sender As Object, e As EventArgs) Handles Service_OFF.Click
        Dim response As Integer
        Dim Message As String = "Do you want install Soltera on windows services?"
        response = MsgBox(Message, vbYesNo, "Main Config ")
        If response = vbYes Then
            Label_Service.Text = "Waiting....."

            ' One Process object is reused. Each Start runs nssm.exe again with the Arguments set
            ' just before it, and each WaitForExit keeps the steps in order: install, then set
            ' auto-start, then start.
            Dim p As New System.Diagnostics.Process()
            p.StartInfo.FileName = Program_Path & "\nssm.exe"
            p.StartInfo.UseShellExecute = True
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden
            ' The executable path is wrapped in quotes so that a Program_Path containing spaces
            ' reaches nssm as one argument.
            p.StartInfo.Arguments = "install SolteRa """ & Program_Path & "\SolteRa.exe"""
            p.Start()
            p.WaitForExit()

            p.StartInfo.Arguments = "set SolteRa Start SERVICE_AUTO_START"
            p.Start()
            p.WaitForExit()

            p.StartInfo.Arguments = "start SolteRa"
            p.Start()

            p.WaitForExit()
            ' Blocks the UI thread for two seconds so the service has time to change state before
            ' the status is read again.
            System.Threading.Thread.Sleep(2000)
            verifica_Servizio()

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts at "0". Each non-matching service sets "-7", and the match sets "1" or "0" and leaves
    ''' the loop. For services [A, SolteRa stopped], A gives "-7", then SolteRa gives "0", so the
    ''' result is "0". With no match, the last service leaves "-7". An empty list returns "0".
    ''' </summary>
    Private Function StatoServizio(nomeServizio As String)
        Dim risultato As String
        risultato = "0"

        For Each servizio As ServiceController In ServiceController.GetServices


            If servizio.ServiceName = nomeServizio Then
                If servizio.Status = ServiceControllerStatus.Running Then
                    risultato = "1"
                Else
                    risultato = "0"
                End If

                ' Only the matched controller is closed before the loop exits.
                servizio.Close()
                Exit For
            Else
                risultato = "-7"
            End If

        Next

        Return risultato
    End Function

    ''' <summary>
    ''' Polls the service state so the pictures follow changes made outside this form.
    ''' </summary>
    Private Sub Timer_Service_Tick(sender As Object, e As EventArgs) Handles Timer_Service.Tick
        verifica_Servizio()

    End Sub

    Private Sub Service_ON_Click(sender As Object, e As EventArgs) Handles Service_ON.Click
        Dim response As Integer
        Dim Message As String = "Do you want remove Soltera from windows services?"
        response = MsgBox(Message, vbYesNo, "Main Config ")
        If response = vbYes Then
            Label_Service.Text = "Waiting....."

            Dim p As New System.Diagnostics.Process()
            p.StartInfo.FileName = Program_Path & "\nssm.exe"
            p.StartInfo.UseShellExecute = True
            p.StartInfo.WindowStyle = ProcessWindowStyle.Hidden

            ' The service is stopped and waited on before the remove command runs.
            p.StartInfo.Arguments = "stop SolteRa"
            p.Start()
            p.WaitForExit()

            ' The "confirm" argument lets nssm remove the service without its interactive prompt,
            ' which the hidden window could not show.
            p.StartInfo.Arguments = "remove SolteRa confirm"
            p.Start()

            p.WaitForExit()
            System.Threading.Thread.Sleep(2000)
            verifica_Servizio()

        Else
            Exit Sub
        End If
    End Sub
End Class
