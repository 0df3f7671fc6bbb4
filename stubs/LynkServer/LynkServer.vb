' Plain stand-in for the Samsung Lynk TV server: answers every /openapi call that the program makes
' with <statuscode>N</statuscode> (the codes of Module1.Return_Status_Code), keeps which rooms are
' checked in, and prints each request. Usage: LynkServer PORT (listens on 127.0.0.1).
Module LynkServer
    ReadOnly Occupied As New Dictionary(Of String, String)
    ReadOnly Commands As String() = {"tvon", "tvoff", "tvreboot", "unmute", "mute"}

    Sub Main(args As String())
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://127.0.0.1:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Lynk stand-in listening on 127.0.0.1:" & args(0))
        Do
            Dim context As HttpListenerContext = listener.GetContext()
            Dim request As HttpListenerRequest = context.Request
            Dim body As String
            Using reader As New StreamReader(request.InputStream)
                body = reader.ReadToEnd()
            End Using
            Dim form = Web.HttpUtility.ParseQueryString(body)
            Dim room As String = If(request.Headers("roomnumber"), form("roomlist"))
            Dim status As Integer = Answer(request.HttpMethod, request.Url.AbsolutePath, room, request.Headers, form)
            Console.WriteLine(request.HttpMethod & " " & request.Url.AbsolutePath & " room=" & room &
                              " guest=" & request.Headers("guestdetails") & " language=" & request.Headers("language") &
                              " poweron=" & request.Headers("poweron") & " body=" & body & " -> " & status)
            Dim reply As Byte() = Text.Encoding.UTF8.GetBytes("<?xml version=""1.0""?><response><statuscode>" & status & "</statuscode></response>")
            context.Response.ContentType = "text/xml"
            context.Response.OutputStream.Write(reply, 0, reply.Length)
            context.Response.Close()
        Loop
    End Sub

    Function Answer(method As String, path As String, room As String, headers As Specialized.NameValueCollection, form As Specialized.NameValueCollection) As Integer
        Select Case method & " " & path
            Case "POST /openapi/hello"
                Return 0
            Case "POST /openapi/multicheckin"
                If String.IsNullOrEmpty(room) Then Return 2
                Occupied(room) = headers("guestdetails")
                Return 0
            Case "DELETE /openapi/checkout"
                If String.IsNullOrEmpty(room) Then Return 2
                Return If(Occupied.Remove(room), 0, 3)
            Case "POST /openapi/roominfo"
                If String.IsNullOrEmpty(room) Then Return 2
                Return If(Occupied.ContainsKey(room), 0, 3)
            Case "POST /openapi/message"
                ' Every room of the list must be occupied for the message to be delivered.
                For Each target As String In room.Split(","c)
                    If Not Occupied.ContainsKey(target.Trim()) Then Return 3
                Next
                Return 0
            Case "POST /openapi/remotecommand"
                If String.IsNullOrEmpty(room) Then Return 2
                Return If(Commands.Contains(form("command")), 0, 1)
        End Select
        Return 1
    End Function
End Module
