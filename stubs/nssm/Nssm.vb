' Plain stand-in for nssm.exe, the service manager that Main_Config runs from the program folder.
' It installs no real service: it keeps each service's name, path, start type and state, one line
' each (name|path|start type|state), in nssm.services beside itself, which the ServiceController
' stand-in reads. Commands: install NAME PATH, set NAME Start TYPE, start NAME, stop NAME,
' remove NAME confirm.
Module Nssm
    Function Main(args As String()) As Integer
        Dim kept As String = Path.Combine(Folder(), "nssm.services")
        Dim services As New List(Of String())
        If File.Exists(kept) Then
            services = File.ReadAllLines(kept).Select(Function(l) l.Split("|"c)).Where(Function(f) f.Length = 4).ToList()
        End If
        If args.Length < 2 Then
            Console.Error.WriteLine("usage: nssm install|set|start|stop|remove NAME ...")
            Return 1
        End If
        Dim service As String() = services.FirstOrDefault(Function(f) f(0) = args(1))
        Select Case args(0)
            Case "install"
                If service IsNot Nothing OrElse args.Length < 3 Then Return 1
                services.Add({args(1), args(2), "SERVICE_DEMAND_START", "Stopped"})
            Case "set"
                If service Is Nothing OrElse args.Length < 4 OrElse args(2) <> "Start" Then Return 1
                service(2) = args(3)
            Case "start", "stop"
                If service Is Nothing Then Return 1
                service(3) = If(args(0) = "start", "Running", "Stopped")
            Case "remove"
                If service Is Nothing Then Return 1
                services.Remove(service)
            Case Else
                Return 1
        End Select
        File.WriteAllLines(kept, services.Select(Function(f) String.Join("|", f)))
        Console.WriteLine(args(1) & ": " & args(0) & " done")
        Return 0
    End Function

    ' The program starts this exe by a path with backslashes (Program_Path & "\..."), which Mono's
    ' base directory does not split: the folder is taken from the path with them turned.
    Function Folder() As String
        Return Path.GetDirectoryName(Reflection.Assembly.GetEntryAssembly().Location.Replace("\"c, "/"c))
    End Function
End Module
