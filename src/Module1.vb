Imports System.Data.SqlClient
Imports MySql.Data.MySqlClient
Imports System.IO
Imports CUBRID.Data.CUBRIDClient
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Text
Imports System.Net
Imports System.Net.Mail
Imports System.Net.NetworkInformation
''' <summary>
''' Holds the application's shared state and startup helpers: settings read from XML files in
''' Program_Path, a license record kept in hil.dll and checked against this machine's network
''' address, an online serial lookup in MySQL, and FTP-based update checks. Values travel through
''' public module fields, and several routines also write straight to labels and timers on
''' Start_Form. License fields and several credentials pass through the TripleDES pair
''' Encript_Passw/Decript_Passw, which share one fixed key and IV. Verify_Licenze reads fields
''' filled by Carica_Dati_Licenza. The room count shown by Carica_Variabili_PMS comes from whatever
''' file File_Rooms names at that moment.
''' </summary>
Module Module1

    Public File_Rooms As String
    ''' <summary>
    ''' Base folder for option2.xml, option_pms.xml, hil.dll, unlock_license.xml and the WebUpdate
    ''' files; every path here is built by appending a backslash and a name to it.
    ''' </summary>
    Public Program_Path As String
    ''' <summary>
    ''' Filled from the two base64 constants below at the start of every Encript_Passw and
    ''' Decript_Passw call, so both directions always use the same key and IV.
    ''' </summary>
    Private m_bKey() As Byte
    Private m_bIV() As Byte
    Private Const Str_KRY As String = "YGvwCBme01GOrzo3gOUpTQ=="
    Private Const str_KRYV As String = "y11mVd0b+94="

    Public DB_CUBRID As CUBRIDConnection
    Public XSerial_Solvivex As String
    Public XFirst_name As String
    Public XLast_Name As String
    Public XCompany_name As String
    Public XCmbCountry As String
    Public XEmail_Company As String
    Public XStringa_T3_T As String
    Public LANGUAGE_APP As String
    ''' <summary>
    ''' Separator inside the File_Rooms value of option_pms.xml; Chr maps 206 through the current
    ''' ANSI code page, so the actual character depends on the system's locale settings.
    ''' </summary>
    Public SEP As String = Chr(206)

    Public Pms_File_Rooms As String
    Public Pms_File_Rooms_DEF As String
    Public Pms_File As String
    Public Pms_File_Alternativo As String
    Public Pms_Check_In As String
    Public Pms_Check_OUT As String
    Public Pms_Msg As String
    ''' <summary>
    ''' Evaluated once, when the module is first touched: each of the three parts goes through
    ''' Decript_Passw, so a decryption failure here surfaces as a type initialization error on first
    ''' use of any module member.
    ''' </summary>
    Public myConnectionString_MySql As String = "server=mysql.dbhost.example;" & "uid=" & Decript_Passw("37iXuAp1kpAqrYVfMhegTW==") & ";" & "pwd=" & Decript_Passw("k8wTwGvo1vDjWCQWsTz0JV==") & ";" & "database=" & Decript_Passw("37aRaLt5uwUUpBWa4ha6cf==") & ";"
    ''' <summary>
    ''' Created without a connection string; Verify_Licenze opens it when it is closed, so a
    ''' connection string must be assigned before that call.
    ''' </summary>
    Public DB_MySQL As New MySqlConnection()
    Public DB_OLE As New System.Data.OleDb.OleDbConnection
    ''' <summary>
    ''' Declared without a type, so it is an Object holding a Jet OLE DB string for db_cfg.mdb in
    ''' the executable's folder.
    ''' </summary>
    Public Connection_String_DB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & My.Application.Info.DirectoryPath & "\db_cfg.mdb;Persist Security Info=True"
    Public nuova_registrazione As Boolean = False
    Public Lynk_Server As String
    Public IP_Web_Update As String
    Public Samsung_System As String
    Public Versione_Software As String
    Public First_AVV As Boolean = False
    ''' <summary>
    ''' Rebuilt by Conteggia_Rooms, which writes each line to column 0; the table therefore needs at
    ''' least one column, or the count falls back to 0.
    ''' </summary>
    Public Datatable_Rooms As New DataTable
    ''' <summary>
    ''' Room count from the RR element of the license file; Verify_Licenze copies it into Max_Rooms
    ''' for a trial, or overwrites it with the unlocked limit.
    ''' </summary>
    Public XNumber_Rooms As Integer
    Public Max_Rooms As Integer
    Public Porta_Server As Integer
    Public Logging_To_File As Boolean = False
    ''' <summary>
    ''' Set only by the trial stage of Verify_Licenze; while it is True, failed unlock checks leave
    ''' Label_d as it is.
    ''' </summary>
    Public Demo_Active As Boolean = False
    Public Log_Text As String
    Public Tipo_Separatore As Boolean = False
    Public Connessione_MySql As Boolean = False
    Public Pms_File_Delete As Boolean = False
    ''' <summary>
    ''' Keeps the log in memory only: each call appends the current time, the text and a newline to
    ''' Log_Text, and Logging_To_File is not consulted here.
    ''' </summary>
    Sub Log_File(Stringa As String, Valore_Inutile As Integer)
        'Option Log to file used for debugging the program.
        'Parameters that can pass to this function are as follows:
        'Stringa AS String  TEXT TO PRINT IN LOG
        'Valore_Inutile AS INTEGER  ONLY FOR DUAL FUNCTION NOT USEFUL
        Log_Text = Log_Text & Now() & " " & Stringa & vbNewLine
    End Sub

    ''' <summary>
    ''' Looks up a value for a language code in WebUpdate\languages.xml. Each Conf element holds
    ''' pipe-separated text whose second field is the code and whose third is the result, e.g. text
    ''' "0|ITA|Italiano" with code "ITA" returns "Italiano". With no match it returns "ENG". A Conf
    ''' with no second field, a matching one with no third, or a missing file throws to the caller.
    ''' </summary>
    Function Caricar_Linguaggio(ByVal Code_Lang As String) As String
        Dim Xmldoc As New XmlDocument()
        Xmldoc.Load(My.Application.Info.DirectoryPath & "\WebUpdate\" & "languages.xml")
        Dim Nome_Completo() As String
        Dim xmlnode As XmlNodeList
        xmlnode = Xmldoc.GetElementsByTagName("Conf")
        Dim i As Integer = 0
        For Each node As XmlElement In xmlnode
            ' The counter i moves in step with the For Each, so Item(i) is the same element as
            ' node.
            Nome_Completo = Split(xmlnode.Item(i).InnerText, "|")
            If Nome_Completo(1) = Code_Lang Then
                Return Nome_Completo(2)
            End If
            i = i + 1
        Next
        Return "ENG"
    End Function


    ''' <summary>
    ''' Reads option2.xml in one pass and stores the recognised element values in module fields and
    ''' on Start_Form; elements with other names are passed over.
    ''' </summary>
    Sub Carica_Dati_Conf()
        Dim reader As XmlReader = Nothing
        Try
            Dim XFile_XML As String = Program_Path & "\option2.xml"
            reader = New XmlTextReader(XFile_XML)
            Dim tt As XmlNodeType
            While reader.Read
                tt = reader.NodeType
                If tt = XmlNodeType.Element Then
                    If reader.Name = "Lynk_Server" Then
                        Lynk_Server = reader.ReadInnerXml.ToString
                        Start_Form.Label_IP.Text = Lynk_Server
                    End If
                    If reader.Name = "Port_Server" Then
                        Porta_Server = CInt(reader.ReadInnerXml.ToString)
                    End If
                    If reader.Name = "Server_Web_Update" Then
                        IP_Web_Update = reader.ReadInnerXml.ToString
                    End If
                    If reader.Name = "Samsung_System" Then
                        Samsung_System = reader.ReadInnerXml.ToString
                    End If
                    If reader.Name = "Language_App" Then
                        LANGUAGE_APP = reader.ReadInnerXml.ToString
                    End If
                    If reader.Name = "Check_PMS_Time" Then
                        ' The setting is in seconds and the timer takes milliseconds, so 30
                        ' becomes 30000.
                        Start_Form.Timer_PMS.Interval = CInt(reader.ReadInnerXml.ToString) * 1000
                    End If
                    If reader.Name = "Log_File" Then
                        ' Only the exact text False turns logging off; any other value, including
                        ' false or an empty element, turns it on.
                        If reader.ReadInnerXml.ToString = "False" Then
                            Logging_To_File = False
                        Else
                            Logging_To_File = True
                        End If
                    End If
                End If
            End While
            reader.Close()
        Catch ex As Exception
            ' A malformed value stops loading, and the file is released all the same.
            If reader IsNot Nothing Then reader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Returns the number of lines in the File_Rooms file up to the first empty line, loading each
    ''' one into Datatable_Rooms. ReadLine gives Nothing at end of file, which VB compares equal to
    ''' an empty string, so the Exit Do handles both cases. A missing file or any other exception
    ''' returns 0, with the table left cleared or partly filled.
    ''' </summary>
    Function Conteggia_Rooms()
        Datatable_Rooms.Clear()
        Try
            Dim MioFile As StreamReader = My.Computer.FileSystem.OpenTextFileReader(File_Rooms)
            Dim Riga As String
            Do
                Dim nRiga As DataRow = Datatable_Rooms.NewRow
                Riga = MioFile.ReadLine
                If Riga = "" Then Exit Do
                nRiga.Item(0) = Riga
                Datatable_Rooms.Rows.Add(nRiga)
            Loop Until Riga Is Nothing
            MioFile.Close()
            Return Datatable_Rooms.Rows.Count

        Catch ex As Exception

        End Try
        Return 0
    End Function


    ''' <summary>
    ''' Reads option_pms.xml and fills the Pms_ fields; it has no Try, so a missing file or an
    ''' unconvertible value propagates to the caller.
    ''' </summary>
    Sub Carica_Variabili_PMS()
        Dim XFILE_XML As String = Program_Path & "\option_pms.xml"
        Dim reader As XmlReader = New XmlTextReader(XFILE_XML)
        Dim tt As XmlNodeType
        While reader.Read
            tt = reader.NodeType
            If tt = XmlNodeType.Element Then

                If reader.Name = "File_Shared" Then
                    Pms_File = reader.ReadInnerXml.ToString
                End If
                If reader.Name = "File_Rooms" Then
                    Pms_File_Rooms = reader.ReadInnerXml.ToString
                    Dim Splitta_File_Rooms(1) As String
                    ' The value is expected as flag, SEP, path, e.g. "True" & SEP & "C:\rooms.txt"
                    ' gives Pms_File_Delete True and that path. Without a SEP the second index
                    ' throws, and the flag goes through implicit String-to-Boolean conversion, so
                    ' other text throws too.
                    Splitta_File_Rooms = Pms_File_Rooms.Split(SEP)
                    Pms_File_Delete = Splitta_File_Rooms(0)
                    Pms_File_Rooms_DEF = Splitta_File_Rooms(1)
                    ' The count comes from Conteggia_Rooms, which reads File_Rooms rather than
                    ' Pms_File_Rooms_DEF; zero shows the off indicator, and any other count shows
                    ' the on indicator.
                    Start_Form.Numero_Rooms.Text = Conteggia_Rooms()
                    If CDbl(Start_Form.Numero_Rooms.Text) = 0 Then
                        Start_Form.Rooms_OFF.Visible = True
                        Start_Form.Rooms_ON.Visible = False
                    Else
                        Start_Form.Rooms_OFF.Visible = False
                        Start_Form.Rooms_ON.Visible = True
                    End If
                End If
                If reader.Name = "PMS_Check_IN" Then
                    Pms_Check_In = reader.ReadInnerXml.ToString
                End If
                If reader.Name = "PMS_Check_OUT" Then
                    Pms_Check_OUT = reader.ReadInnerXml.ToString
                End If
                If reader.Name = "PMS_Send_MSG" Then
                    Pms_Msg = reader.ReadInnerXml.ToString
                End If
                If reader.Name = "Separator_TYPE" Then
                    ' Implicit String-to-Boolean conversion: True/False text or a number is
                    ' accepted, and any other text throws.
                    Tipo_Separatore = reader.ReadInnerXml.ToString
                End If
            End If
        End While
        reader.Close()

    End Sub

    ''' <summary>
    ''' Returns whether hil.dll already holds an activated serial. When the file exists, its first
    ''' Data element decides: decrypted "0" gives False, anything else True. When the file is absent
    ''' or has no Data element, it is written anew with the encrypted MAC in CM and an encrypted "0"
    ''' in Data, and the result is False.
    ''' </summary>
    Function Write_Initial_License() As Boolean
        Dim xfile As String = Program_Path & "\hil.dll"
        If System.IO.File.Exists(xfile) = True Then
            Dim reader As XmlReader = New XmlTextReader(xfile)
            Dim tt As XmlNodeType
            While reader.Read()
                tt = reader.NodeType
                If tt = XmlNodeType.Element Then
                    If reader.Name = "Data" Then
                        Dim Serial_Lynk As String = reader.ReadInnerXml.ToString
                        Serial_Lynk = Decript_Passw(Serial_Lynk)
                        If Serial_Lynk = "0" Then
                            reader.Close()
                            Return False
                        Else
                            reader.Close()
                            Return True
                        End If
                    End If
                End If
            End While
            reader.Close()
        End If

        Dim wsettings As New XmlWriterSettings()
        wsettings.Indent = True
        ' XmlWriter.Create overwrites any existing file at this path.
        Dim writer As XmlWriter = XmlWriter.Create(xfile, wsettings)
        With writer
            .WriteStartDocument()
            .WriteComment("SolteRa license")
            .WriteStartElement("License")
            .WriteStartElement("CM")
            .WriteString(Encript_Passw(getMacAddress()))
            .WriteEndElement()
            .WriteStartElement("Data")
            .WriteString(Encript_Passw("0"))
            .WriteEndElement()
            ' WriteEndDocument closes the still-open License element before the writer is closed.
            .WriteEndDocument()
            .Close()
        End With
        Return False

    End Function

    ''' <summary>
    ''' Takes the first interface, in GetAllNetworkInterfaces order, that is not PPP, loopback or
    ''' tunnel and has a non-empty address other than one excluded value, and returns it as hex
    ''' digits without separators. No match, or any exception, gives an empty string, and the
    ''' license checks compare against that.
    ''' </summary>
    Public Function getMacAddress() As String
        Try
            Dim nics() As NetworkInterface = NetworkInterface.GetAllNetworkInterfaces()
            Dim Nic As NetworkInterface
            Dim Address As String = String.Empty
            For Each Nic In nics
                If (Nic.NetworkInterfaceType = NetworkInterfaceType.Ppp OrElse Nic.NetworkInterfaceType = NetworkInterfaceType.Loopback OrElse Nic.NetworkInterfaceType = NetworkInterfaceType.Tunnel) Then
                    Continue For
                End If
                If (Nic.GetPhysicalAddress.ToString <> String.Empty And Nic.GetPhysicalAddress.ToString <> "00000000000000E0") Then
                    Address = Nic.GetPhysicalAddress.ToString()
                    Exit For
                End If
            Next
            Return Address
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    ''' <summary>
    ''' Inverse of Encript_Passw: the base64 text is decoded, run through a TripleDES decryptor into
    ''' a MemoryStream and read back as UTF-8. The literal "0" leaves through Exit Function without
    ''' assigning a result, so it returns Nothing rather than "0". Non-base64 input throws from
    ''' FromBase64String, and bad padding after decryption throws from FlushFinalBlock.
    ''' </summary>
    Function Decript_Passw(ByVal strCipherText As String) As String
        If strCipherText = "0" Then Exit Function
        m_bKey = Convert.FromBase64String(Str_KRY)
        m_bIV = Convert.FromBase64String(str_KRYV)
        Dim ms As New MemoryStream
        Dim cr As ICryptoTransform
        Dim des As New TripleDESCryptoServiceProvider
        Dim cs As CryptoStream

        Dim cipherText() As Byte = Convert.FromBase64String(strCipherText)
        des.KeySize = 128
        cr = des.CreateDecryptor(m_bKey, m_bIV)
        cs = New CryptoStream(ms, cr, CryptoStreamMode.Write)
        cs.Write(cipherText, 0, cipherText.Length)
        ' FlushFinalBlock processes the last block and strips the padding; only after it does the
        ' MemoryStream hold the whole plaintext.
        cs.FlushFinalBlock()

        ms.Position = 0
        ' In VB the bound is the highest index, so the array is exactly ms.Length bytes.
        Dim decrypted(ms.Length - 1) As Byte
        ms.Read(decrypted, 0, decrypted.Length)
        ms.Close()
        cs.Close()
        Decript_Passw = Encoding.UTF8.GetString(decrypted)
        Return Decript_Passw
    End Function


    ''' <summary>
    ''' Encrypts the UTF-8 bytes of the text with the same key and IV as Decript_Passw and returns
    ''' them as base64, so Decript_Passw(Encript_Passw(s)) gives back s for any non-null s.
    ''' </summary>
    Function Encript_Passw(ByVal strPlainText As String) As String
        m_bKey = Convert.FromBase64String(Str_KRY)
        m_bIV = Convert.FromBase64String(str_KRYV)
        Dim cs As CryptoStream
        Dim cr As ICryptoTransform
        Dim des As New TripleDESCryptoServiceProvider
        Dim cipherText As String
        Dim ms As New MemoryStream
        des.KeySize = 128
        cr = des.CreateEncryptor(m_bKey, m_bIV)
        cs = New CryptoStream(ms, cr, CryptoStreamMode.Write)
        Dim plainText() As Byte = Encoding.UTF8.GetBytes(strPlainText)
        cs.Write(plainText, 0, plainText.Length)
        cs.FlushFinalBlock()

        ' Sized and filled only after FlushFinalBlock, once the padded ciphertext is complete.
        Dim encrypted(ms.Length - 1) As Byte
        ms.Position = 0
        ms.Read(encrypted, 0, ms.Length)
        ms.Close()
        cs.Close()

        cipherText = Convert.ToBase64String(encrypted)
        Encript_Passw = cipherText
    End Function


    ''' <summary>
    ''' Destinatario becomes the To address. The From address and the SMTP user name both come from
    ''' one decrypted string, and the password is decrypted separately. Mail goes out on port 25
    ''' without SSL. A malformed recipient throws from MailAddress before the send is attempted.
    ''' </summary>
    Public Sub Spedisci_Email(ByVal Destinatario As String, ByVal Oggetto As String, ByVal Messaggio As String)
        Dim mittente As New MailAddress(Destinatario)
        Dim indirizzo_sistema As New MailAddress(Decript_Passw("4r2qa8VkliH1VNEKhGNWCtE8g2dCatrTbHNZ4TwXYdIqJvA0vPJDTK=="))
        Dim messaggi As New MailMessage(indirizzo_sistema, mittente)
        messaggi.IsBodyHtml = False
        messaggi.Subject = Oggetto
        messaggi.Body = Messaggio
        Dim smtpdetail As New NetworkCredential(Decript_Passw("4r2qa8VkliH1VNEKhGNWCtE8g2dCatrTbHNZ4TwXYdIqJvA0vPJDTK=="), Decript_Passw("L2mZm/ios19sKw8v2eirin=="))
        Dim spedisci As New SmtpClient("authsmtp.mailhost.example")
        spedisci.Port = 25
        spedisci.Credentials = smtpdetail
        spedisci.EnableSsl = False
        Try
            spedisci.Send(messaggi)
        Catch ex As Exception
            ' The caller learns that the mail was not sent.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Loads the license fields from hil.dll and returns 0 when the serial matches this machine, 7
    ''' otherwise. Data stays encrypted in the serial field, while every other element is decrypted
    ''' as it is read, and RR must decrypt to an integer. The serial is then decrypted and split on
    ''' "|", and its first field must equal getMacAddress(); a freshly written file whose Data
    ''' decrypts to "0" therefore gives 7 on any machine with a real address.
    ''' </summary>
    Public Function Carica_Dati_Licenza() As Integer
        Dim XFILE_XML As String = Program_Path & "\hil.dll"
        Dim reader As XmlReader = New XmlTextReader(XFILE_XML)
        Dim Verifica_MAC() As String

        Dim tt As XmlNodeType
        While reader.Read
            'Read elements   
            tt = reader.NodeType
            If tt = XmlNodeType.Element Then

                If reader.Name = "Data" Then
                    XSerial_Solvivex = reader.ReadInnerXml.ToString
                End If
                If reader.Name = "NF" Then
                    XFirst_name = Decript_Passw(reader.ReadInnerXml.ToString)
                End If
                If reader.Name = "NL" Then
                    XLast_Name = Decript_Passw(reader.ReadInnerXml.ToString)
                End If
                If reader.Name = "NC" Then
                    XCompany_name = Decript_Passw(reader.ReadInnerXml.ToString)
                End If
                If reader.Name = "OC" Then
                    XCmbCountry = Decript_Passw(reader.ReadInnerXml.ToString)
                End If
                If reader.Name = "RR" Then
                    XNumber_Rooms = CInt(Decript_Passw(reader.ReadInnerXml.ToString))
                End If
                If reader.Name = "ME" Then
                    XEmail_Company = Decript_Passw(reader.ReadInnerXml.ToString)
                End If
                If reader.Name = "DT3" Then
                    XStringa_T3_T = Decript_Passw(reader.ReadInnerXml.ToString)
                End If

            End If

        End While
        reader.Close()
        ' The ReDim is replaced at once by the array Split returns, whose length follows the text.
        ReDim Verifica_MAC(1)
        Verifica_MAC = Split(Decript_Passw(XSerial_Solvivex), "|")
        If Verifica_MAC(0) <> getMacAddress() Then Return 7
        Return 0
    End Function
    ''' <summary>
    ''' Decides how many days and rooms this copy may use, in three stages that stop at the first
    ''' success. It asks the MySQL serial table about the serial, with a registry value taking
    ''' precedence over the one from hil.dll, then writes or deletes unlock_license.xml; errors in
    ''' this stage are ignored. It then checks unlock_license.xml, and finally the trial string. It
    ''' reads XEmail_Company, XStringa_T3_T and XNumber_Rooms, so Carica_Dati_Licenza has to run
    ''' first.
    ''' </summary>
    Sub Verify_Licenze()
        Try
            Dim XCommanda As MySqlCommand = DB_MySQL.CreateCommand()
            If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Reg_Solvivex", "Data_T", Nothing) Is Nothing Then
            Else
                XSerial_Solvivex = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Reg_Solvivex", "Data_T", Nothing))
            End If
            XCommanda.CommandText = "SELECT count(*) From serial where serial_lynk = @serial_lynk;"
            XCommanda.Parameters.AddWithValue("@serial_lynk", XSerial_Solvivex)
            If DB_MySQL.State = ConnectionState.Closed Then DB_MySQL.Open()
            ' ExecuteScalar returns an Object, and its comparison with 0 goes through late-bound
            ' conversion of the count.
            If XCommanda.ExecuteScalar > 0 Then
                XCommanda.CommandText = "SELECT serial.activation FROM customers Inner Join serial ON customers.serial_lynk = serial.serial_lynk where customers.serial_lynk = @serial_lynk ;"
                ' Reuses the same command and its @serial_lynk parameter with the join query, and
                ' stores the activation text as it comes, without decrypting it.
                Dim XCode_Serial As String = CStr(XCommanda.ExecuteScalar)
                DB_MySQL.Close()
                Dim wsettings As New XmlWriterSettings()
                wsettings.Indent = True
                Dim writer As XmlWriter = XmlWriter.Create(Program_Path & "\unlock_license.xml", wsettings)
                With writer
                    .WriteStartDocument()
                    .WriteComment("SolteRa license code")
                    .WriteStartElement("License")
                    .WriteStartElement("Data")
                    .WriteString(XCode_Serial)
                    .WriteEndElement()
                    .WriteEndDocument()
                    .Close()
                End With
                Start_Form.Label_trial.Visible = False
            Else
                'Delete unlock license file
                Dim XFile_Lic As String = Program_Path & "\unlock_license.xml"
                ' Reached when the server knows no such serial. If the file is already absent,
                ' DeleteFile throws and Label_d is not set here.
                My.Computer.FileSystem.DeleteFile(XFile_Lic)
                Start_Form.Label_d.Text = "0"
            End If
        Catch ex As Exception
        End Try
        Try
            'Analyzing file unlock_license.xml 
            Dim Key_data As String
            Dim XFILE_XML As String = Program_Path & "\unlock_license.xml"
            Dim reader As XmlReader = New XmlTextReader(XFILE_XML)
            Dim tt As XmlNodeType
            While reader.Read
                'Read elements   
                tt = reader.NodeType
                If tt = XmlNodeType.Element Then
                    If reader.Name = "Data" Then Key_data = reader.ReadInnerXml.ToString
                End If
            End While
            reader.Close()
            Dim Nome_Completo_2(3) As String
            ' The unlock text is decrypted twice and must split into MAC, e-mail, expiry date and
            ' room limit; e.g. an expiry 30 days ahead puts 30 in Label_d and the fourth field
            ' into both Max_Rooms and XNumber_Rooms. A missing file, missing fields or a bad date
            ' throw into the Catch.
            Nome_Completo_2 = Split(Decript_Passw(Decript_Passw(Key_data)), "|")
            If getMacAddress() = Nome_Completo_2(0) Then
                If Nome_Completo_2(0) = getMacAddress() Then
                    If XEmail_Company = Nome_Completo_2(1) Then
                        Start_Form.Label_d.Text = DateDiff("d", Now, CDate(Nome_Completo_2(2)))
                        Max_Rooms = CInt(Nome_Completo_2(3))
                        XNumber_Rooms = Max_Rooms
                        Exit Sub
                    End If
                End If
            End If
        Catch ex As Exception
            If Demo_Active = False Then Start_Form.Label_d.Text = "0"
        End Try
        ' Reached when the unlock check fails without an exception; outside a trial, the day count
        ' shows 0 before the trial string is tried.
        If Demo_Active = False Then Start_Form.Label_d.Text = "0"
        Try
            ' The trial string must hold MAC, e-mail and end date separated by "|". A positive day
            ' count, e.g. 5 days left, turns on Demo_Active and the trial label, while 0 or less
            ' turns Demo_Active off. Either way Max_Rooms takes the RR value, and a mismatch or an
            ' error leaves the values from the earlier stages.
            Dim Nomi_2(2) As String
            ' Decrypted into the split only: XStringa_T3_T keeps its ciphertext for the next check.
            Nomi_2 = Decript_Passw(XStringa_T3_T).Split("|")
            If Nomi_2(0) = getMacAddress() Then
                If Nomi_2(1) = XEmail_Company Then
                    Start_Form.Label_d.Text = DateDiff("d", Now, CDate(Nomi_2(2)))
                    If CInt(Start_Form.Label_d.Text) > 0 Then
                        Demo_Active = True
                        Start_Form.Label_trial.Visible = True
                    Else
                        Demo_Active = False
                    End If
                    Max_Rooms = XNumber_Rooms
                    Exit Sub
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Tries up to five pings and returns True on the first reply. If all five fail, it returns
    ''' False, and any exception from Ping, such as a name that cannot be resolved, returns False at
    ''' once without further tries.
    ''' </summary>
    Function Verifica_Internet_Base() As Boolean
        Dim Conta_Ping As Integer
        Dim Connessione_Internet As Boolean = False
        Try
            For Conta_Ping = 0 To 4
                ' SOLTERA_PING_HOST names the host to ping; 8.8.8.8 when it is unset.
                If My.Computer.Network.Ping(If(Environment.GetEnvironmentVariable("SOLTERA_PING_HOST"), "8.8.8.8")) = True Then
                    Connessione_Internet = True
                    Exit For
                End If
            Next
        Catch ex As Exception
            Return False
        End Try
        Return Connessione_Internet
    End Function
    Public Function check_Update_Online() As Boolean

        Dim update_version As Boolean = False
        Dim V_Web As String
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create("ftp://" & IP_Web_Update & "/update.tb"), Net.FtpWebRequest)
            request.Credentials = New Net.NetworkCredential("ftp_hi", Decript_Passw("PB0TYwS6AfXC1ySwwXTXbt=="))
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = Net.WebRequestMethods.Ftp.DownloadFile
            Using response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
                Using responseStream As IO.Stream = response.GetResponseStream
                    Using fs As IO.FileStream = New IO.FileStream(Program_Path & "\WebUpdate\test.tb", IO.FileMode.Create)
                        Dim buffer(2047) As Byte
                        Dim read As Integer
                        ' Copies in 2 KB chunks until Read returns 0; the final Write of 0 bytes
                        ' does nothing.
                        Do
                            read = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, read)
                        Loop Until read = 0

                        responseStream.Close()
                        fs.Flush()
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
                response.Close()
            End Using
            ' Each file number is closed even when LineInput fails on an empty file.
            FileOpen(1, Program_Path & "\WebUpdate\test.tb", OpenMode.Input)
            Try
                V_Web = LineInput(1)
            Finally
                FileClose(1)
            End Try
            FileOpen(2, Program_Path & "\WebUpdate\update.tb", OpenMode.Input)
            Try
                Versione_Software = LineInput(2)
            Finally
                FileClose(2)
            End Try
        Catch ex As Exception
            update_version = False
            Return update_version
        End Try

        If Versione_Software <> V_Web Then
            update_version = True
        Else
            update_version = False
        End If

        Return update_version
    End Function
    ''' <summary>
    ''' Records the running executable's path in c:\temp_tb\apppatch.tb, downloads update.exe and
    ''' Web_Update.exe into WebUpdate, then starts Web_Update.exe and ends this program. The path
    ''' file is written before any download, so it remains even when a download fails. A failed
    ''' download returns quietly, and a failure on the second one leaves the first file already
    ''' replaced.
    ''' </summary>
    Public Sub Web_Update()
        If Not System.IO.Directory.Exists("c:\temp_tb") = True Then
            System.IO.Directory.CreateDirectory("c:\temp_tb")
        End If
        Dim Write_File As String = "c:\temp_tb\apppatch.tb"
        Dim objWriter As New System.IO.StreamWriter(Write_File)
        objWriter.WriteLine(Application.ExecutablePath)
        objWriter.Close()
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create("ftp://" & IP_Web_Update & "/update.exe"), Net.FtpWebRequest)
            request.Credentials = New Net.NetworkCredential("ftp_hi", Decript_Passw("PB0TYwS6AfXC1ySwwXTXbt=="))
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = Net.WebRequestMethods.Ftp.DownloadFile
            Using response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
                Using responseStream As IO.Stream = response.GetResponseStream
                    Using fs As IO.FileStream = New IO.FileStream(Program_Path & "\WebUpdate\update.exe", IO.FileMode.Create)
                        Dim buffer(2047) As Byte
                        Dim read As Integer
                        Do
                            read = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, read)
                        Loop Until read = 0

                        responseStream.Close()
                        fs.Flush()
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
                response.Close()
            End Using
        Catch ex As Exception
            Exit Sub
        End Try
        Try
            Dim request As Net.FtpWebRequest = DirectCast(Net.FtpWebRequest.Create("ftp://" & IP_Web_Update & "/Web_Update.exe"), Net.FtpWebRequest)
            request.Credentials = New Net.NetworkCredential("ftp_hi", Decript_Passw("PB0TYwS6AfXC1ySwwXTXbt=="))
            request.KeepAlive = False
            request.UseBinary = True
            request.Method = Net.WebRequestMethods.Ftp.DownloadFile
            Using response As Net.FtpWebResponse = DirectCast(request.GetResponse, Net.FtpWebResponse)
                Using responseStream As IO.Stream = response.GetResponseStream
                    Using fs As IO.FileStream = New IO.FileStream(Program_Path & "\WebUpdate\Web_Update.exe", IO.FileMode.Create)
                        Dim buffer(2047) As Byte
                        Dim read As Integer
                        Do
                            read = responseStream.Read(buffer, 0, buffer.Length)
                            fs.Write(buffer, 0, read)
                        Loop Until read = 0

                        responseStream.Close()
                        fs.Flush()
                        fs.Close()
                    End Using
                    responseStream.Close()
                End Using
                response.Close()
            End Using
        Catch ex As Exception
            Exit Sub
        End Try
        ' End stops the application right after the updater is started, so no code after this call
        ' in any caller runs.
        Shell(Program_Path & "\WebUpdate\Web_Update.exe", AppWinStyle.NormalFocus)
        End
    End Sub

    ''' <summary>
    ''' Maps status codes 0 to 11 to fixed messages. Any other code falls off the end and returns
    ''' Nothing, because the function is declared without a type and so returns Object.
    ''' </summary>
    Function Return_Status_Code(ByVal Error_Code As Integer)
        If Error_Code = 0 Then Return "Success"
        If Error_Code = 1 Then Return "Unknown Command"
        If Error_Code = 2 Then Return "Both IP address and Room number are not valid."
        If Error_Code = 3 Then Return "Room unoccupied"
        If Error_Code = 4 Then Return "Unknown Account number"
        If Error_Code = 5 Then Return "Account number not checked into room"
        If Error_Code = 6 Then Return "Invalid payment method"
        If Error_Code = 7 Then Return "Account balance changed"
        If Error_Code = 8 Then Return "Locked folio"
        If Error_Code = 9 Then Return "Guest message not found"
        If Error_Code = 10 Then Return "Guest message cannot be delivered"
        If Error_Code = 11 Then Return "Not allowed at this time of day"
    End Function

End Module
