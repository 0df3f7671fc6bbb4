' Stand-in for CUBRID's ADO.NET driver, which no registry serves. There is no CUBRID server on
' this machine, so Open says so; only the members that Rooms.Carica_Language_LS3 calls exist.
Namespace Global.CUBRID.Data.CUBRIDClient
    Public Class CUBRIDConnection
        Public ReadOnly Property State As ConnectionState = ConnectionState.Closed

        Public Function CreateCommand() As CUBRIDCommand
            Return New CUBRIDCommand()
        End Function

        Public Sub Open()
            Throw New InvalidOperationException("No CUBRID server is available.")
        End Sub

        Public Sub Close()
        End Sub
    End Class

    Public Class CUBRIDCommand
        Public Property CommandText As String

        Public Function ExecuteReader() As CUBRIDDataReader
            Throw New InvalidOperationException("No CUBRID server is available.")
        End Function
    End Class

    Public Class CUBRIDDataReader
        Public Function Read() As Boolean
            Return False
        End Function

        Public Function GetString(ordinal As Integer) As String
            Throw New InvalidOperationException("No row has been read.")
        End Function

        Public Sub Close()
        End Sub
    End Class
End Namespace
