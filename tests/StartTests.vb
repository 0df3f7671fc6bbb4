''' <summary>
''' Starts the program once with no settings and once with WriteSettings, and checks which windows,
''' bars and timers the main window sets up in each case.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub Start_without_settings_shows_only_Main_Config()
        If Stage() = "" Then
            Reset()
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Assert.Equal({"Main_Config"}, main.MdiChildren.Where(Function(f) f.Visible).Select(Function(f) f.Name))
        Assert.False(main.Barra_Menu.Visible)
        Assert.False(main.Panel_log.Visible)
    End Sub

    <Fact>
    Public Sub Start_with_settings_loads_them_into_the_main_window()
        If Stage() = "" Then
            Reset()
            WriteSettings()
            RunChild("run")
            Return
        End If
        Dim main As Start_Form = StartProgram()
        Assert.Equal("127.0.0.1", main.Label_IP.Text)
        ' 40000 is the PMS interval that the default WriteSettings produce.
        Assert.Equal(40000, main.Timer_PMS.Interval)
        Assert.Equal("License", main.ToolStripButton2.Text)
        Assert.True(main.Timer_Licenze.Enabled)
    End Sub
End Class
