''' <summary>
''' A settings dialog that configures how the shared text file exchanged with the PMS is parsed for
''' check-in, check-out and message records, and saves those settings to option_pms.xml. On load it
''' splits the SEP-joined settings strings into the controls, and it can also load a brand's
''' defaults from the parsing_operations table. Nearly every control change calls Anteprima_Check,
''' which rebuilds sample lines in Label_Anteprima so the layout can be checked before saving.
''' Button1 validates the enabled sections, writes the XML, updates the shared PMS variables, calls
''' Carica_Variabili_PMS and closes the form.
''' </summary>
Public Class Config_PMS
    Private Sub Form_Language()
        ' Captions are replaced only for "English"; any other language keeps the designer text.
        ' Some labels share the same caption because each of the three record sections has its own
        ' copy of the field.
        If LANGUAGE_APP = "English" Then
            Label5.Text = "Text file shared from PMS"
            Label1.Text = "Load config from commercial PMS"
            Button4.Text = "Load"
            Me.GroupBox6.Text = "Data PMS connection "
            Label16.Text = "Pre-String Identify"
            Label2.Text = "Pre-String Identify"
            Label15.Text = "Pre-String Identify"
            Label3.Text = "Text separator"
            Label11.Text = "Text separator"
            Label14.Text = "Text separator"
            Label6.Text = "Field number position"
            Label10.Text = "Message"
            Chk_MSG.Text = "Send a Message"
            Me.Text = "Configuration with PMS"
            Me.Radio_Type_Separator1.Text = "Text separator"
            Me.Radio_Type_Separator2.Text = "Fixed length text"
            Chk_storico.Text = "Text file shared will be deleted on every operation"
            Label13.Text = "Type of text separator"
            Radio_Type_Separator1.Text = "Text Separator"
            Radio_Type_Separator2.Text = "Fixed lenght text"
        End If
    End Sub

    Private Sub Configurazione_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form_Language()


        ' The connection string must be set before Carica_Combo_Brand runs, because that method
        ' queries through DB_OLE.
        DB_OLE.ConnectionString = Connection_String_DB


        Call Carica_Combo_Brand()

        ' Any failure while loading, such as a stored string with too few fields, text that cannot
        ' convert to Boolean, or a number outside a NumericUpDown's range, is swallowed. Controls
        ' filled before the failure keep their loaded values and the rest keep their designer
        ' defaults.
        Try
            '1 testo 0 lunghezza

            If Tipo_Separatore = False Then
                ' False selects fixed-length mode. Checking a radio raises its CheckedChanged
                ' event, which runs Verifica_Selezione and a preview refresh.
                Radio_Type_Separator2.Checked = True
            Else
                Radio_Type_Separator1.Checked = True
            End If

            ' The declared size is discarded because Split returns a new array sized by the stored
            ' string. Index 0 holds the "delete after every operation" flag as "True"/"False"
            ' text, which converts implicitly to Boolean.
            Dim Pms_xml(1) As String
            Pms_xml = Pms_File_Rooms.Split(SEP)
            Chk_storico.Checked = Pms_xml(0) 'storico
            Pms_File_Delete = Pms_xml(0)

            TxT_File_Scambio.Text = Pms_File

            ' The field order must match the PMS_Check_IN string written in Button1_Click: enabled
            ' flag, pre-string, separator, room position, name position, surname flag, surname
            ' position, language flag and language position, at indices 0 to 8.
            Dim pms_In(9) As String
            pms_In = Pms_Check_In.Split(SEP)
            Chk_IN.Checked = pms_In(0)
            TxT_PreString.Text = pms_In(1)
            Separatore_testo.Text = pms_In(2)
            ' Position strings convert implicitly to the NumericUpDown Value. A value outside the
            ' control's Minimum/Maximum throws, which ends loading through the Catch.
            Pos_Rooms.Value = pms_In(3)
            Pos_Nome.Value = pms_In(4)
            Chk_Cognome.Checked = pms_In(5)
            Position_Cognome.Value = pms_In(6)
            Chk_Lingua.Checked = pms_In(7)
            Position_Lingua.Value = pms_In(8)

            Dim pms_Out(3) As String
            ' Check-out has four fields: enabled flag, pre-string, separator and the room number
            ' position.
            pms_Out = Pms_Check_OUT.Split(SEP)
            Chk_Out.Checked = pms_Out(0)
            TxT_PreString_Cout.Text = pms_Out(1)
            TxT_Separatore_CkOut.Text = pms_Out(2)
            Position_ChOut.Value = pms_Out(3)

            Dim pms_Message(4) As String
            ' Messages have five fields: enabled flag, pre-string, separator, destination room
            ' position and message text position.
            pms_Message = Pms_Msg.Split(SEP)
            Chk_MSG.Checked = pms_Message(0)
            TxT_Pre_Str_Msg.Text = pms_Message(1)
            TxT_Separator_Msg.Text = pms_Message(2)
            Pos_Msg.Value = pms_Message(3)
            Pos_Text_MSG.Value = pms_Message(4)

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' Binds Cbo_Brand to every brand row, shown by name with id as SelectedValue. Button4_Click
    ''' passes that id as its query parameter. The data adapter opens and closes DB_OLE itself when
    ''' the connection is closed.
    ''' </summary>
    Private Sub Carica_Combo_Brand()

        Dim Sql As String = "SELECT brand,id From brand_name order by 1 "

        Dim db_command As OleDb.OleDbCommand
        db_command = New OleDb.OleDbCommand(Sql, DB_OLE)
        Dim db_data As New DataSet
        Dim adapterSQL As New OleDb.OleDbDataAdapter
        adapterSQL.SelectCommand = db_command
        adapterSQL.Fill(db_data, "brand_name")
        Cbo_Brand.DataSource = db_data.Tables("brand_name")
        Cbo_Brand.DisplayMember = "brand"
        Cbo_Brand.ValueMember = "id"
        adapterSQL.Dispose()
        db_data.Dispose()
    End Sub

    ''' <summary>
    ''' The surname position can be edited only while the surname field is in use. The preview is
    ''' refreshed either way.
    ''' </summary>
    Private Sub Chk_Cognome_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Cognome.CheckedChanged
        If Chk_Cognome.Checked = True Then
            Label_Cognome.Enabled = True
            Position_Cognome.Enabled = True
        Else
            Label_Cognome.Enabled = False
            Position_Cognome.Enabled = False
        End If
        Anteprima_Check()

    End Sub

    ''' <summary>
    ''' Same pattern as the surname field, and the language help picture is shown or hidden with it.
    ''' </summary>
    Private Sub Chk_Lingua_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Lingua.CheckedChanged
        If Chk_Lingua.Checked = True Then
            Picture_Lang.Visible = True
            Label_Lingua.Enabled = True
            Position_Lingua.Enabled = True
        Else
            Picture_Lang.Visible = False
            Label_Lingua.Enabled = False
            Position_Lingua.Enabled = False
        End If
        Anteprima_Check()

    End Sub

    Private Sub TxT_PreString_TextChanged(sender As Object, e As EventArgs) Handles TxT_PreString.TextChanged
        Anteprima_Check()
    End Sub

    ''' <summary>
    ''' Rebuilds the preview, with one line per enabled section in the order check-in, check-out,
    ''' message. Each line is built from sample values: room "101", a sample name, surname and
    ''' language code, or "Text Message". The line uses separated or fixed-length layout depending
    ''' on Radio_Type_Separator1.
    ''' </summary>
    Private Sub Anteprima_Check()

        Label_Anteprima.Text = ""
        Dim Sep_In As String = Separatore_testo.Text
        Dim Sep_Out As String = TxT_Separatore_CkOut.Text
        Dim Sep_Msg As String = TxT_Separator_Msg.Text
        If Radio_Type_Separator1.Checked = False Then
            Sep_In = " "
            Sep_Out = " "
            Sep_Msg = " "
        End If

        ' Campi is the largest configured position and sets the field count. The surname and
        ' language positions count even when their checkboxes are off.
        If Chk_IN.Checked = True Then
            'caso di default
            Dim Campi As Integer = Pos_Rooms.Value
            If Campi < Pos_Nome.Value Then : Campi = Pos_Nome.Value : End If
            If Campi < Position_Cognome.Value Then : Campi = Position_Cognome.Value : End If
            If Campi < Position_Lingua.Value Then : Campi = Position_Lingua.Value : End If
            Try
                Dim Messaggio_IN As String 'caso di default
                Messaggio_IN = TxT_PreString.Text
                If Radio_Type_Separator1.Checked = True Then
                    ' Appending Campi-1 separator-plus-blank pieces makes Split return Campi
                    ' elements, so every 1-based position up to Campi has a slot. Example:
                    ' pre-string "CI", separator "|", room position 2, name position 3 and Campi 3
                    ' give "CI|  |  ", which splits into three elements. Room goes to index 1 and
                    ' the name to index 2, producing "CI|101|" followed by the sample name.
                    For x As Integer = 0 To Campi - 2
                        Messaggio_IN = Messaggio_IN & Sep_In & "  "
                    Next
                    Dim Lista_In(Campi - 2) As String
                    Lista_In = Messaggio_IN.Split(Sep_In)

                    ' Positions are 1-based, so position 1 overwrites the pre-string element. When
                    ' two positions are equal, the later assignment wins.
                    Lista_In(Pos_Rooms.Value - 1) = 101
                    Lista_In(Pos_Nome.Value - 1) = "Mario"
                    If Chk_Cognome.Checked = True Then
                        Lista_In(Position_Cognome.Value - 1) = "Rossi"
                    End If
                    If Chk_Lingua.Checked = True Then
                        Lista_In(Position_Lingua.Value - 1) = "ENG"
                    End If

                    Messaggio_IN = Lista_In(0)
                    For x As Integer = 1 To Lista_In.Count - 1
                        Messaggio_IN = Messaggio_IN & Sep_In & Lista_In(x)

                    Next
                ElseIf Radio_Type_Separator1.Checked = False Then
                    Messaggio_IN = TxT_PreString.Text
                    ' In fixed-length mode positions are 0-based character offsets. Padding to
                    ' Campi+10 keeps every offset inside the string. Each Insert shifts everything
                    ' after it right. An insert at an offset lower than an earlier one therefore
                    ' pushes the earlier value along, so the preview depends on the order room,
                    ' name, surname, language. Example: "CI" with room 2 and name 5 gives "CI101"
                    ' followed by the name.
                    Messaggio_IN = Messaggio_IN.PadRight(Campi + 10, " "c)
                    Messaggio_IN = Messaggio_IN.Insert(Pos_Rooms.Value, "101")
                    Messaggio_IN = Messaggio_IN.Insert(Pos_Nome.Value, "Mario")
                    If Chk_Cognome.Checked = True Then
                        Messaggio_IN = Messaggio_IN.Insert(Position_Cognome.Value, "Rossi")
                    End If
                    If Chk_Lingua.Checked = True Then
                        Messaggio_IN = Messaggio_IN.Insert(Position_Lingua.Value, "ENG")
                    End If
                End If


                Label_Anteprima.Text = Messaggio_IN
                Label_Anteprima.Visible = True

            Catch ex As Exception
                ' Any exception, for example an empty separator, replaces the check-in preview
                ' with "Errore". Later sections still append their lines after it.
                Label_Anteprima.Text = "Errore"

            End Try
        End If

        If Chk_Out.Checked = True Then
            'Validazione PMS OUT
            Try
                Dim Messaggio_Out As String 'caso di default
                ' Check-out has a single positioned field, so its position alone sets the field
                ' count.
                Dim Campi As Integer = Position_ChOut.Value

                Messaggio_Out = TxT_PreString_Cout.Text


                If Radio_Type_Separator1.Checked = True Then

                    For x As Integer = 0 To Campi - 2
                        Messaggio_Out = Messaggio_Out & Sep_Out & "  "
                    Next
                    Dim Lista_Out(Campi - 2) As String
                    Lista_Out = Messaggio_Out.Split(Sep_Out)

                    ' The 1-based position selects the slot, exactly as in the check-in branch.
                    ' Position 1 replaces the pre-string.
                    Lista_Out(Position_ChOut.Value - 1) = 101

                    Messaggio_Out = Lista_Out(0)
                    For x As Integer = 1 To Lista_Out.Count - 1
                        Messaggio_Out = Messaggio_Out & Sep_Out & Lista_Out(x)
                    Next

                ElseIf Radio_Type_Separator1.Checked = False Then

                    Messaggio_Out = TxT_PreString_Cout.Text
                    Messaggio_Out = Messaggio_Out.PadRight(Campi + 10, " "c)
                    Messaggio_Out = Messaggio_Out.Insert(Position_ChOut.Value, "101")

                End If
                ' The line is appended after a line break, so when check-in is disabled the
                ' preview starts with an empty line.
                Label_Anteprima.Text = Label_Anteprima.Text & vbCrLf & Messaggio_Out
                Label_Anteprima.Visible = True
            Catch ex As Exception
                Label_Anteprima.Text = "Errore"
            End Try

        End If
        If Chk_MSG.Checked = True Then

            ' The field count is the larger of the destination room position and the message text
            ' position.
            Dim Campi As Integer = Pos_Msg.Value
            If Campi < Pos_Text_MSG.Value Then : Campi = Pos_Text_MSG.Value : End If
            Dim Messaggio_Msg As String = TxT_Pre_Str_Msg.Text

            Try

                'carica prestringa tipo di messaggio per gestione casella fissa
                If Radio_Type_Separator1.Checked = True Then

                    For x As Integer = 0 To Campi - 2
                        Messaggio_Msg = Messaggio_Msg & Sep_Msg & "  "
                    Next
                    Dim Lista_Msg(Campi - 2) As String
                    Lista_Msg = Messaggio_Msg.Split(Sep_Msg)

                    Lista_Msg(Pos_Msg.Value - 1) = 101
                    Lista_Msg(Pos_Text_MSG.Value - 1) = "Text Message"

                    Messaggio_Msg = Lista_Msg(0)
                    For x As Integer = 1 To Lista_Msg.Count - 1
                        Messaggio_Msg = Messaggio_Msg & Sep_Msg & Lista_Msg(x)
                    Next

                ElseIf Radio_Type_Separator1.Checked = False Then
                    Messaggio_Msg = TxT_Pre_Str_Msg.Text
                    Messaggio_Msg = Messaggio_Msg.PadRight(Campi + 10, " "c)
                    Messaggio_Msg = Messaggio_Msg.Insert(Pos_Msg.Value, "101")
                    ' The text is inserted after the room number, so when the text offset is lower
                    ' than the room offset, the room number is pushed right by the text length.
                    Messaggio_Msg = Messaggio_Msg.Insert(Pos_Text_MSG.Value, "Text Message")
                End If

                Label_Anteprima.Text = Label_Anteprima.Text & vbCrLf & Messaggio_Msg
                Label_Anteprima.Visible = True
            Catch ex As Exception
                ' On failure the whole preview becomes "ERROR", which discards any check-in and
                ' check-out lines already built.
                Label_Anteprima.Text = "ERROR"
            End Try

        End If

    End Sub

    Private Sub Separatore_testo_TextChanged(sender As Object, e As EventArgs) Handles Separatore_testo.TextChanged
        Anteprima_Check()
    End Sub

    Private Sub Pos_Rooms_ValueChanged(sender As Object, e As EventArgs) Handles Pos_Rooms.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub Pos_Nome_ValueChanged(sender As Object, e As EventArgs) Handles Pos_Nome.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub Position_Cognome_ValueChanged(sender As Object, e As EventArgs) Handles Position_Cognome.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub Position_Lingua_ValueChanged(sender As Object, e As EventArgs) Handles Position_Lingua.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub TxT_PreString_Cout_TextChanged(sender As Object, e As EventArgs) Handles TxT_PreString_Cout.TextChanged
        Anteprima_Check()
    End Sub

    Private Sub TxT_Separatore_CkOut_TextChanged(sender As Object, e As EventArgs) Handles TxT_Separatore_CkOut.TextChanged
        Anteprima_Check()
    End Sub

    Private Sub Position_ChOut_ValueChanged(sender As Object, e As EventArgs) Handles Position_ChOut.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub TxT_Pre_Str_Msg_TextChanged(sender As Object, e As EventArgs) Handles TxT_Pre_Str_Msg.TextChanged
        Anteprima_Check()
    End Sub

    Private Sub TxT_Separator_Msg_TextChanged(sender As Object, e As EventArgs) Handles TxT_Separator_Msg.TextChanged
        Anteprima_Check()
    End Sub

    Private Sub Pos_Msg_ValueChanged(sender As Object, e As EventArgs) Handles Pos_Msg.ValueChanged
        Anteprima_Check()
    End Sub

    Private Sub Chk_IN_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_IN.CheckedChanged
        Anteprima_Check()
    End Sub

    Private Sub Chk_Out_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_Out.CheckedChanged
        Anteprima_Check()
    End Sub

    Private Sub Chk_MSG_CheckedChanged(sender As Object, e As EventArgs) Handles Chk_MSG.CheckedChanged
        Anteprima_Check()
    End Sub

    ''' <summary>
    ''' The dialog result is not checked. The chosen path reaches TxT_File_Scambio only through the
    ''' FileOk handler, so cancelling leaves the box unchanged.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        'carica file pms
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "Text file (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = "c:\"
        OpenFileDialog1.ShowDialog()
    End Sub

    Private Sub OpenFileDialog1_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        TxT_File_Scambio.Text = OpenFileDialog1.FileName

    End Sub

    ''' <summary>
    ''' Loads the default layout of the selected brand from parsing_operations. Each row's
    ''' operazione code chooses the section it fills: 1 for check-in, 2 for check-out and 4 for
    ''' messages. Separated mode is set first, but every row's separator column (index 9) sets the
    ''' radios again, so the last row read decides the final mode.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        'TIPO DI SEPARATORE IMPOSTATO DI DEFAULT

        Radio_Type_Separator1.Checked = True

        Dim DB_Command As OleDb.OleDbCommand = DB_OLE.CreateCommand
        DB_Command.CommandText = "SELECT parsing_operations.operazione, parsing_operations.text_separator, parsing_operations.pre_pars, parsing_operations.position_room_number, parsing_operations.position_guest_name, parsing_operations.position_last_name, parsing_operations.position_language,parsing_operations.position_text_add,parsing_operations.position_text_msg,parsing_operations.separator FROM parsing_operations where parsing_operations.id_brand=?;"
        ' OleDb uses positional "?" markers, so the single parameter binds to id_brand.
        DB_Command.Parameters.AddWithValue("?", Cbo_Brand.SelectedValue)
        ' The connection is opened only when closed. The Finally below closes it regardless, so
        ' the form never leaves DB_OLE open after this method.
        If DB_OLE.State = ConnectionState.Closed Then
            DB_OLE.Open()
        End If
        Dim Reader_Temp As OleDb.OleDbDataReader = DB_Command.ExecuteReader
        ' A row that does not fit the form throws out of here, and the reader and connection are
        ' closed all the same.
        Try
            While Reader_Temp.Read
                If Reader_Temp.GetValue(0) = 1 Then             'OPERAZIONE è UGUALE AD 1 ALLORA CARICO I DATI PMS IN
                    Separatore_testo.Text = Reader_Temp.GetString(1)
                    TxT_PreString.Text = Reader_Temp.GetString(2)
                    Pos_Rooms.Value = Reader_Temp.GetValue(3)
                    Pos_Nome.Value = Reader_Temp.GetValue(4)
                    ' A zero surname position means the brand does not send a surname. The zero is
                    ' still assigned to Position_Cognome below.
                    If Reader_Temp.GetValue(5) = 0 Then
                        Chk_Cognome.Checked = False
                    Else
                        Chk_Cognome.Checked = True
                    End If
                    Position_Cognome.Value = Reader_Temp.GetValue(5)
                    If Reader_Temp.GetValue(6) = 0 Then
                        Chk_Lingua.Checked = False
                    Else
                        Chk_Lingua.Checked = True
                    End If

                    Position_Lingua.Value = Reader_Temp.GetValue(6)
                ElseIf Reader_Temp.GetValue(0) = 2 Then         'OPERAZIONE E' UGUALE A 2 CARICO I DATI PMS OUT
                    TxT_Separatore_CkOut.Text = Reader_Temp.GetString(1)
                    TxT_PreString_Cout.Text = Reader_Temp.GetString(2)
                    Position_ChOut.Value = Reader_Temp.GetValue(3)
                ElseIf Reader_Temp.GetValue(0) = 4 Then         'OPERAZIONE E' UGUALE A 4 CARICO I DATI PMS SEND MESSAGE
                    TxT_Separator_Msg.Text = Reader_Temp.GetString(1) 'SEPARATORE SEND MESSAGE
                    TxT_Pre_Str_Msg.Text = Reader_Temp.GetString(2) 'PRESTRINGA SEND MESSAGE
                    ' Message rows keep their positions in columns 7 and 8 rather than 3, which
                    ' the other operations use.
                    Pos_Msg.Value = Reader_Temp.GetValue(7) 'COLONNA DEL NUMERO CAMERA DI DESTIAZIONE
                    Pos_Text_MSG.Value = Reader_Temp.GetValue(8) 'COLONNA DEL MESSAGGIO
                End If
                If Reader_Temp.GetValue(9) = 0 Then
                    Radio_Type_Separator1.Checked = False
                    Radio_Type_Separator2.Checked = True
                Else
                    Radio_Type_Separator1.Checked = True
                    Radio_Type_Separator2.Checked = False
                End If
            End While
        Finally
            Reader_Temp.Close()
            DB_OLE.Close()
        End Try
        ' The control assignments above already refresh the preview one by one. This final call
        ' makes sure it reflects the complete loaded state.
        Anteprima_Check()
    End Sub

    Private Sub Pos_Text_MSG_ValueChanged(sender As Object, e As EventArgs) Handles Pos_Text_MSG.ValueChanged
        Anteprima_Check()

    End Sub

    ''' <summary>
    ''' Validation runs in the order exchange file, check-in, check-out, message. The first failure
    ''' shows a localized message and returns before anything is written.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        'MISE CHECK PRECARICATI
        If TxT_File_Scambio.Text = "" Then
            If LANGUAGE_APP = "English" Then
                Label_Error.Text = "No text file selected"
            Else
                Label_Error.Text = "File di scambio non valorizzato"
            End If
            Exit Sub
        End If
        ' The separator boxes are required only in separated mode; fixed-length mode hides them.
        If Chk_IN.Checked = True Then
            ' A section's pre-string is always required, while its separator is required only in
            ' separated mode.
            If TxT_PreString.Text = "" Or (Radio_Type_Separator1.Checked And Separatore_testo.Text = "") Then
                If LANGUAGE_APP = "English" Then
                    Label_Error.Text = "No data into Check-IN form"
                Else
                    Label_Error.Text = "Campi dati Check_IN da valorizzare"
                End If
                Exit Sub
            End If
        End If
        If Chk_Out.Checked = True Then
            If TxT_PreString_Cout.Text = "" Or (Radio_Type_Separator1.Checked And TxT_Separatore_CkOut.Text = "") Then
                If LANGUAGE_APP = "English" Then
                    Label_Error.Text = "No data into Check-OK form"
                Else
                    Label_Error.Text = "Campi dati Check_OUT da valorizzare"
                End If
                Exit Sub
            End If
        End If
        If Chk_MSG.Checked = True Then
            If TxT_Pre_Str_Msg.Text = "" Or (Radio_Type_Separator1.Checked And TxT_Separator_Msg.Text = "") Then
                If LANGUAGE_APP = "English" Then
                    Label_Error.Text = "No data into Message form"
                Else
                    Label_Error.Text = "Campi dati Messaggio da valorizzare"
                End If
                Exit Sub
            End If
        End If
        ' Clears any earlier validation message before saving.
        Label_Error.Text = ""
        Dim Settings As New Xml.XmlWriterSettings
        Settings.Indent = True
        ' XmlWriter.Create replaces any existing option_pms.xml in Program_Path.
        Dim writer As Xml.XmlWriter = Xml.XmlWriter.Create(Program_Path & "\option_pms.xml", Settings)
        With writer
            .WriteStartDocument()
            .WriteComment("Local_Config_PMS")
            .WriteStartElement("Data")
            .WriteStartElement("File_Shared")
            .WriteString(TxT_File_Scambio.Text)
            .WriteEndElement()
            .WriteStartElement("File_Rooms")
            ' Booleans concatenate as "True"/"False". File_Rooms is written after the delete flag,
            ' which Configurazione_Load reads back from index 0 of Pms_File_Rooms.
            .WriteString(Chk_storico.Checked & SEP & File_Rooms)
            .WriteEndElement()
            .WriteStartElement("PMS_Check_IN")
            ' The SEP-joined order here must stay identical to the index order read in
            ' Configurazione_Load. A mismatch shifts every later field into the wrong control.
            .WriteString(Chk_IN.Checked & SEP & TxT_PreString.Text & SEP & Separatore_testo.Text & SEP & Pos_Rooms.Value & SEP & Pos_Nome.Value & SEP & Chk_Cognome.Checked & SEP & Position_Cognome.Value & SEP & Chk_Lingua.Checked & SEP & Position_Lingua.Value)
            .WriteEndElement()
            .WriteStartElement("PMS_Check_OUT")
            .WriteString(Chk_Out.Checked & SEP & TxT_PreString_Cout.Text & SEP & TxT_Separatore_CkOut.Text & SEP & Position_ChOut.Value)
            .WriteEndElement()
            .WriteStartElement("PMS_Send_MSG")
            .WriteString(Chk_MSG.Checked & SEP & TxT_Pre_Str_Msg.Text & SEP & TxT_Separator_Msg.Text & SEP & Pos_Msg.Value & SEP & Pos_Text_MSG.Value)
            .WriteEndElement()
            .WriteStartElement("Separator_TYPE")
            ' Written as "True" for separated and "False" for fixed length, matching the
            ' Tipo_Separatore test used on load.
            .WriteString(Radio_Type_Separator1.Checked)
            .WriteEndElement()
            .WriteEndDocument()
            .Close()
        End With

        'carico subito dopo il valori senza interrompere la connessione pms intercettata nel servizio

        Pms_File_Delete = Chk_storico.Checked
        ' The shared variables are updated before Carica_Variabili_PMS, so it works from the new
        ' values.
        Pms_File_Rooms_DEF = File_Rooms
        Carica_Variabili_PMS()


        ' Clears the main form's error label once a valid configuration has been saved.
        Start_Form.Label_Error.Text = ""
        Me.Close()
    End Sub

    Private Sub Picture_Lang_Click(sender As Object, e As EventArgs) Handles Picture_Lang.Click
        ' Opens the language help as an MDI child of Start_Form.
        Help_Languages.MdiParent = Start_Form
        Help_Languages.Show()
    End Sub

    ''' <summary>
    ''' Both radio buttons route here and to the handler below, so one switch between modes raises
    ''' two CheckedChanged events and runs Verifica_Selezione twice.
    ''' </summary>
    Private Sub Radio_Type_Separator1_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Type_Separator1.CheckedChanged
        Verifica_Selezione()
    End Sub

    ''' <summary>
    ''' Shows the three separator boxes and their labels only in separated mode. This matches
    ''' Button1_Click, which requires separators only in that mode.
    ''' </summary>
    Private Sub Verifica_Selezione()
        Separatore_testo.Visible = Radio_Type_Separator1.Checked
        TxT_Separatore_CkOut.Visible = Radio_Type_Separator1.Checked
        TxT_Separator_Msg.Visible = Radio_Type_Separator1.Checked
        Label3.Visible = Radio_Type_Separator1.Checked
        Label14.Visible = Radio_Type_Separator1.Checked
        Label11.Visible = Radio_Type_Separator1.Checked
        Anteprima_Check()
    End Sub


    Private Sub Radio_Type_Separator2_CheckedChanged(sender As Object, e As EventArgs) Handles Radio_Type_Separator2.CheckedChanged
        Verifica_Selezione()
    End Sub


End Class
