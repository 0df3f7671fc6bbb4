' Plain stand-in for the vendor's Web_Update.exe, which Module1.Web_Update downloads and starts.
' It installs nothing: it records that it ran, with the program path that c:\temp_tb\apppatch.tb
' names, in web_update_ran.txt beside itself.
Module Web_Update
    Sub Main()
        Dim programPath As String = File.ReadAllLines("c:\temp_tb\apppatch.tb")(0)
        File.WriteAllText(Path.Combine(Folder(), "web_update_ran.txt"), programPath & Environment.NewLine)
        Console.WriteLine("Web_Update stand-in ran for " & programPath)
    End Sub

    ' The program starts this exe by a path with backslashes (Program_Path & "\..."), which Mono's
    ' base directory does not split: the folder is taken from the path with them turned.
    Function Folder() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c))
    End Function
End Module
