' Stand-in for ServiceController.GetServices, which throws NotImplementedException under Mono.
' Compiled into the exe when not building on Windows. It lists the services as Windows would:
' those that the nssm stand-in (stubs/nssm) installed, with the state it keeps in nssm.services
' beside nssm.exe, and the system's own (the /etc/init.d scripts), shown as stopped.
Namespace Global.System.ServiceProcess
    Public Class ServiceController
        Public ReadOnly Property ServiceName As String
        Public ReadOnly Property Status As ServiceControllerStatus

        Private Sub New(name As String, state As ServiceControllerStatus)
            ServiceName = name
            Status = state
        End Sub

        Public Shared Function GetServices() As ServiceController()
            Dim services As New List(Of ServiceController)
            Dim kept As String = IO.Path.Combine(SolteRa.Module1.Program_Path, "nssm.services")
            If IO.File.Exists(kept) Then
                ' One line a service: name|path|start type|state
                For Each line As String In IO.File.ReadAllLines(kept)
                    Dim fields() As String = line.Split("|"c)
                    If fields.Length < 4 Then Continue For
                    Dim state As ServiceControllerStatus = ServiceControllerStatus.Stopped
                    If fields(3) = "Running" Then state = ServiceControllerStatus.Running
                    services.Add(New ServiceController(fields(0), state))
                Next
            End If
            If IO.Directory.Exists("/etc/init.d") Then
                For Each script As String In IO.Directory.GetFiles("/etc/init.d")
                    services.Add(New ServiceController(IO.Path.GetFileName(script), ServiceControllerStatus.Stopped))
                Next
            End If
            Return services.ToArray()
        End Function

        Public Sub Close()
        End Sub
    End Class
End Namespace
