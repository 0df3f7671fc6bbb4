' Registers this installation and handles its license data through a form. The send button
' validates the entered details and derives two codes from the machine's MAC address, the email
' and a trial date. It then inserts a customer row into MySQL, writes the encrypted values to
' hil.dll as XML, stores a registry value and emails the details. After that it reloads and
' verifies the license and ends the process. On load the form fills the country list, applies the
' language, prefills fields from Module1 when no new registration is needed, and reads a saved
' unlock code, which the unlock button writes back and verifies.
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports System.Xml
Imports MySql.Data.MySqlClient

Public Class License

    ''' <summary>
    ''' Only "English" changes the captions; any other language keeps the texts set in the designer.
    ''' </summary>
    Private Sub Form_Language()
        If Module1.LANGUAGE_APP = "English" Then
            Label1.Text = "Name"
            Label2.Text = "Surname"
            Label3.Text = "Company"
            Label5.Text = "State"
            Label6.Text = "Request for number Rooms"
            Invia.Text = "SEND"
            Gruppo_Licenza.Text = "License detail"
            Me.Text = "License Detail"
        End If
    End Sub

    Private Sub Invia_Click(sender As Object, e As EventArgs) Handles Invia.Click

        'INSERT
        If First_name.Text = "" Or Last_Name.Text = "" Or Company_Name.Text = "" Or CmbCountry.Text = "" Or email_Company.Text = "" Then
            MsgBox("Data missing")
        Else
            Dim EmailPattern As String = "^[\w\-\.]*[\w\.]\@[\w\.]*[\w\-\.]+[\w\-]+[\w]\.+[\w]+[\w $]"
            Dim email As Regex = New Regex(EmailPattern)
            Dim parts As Match

            parts = email.Match(email_Company.Text)

            If Not parts.Success Then
                MsgBox("Please insert a valid email address")
            Else
                Dim Personal_Code As String = Module1.Encript_Passw(Module1.getMacAddress() & "|" & email_Company.Text)
                Today = DateTime.Now
                ' The trial end is 16 days from now. It is joined to the string by implicit
                ' date-to-text conversion, so its format follows the current culture.
                Dim trial_date1 = Today.AddDays(16)
                Dim Personal_Code1 As String = Module1.Encript_Passw(Module1.getMacAddress() & "|" & email_Company.Text & "|" & trial_date1)

                Dim command1 As MySqlCommand = DB_MySQL.CreateCommand
                Try
                    ' The shared connection is opened only if closed, and closed again after the
                    ' insert and the file writes succeed.
                    If Module1.DB_MySQL.State = ConnectionState.Closed Then
                        Module1.DB_MySQL.Open()
                    End If

                    command1.CommandText = "INSERT INTO customers(customer_company,customer_fn,customer_ln,customer_country,email,serial_lynk,rooms_request,trial) VALUES (@customer_company,@customer_fn,@customer_ln,@customer_country,@email,@serial_lynk,@rooms_request,@trial_date);"

                    command1.Parameters.Add("@customer_company", MySqlDbType.String)
                    command1.Parameters.Add("@customer_fn", MySqlDbType.String)
                    command1.Parameters.Add("@customer_ln", MySqlDbType.String)
                    command1.Parameters.Add("@customer_country", MySqlDbType.String)
                    command1.Parameters.Add("@email", MySqlDbType.String)
                    command1.Parameters.Add("@serial_lynk", MySqlDbType.String)
                    command1.Parameters.Add("@rooms_request", MySqlDbType.Int16)
                    command1.Parameters.Add("@trial_date", MySqlDbType.String)

                    command1.Parameters("@customer_company").Value = Company_Name.Text
                    command1.Parameters("@customer_fn").Value = First_name.Text
                    command1.Parameters("@customer_ln").Value = Last_Name.Text
                    command1.Parameters("@customer_country").Value = CmbCountry.Text
                    command1.Parameters("@email").Value = email_Company.Text
                    command1.Parameters("@serial_lynk").Value = Personal_Code
                    command1.Parameters("@rooms_request").Value = Number_Rooms.Value
                    ' The trial column receives the encrypted code that includes the trial date,
                    ' not a plain date.
                    command1.Parameters("@trial_date").Value = Personal_Code1

                    command1.ExecuteNonQuery()

                    'CREA FILE CONFIG XML
                    Dim Xml_Config_File = Module1.Program_Path & "\hil.dll"


                    Dim settings = New XmlWriterSettings()
                    settings.Indent = True

                    Dim writer As XmlWriter = XmlWriter.Create(Xml_Config_File, settings)

                    With writer
                        .WriteStartDocument()
                        .WriteComment("SolteRa")
                        .WriteStartElement("HIL")


                        .WriteStartElement("CM")
                        ' CM holds the encrypted MAC address alone, without the email.
                        .WriteString(Module1.Encript_Passw(Module1.getMacAddress()))
                        .WriteEndElement()

                        .WriteStartElement("Data")
                        ' Data stores Personal_Code as already encrypted, while the other elements
                        ' encrypt their raw field values here.
                        .WriteString(Personal_Code)
                        .WriteEndElement()

                        .WriteStartElement("NF")
                        .WriteString(Module1.Encript_Passw(First_name.Text))
                        .WriteEndElement()

                        .WriteStartElement("NL")
                        .WriteString(Module1.Encript_Passw(Last_Name.Text))
                        .WriteEndElement()

                        .WriteStartElement("NC")
                        .WriteString(Module1.Encript_Passw(Company_Name.Text))
                        .WriteEndElement()

                        .WriteStartElement("OC")
                        .WriteString(Module1.Encript_Passw(CmbCountry.Text))
                        .WriteEndElement()

                        .WriteStartElement("RR")
                        .WriteString(Module1.Encript_Passw(Number_Rooms.Value))
                        .WriteEndElement()

                        .WriteStartElement("ME")
                        .WriteString(Module1.Encript_Passw(email_Company.Text))
                        .WriteEndElement()

                        .WriteStartElement("DT3")
                        ' DT3 passes Personal_Code1 through Encript_Passw a second time, so it
                        ' differs from the trial value sent to the database.
                        .WriteString(Module1.Encript_Passw(Personal_Code1))
                        .WriteEndElement()

                        .WriteEndDocument()


                        ' Closing flushes the file before the license is reloaded after the Try
                        ' block.
                        .Close()

                    End With

                    DB_MySQL.Close()

                    ' Data_T is written only when absent, so a later registration keeps the first
                    ' serial stored there.
                    If My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Reg_Solvivex", "Data_T", Nothing) Is Nothing Then
                        My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Reg_Solvivex", "Data_T", Personal_Code)
                    End If

                    Module1.First_AVV = False

                    Dim Text_Email = "Company: " & Company_Name.Text & vbCrLf & _
                    "Nome: " & First_name.Text & vbCrLf & _
                    "Cognome: " & Last_Name.Text & vbCrLf & _
                    "Stato: " & CmbCountry.Text & vbCrLf & _
                    "Email: " & email_Company.Text & vbCrLf & _
                    "Seriale: " & Personal_Code & vbCrLf & _
                    "Rooms: " & Number_Rooms.Value

                    Spedisci_Email(Decript_Passw("nPfqmEA8+9JQpIIYFKvTiK2HLn8bqKVWMCbqRZTWgvZ="), "New registration SolteRa", Text_Email)

                    'imposta modalita registrazione - disabilita pagina invio dati
                    Gruppo_Licenza.Enabled = False

                Catch ex As Exception
                    ' Any failure in the insert, file, registry or email steps shows the error,
                    ' closes the form and ends the process, so the license reload below is
                    ' skipped.
                    MsgBox("ERROR: " & vbCrLf & Err.Description)
                    Me.Close()
                    End
                End Try

                ' Reloading and then verifying reads the files just written; the process then ends
                ' so that the program must be restarted.
                Carica_Dati_Licenza()
                Verify_Licenze()
                Me.Close()
                MsgBox("Config data saved. Restart program")
                End
            End If

        End If
    End Sub

    Private Sub License_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Get_Country()

        Form_Language()

        'IMPOSTA MODALITA CONFIGURAZIONE

        If Module1.nuova_registrazione = True Then
            Gruppo_Licenza.Enabled = True
            If LANGUAGE_APP = "English" Then
                Label_Error.Text = "Please set a new registration"
            Else
                Label_Error.Text = "Effettuare nuova registrazione dell'applicazione"
            End If
            First_name.Select()
        Else
            TxT_Personalcode_Ori.Text = Module1.Encript_Passw(Module1.getMacAddress() & "|" & Module1.XEmail_Company)
            TxT_personal_Code.Text = Module1.XSerial_Solvivex
            First_name.Text = Module1.XFirst_name
            Last_Name.Text = Module1.XLast_Name
            Company_Name.Text = Module1.XCompany_name
            CmbCountry.Text = Module1.XCmbCountry
            email_Company.Text = Module1.XEmail_Company
            Number_Rooms.Value = XNumber_Rooms
        End If


        Try
            Dim xmlPath As String = Program_Path & "\unlock_license.xml"
            Dim textReader As XmlTextReader = New XmlTextReader(xmlPath)
            ' A DTD makes Read throw, which the empty Catch swallows, as it does a missing file.
            textReader.DtdProcessing = DtdProcessing.Prohibit
            Dim reader As XmlReader = textReader

            Do While (reader.Read())
                Dim nodeType As XmlNodeType = reader.NodeType

                If nodeType = XmlNodeType.Element Then
                    If reader.Name = "Data" Then
                        ' ReadInnerXml moves the reader past the element. If several Data elements
                        ' exist, the last one wins.
                        TxT_Serial_unlock.Text = reader.ReadInnerXml.ToString
                    End If
                End If
            Loop

            reader.Close()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Get_Country()

        ' Framework cultures are scanned, and each distinct region English name is added once.
        CmbCountry.Items.Clear()
        Dim result As New SortedDictionary(Of String, String)

        For Each culture As CultureInfo In CultureInfo.GetCultures(CultureTypes.FrameworkCultures)
            Dim region As RegionInfo
            Try
                ' Cultures with no region, such as neutral ones, make RegionInfo throw and are
                ' skipped.
                region = New RegionInfo(culture.Name)
            Catch
                Continue For
            End Try

            Dim kvp As KeyValuePair(Of String, String) = New KeyValuePair(Of String, String)(region.EnglishName, region.ThreeLetterISORegionName)

            ' Cultures sharing a region, such as en-US and es-US, would repeat the name. The
            ' dictionary keeps only the first, and items are added in enumeration order, not
            ' sorted order.
            If Not result.ContainsKey(region.EnglishName) Then
                result.Add(kvp.Key, kvp.Value)
                CmbCountry.Items.Add(region.EnglishName)
            End If
        Next
    End Sub

    Private Sub Button16_Click(sender As Object, e As EventArgs) Handles Button16.Click
        Try
            ' An old file is removed first; a missing file raises an error that is ignored.
            My.Computer.FileSystem.DeleteFile(Program_Path & "\unlock_license.xml")
        Catch ex As Exception

        End Try

        Try

            Dim settings = New XmlWriterSettings()
            settings.Indent = True

            Dim writer As XmlWriter = XmlWriter.Create(Program_Path & "\unlock_license.xml", settings)

            With writer
                .WriteStartDocument()
                .WriteComment("SolteRa")
                .WriteStartElement("HIL")
                .WriteStartElement("Data")
                .WriteString(TxT_Serial_unlock.Text)
                .WriteEndElement()
                .WriteEndDocument()
                .Close()

            End With

            ' If reloading or verification throws, the catch shows the error label and deletes the
            ' file just written.
            Carica_Dati_Licenza()
            Verify_Licenze()
        Catch ex As Exception
            Try
                Label_Error.Text = "Activation Code wrong"
                My.Computer.FileSystem.DeleteFile(Program_Path & "\unlock_license.xml")
            Catch ex1 As Exception

            End Try
        End Try
        ' The entry box is cleared whether activation succeeded or failed.
        TxT_Serial_unlock.Text = ""

    End Sub

    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ' The update form opens only when the typed text equals the decrypted value.
        If TextBox1.Text = Decript_Passw("LB7OqYSvu9I50P+rawqA1G==") Then
            WebUpdate.Show()
        End If
    End Sub
End Class
