' Stand-in for the VB runtime's Today setter, which License.Invia_Click calls: under Mono it throws
' PlatformNotSupportedException. Compiled when not building on Windows. Reading gives
' DateAndTime.Today; setting leaves the system clock to the host.
Module TodayStandIn
    Public Property Today As Date
        Get
            Return DateAndTime.Today
        End Get
        Set(value As Date)
        End Set
    End Property
End Module
