''' <summary>
''' Loading the form fills two labels with setup steps for the property management connection, but
''' only when LANGUAGE_APP is "English"; otherwise the labels are left unchanged.
''' </summary>
Public Class Pop_up_Help
    Private Sub Pop_up_Help_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form_Language()
    End Sub

    Private Sub Form_Language()

        If LANGUAGE_APP = "English" Then
            Label1.Text = "Into Server Reach select Menù Management --> PMS Setting"

            ' Each doubled vbNewLine leaves a blank line between items.
            Label3.Text = "Into highlighted menù: Property Management System " & vbNewLine & vbNewLine & "IP Address = Must be the IP Adrress of Server Reach" &
                         vbNewLine & vbNewLine & "Port = TCP Port into Main Config of SolteRa"
        End If

    End Sub

End Class
