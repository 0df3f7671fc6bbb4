''' <summary>
''' Drives the PMS configuration window and checks what it previews and saves. Each test runs twice.
''' In the xunit process, where Stage() is "", it clears the program folder and writes the main
''' settings. It then reruns itself in a child at stage "run" and, once the child exits, checks the
''' files that child left. In the child, OpenConfig opens Config_PMS and loads a brand's layout
''' before the test edits fields and clicks Button1 to save.
''' </summary>
Public Class ConfigPmsTests
    ''' <summary>
    ''' Ticks check-in, check-out and messages before Button4. The assertions that follow each call
    ''' show that Button4 fills the form from the chosen brand's stored layout.
    ''' </summary>
    Private Shared Function OpenConfig(main As Start_Form, brand As String) As Config_PMS
        Click(main.ToolStripButton3)
        Dim config As Config_PMS = SolteRa.My.MyProject.Forms.Config_PMS
        config.Chk_IN.Checked = True
        config.Chk_Out.Checked = True
        config.Chk_MSG.Checked = True
        config.Cbo_Brand.Text = brand
        Click(config.Button4)
        Return config
    End Function

    <Fact>
    Public Sub Brand_layout_is_loaded_previewed_saved_and_shown_again()
        ' Only the child saves, so the parent can only check option_pms.xml afterwards: choosing
        ' the separated layout must have stored Separator_TYPE as True.
        If Stage() = "" Then
            Reset()
            WriteSettings()
            RunChild("run")
            Assert.Contains("<Separator_TYPE>True</Separator_TYPE>", ReadFile("option_pms.xml"))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Click(main.ToolStripButton3)
        ' The brand list comes from the combo's DataRowView rows, column "brand", and must hold
        ' exactly these two layouts in this order.
        Dim brands = SolteRa.My.MyProject.Forms.Config_PMS.Cbo_Brand.Items.Cast(Of DataRowView)().Select(Function(r) r("brand"))
        Assert.Equal({"Generic fixed length", "Generic separated"}, brands)
        Dim config As Config_PMS = OpenConfig(main, "Generic separated")
        Assert.True(config.Radio_Type_Separator1.Checked)
        Assert.Equal(";", config.Separatore_testo.Text)
        Assert.Equal("GI", config.TxT_PreString.Text)
        Assert.True(config.Chk_Cognome.Checked)
        Assert.Equal(5D, config.Position_Lingua.Value)
        Assert.Equal("GI;101;Mario;Rossi;ENG" & vbCrLf & "GO;101" & vbCrLf & "XM;101;Text Message", config.Label_Anteprima.Text)
        config.Pos_Nome.Value = 4
        config.Chk_Cognome.Checked = False
        ' With the name moved to field 4 and the surname off, field 3 is left blank and the
        ' language stays in field 5: GI;101;  ;Mario;ENG. Only the check-in line, the first one,
        ' is compared.
        Assert.Equal("GI;101;  ;Mario;ENG", config.Label_Anteprima.Text.Split({vbCrLf}, StringSplitOptions.None)(0))
        config.TxT_File_Scambio.Text = Path.Combine(Folder, "export.txt")
        Click(config.Button1)
        Assert.False(config.Visible)
        ' The first five SEP-joined fields of Pms_Check_In are enabled, pre-string, separator,
        ' room position and name position. The name's 4 replaces the layout's 3, as in
        ' WritePmsSettings' "True|GI|;|2|3|...".
        Assert.Equal("True" & SolteRa.Module1.SEP & "GI" & SolteRa.Module1.SEP & ";" & SolteRa.Module1.SEP & "2" & SolteRa.Module1.SEP & "4",
                     String.Join(SolteRa.Module1.SEP, SolteRa.Module1.Pms_Check_In.Split(SolteRa.Module1.SEP).Take(5)))
        ' Reopening the window must read the saved values back rather than the brand defaults.
        Click(main.ToolStripButton3)
        config = SolteRa.My.MyProject.Forms.Config_PMS
        Assert.Equal(Path.Combine(Folder, "export.txt"), config.TxT_File_Scambio.Text)
        Assert.Equal(4D, config.Pos_Nome.Value)
        Assert.False(config.Chk_Cognome.Checked)
        Assert.True(config.Chk_MSG.Checked)
        Assert.Equal("XM", config.TxT_Pre_Str_Msg.Text)
    End Sub

    <Fact>
    Public Sub Fixed_length_preview_places_each_field_at_its_column()
        If Stage() = "" Then
            Reset()
            WriteSettings()
            RunChild("run")
            Assert.Contains("<Separator_TYPE>False</Separator_TYPE>", ReadFile("option_pms.xml"))
            Return
        End If
        Dim config As Config_PMS = OpenConfig(StartProgram(), "Generic fixed length")
        Assert.True(config.Radio_Type_Separator2.Checked)
        Assert.False(config.Separatore_testo.Visible)
        ' Each line is trimmed at its end, so only the placed text is compared.
        Dim preview As String() = config.Label_Anteprima.Text.Split({vbCrLf}, StringSplitOptions.None).Select(Function(l) l.TrimEnd()).ToArray()
        ' Mario, Rossi and ENG start at zero-based offsets 6, 21 and 36, and the room at 2. These
        ' are the numbers that WritePmsSettings stores for the fixed layout.
        Assert.Equal({"GI101 Mario          Rossi          ENG", "GO101", "XM101 Text Message"}, preview)
        ' The hidden separator boxes, left empty, do not stop the save.
        config.Separatore_testo.Text = ""
        config.TxT_Separatore_CkOut.Text = ""
        config.TxT_Separator_Msg.Text = ""
        config.TxT_File_Scambio.Text = Path.Combine(Folder, "export.txt")
        Click(config.Button1)
        ' An empty error label means that validation let the save through.
        Assert.Equal("", config.Label_Error.Text)
    End Sub

    <Fact>
    Public Sub Save_refuses_a_missing_file_pre_string_or_separator()
        If Stage() = "" Then
            Reset()
            WriteSettings()
            RunChild("run")
            ' Every save in the child is refused, so no option_pms.xml may exist afterwards.
            Assert.False(File.Exists(Path.Combine(Folder, "option_pms.xml")))
            Return
        End If
        Dim config As Config_PMS = OpenConfig(StartProgram(), "Generic separated")
        ' Each click fixes one fault and meets the next, so the messages trace the check order:
        ' file, check-in pre-string, check-out separator, message pre-string.
        Click(config.Button1)
        Assert.Equal("No text file selected", config.Label_Error.Text)
        config.TxT_File_Scambio.Text = Path.Combine(Folder, "export.txt")
        config.TxT_PreString.Text = ""
        Click(config.Button1)
        Assert.Equal("No data into Check-IN form", config.Label_Error.Text)
        config.TxT_PreString.Text = "GI"
        config.TxT_Separatore_CkOut.Text = ""
        Click(config.Button1)
        Assert.Equal("No data into Check-OK form", config.Label_Error.Text)
        config.TxT_Separatore_CkOut.Text = ";"
        config.TxT_Pre_Str_Msg.Text = ""
        Click(config.Button1)
        Assert.Equal("No data into Message form", config.Label_Error.Text)
        Assert.True(config.Visible)
    End Sub

    <Fact>
    Public Sub Language_codes_are_shown_edited_and_saved()
        If Stage() = "" Then
            Reset()
            WriteSettings()
            RunChild("run")
            ' Reset copied languages.xml from src, so these lines show the child's save: the
            ' English row now ends in the edited "EN", and Italiano keeps ITA|ITA.
            Assert.Contains("<Conf>English|ENG|EN</Conf>", ReadFile("WebUpdate/languages.xml"))
            Assert.Contains("<Conf>Italiano|ITA|ITA</Conf>", ReadFile("WebUpdate/languages.xml"))
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Dim config As Config_PMS = OpenConfig(main, "Generic separated")
        Assert.True(config.Picture_Lang.Visible)
        Click(config.Picture_Lang)
        Dim languages As Help_Languages = SolteRa.My.MyProject.Forms.Help_Languages
        Assert.Equal(5, languages.Grid_language.RowCount)
        Assert.Equal("ENG", languages.Grid_language.Rows(0).Cells(1).Value)
        ' The third cell of the first row, the English one, is the code that the assertion on
        ' languages.xml checks.
        languages.Grid_language.Rows(0).Cells(2).Value = "EN"
        Click(languages.Button1)
        Assert.False(languages.Visible)
    End Sub
End Class
