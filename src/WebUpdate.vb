''' <summary>
''' Form for the web update: on load it sets the label and button captions for the chosen language,
''' and a click on the button leaves all downloading and installing to Module1.Web_Update.
''' </summary>
Public Class WebUpdate
    Private Sub WebUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Form_Language()
    End Sub

    Private Sub Form_Language()
        ' Only "English" replaces the Italian designer text.
        If LANGUAGE_APP = "English" Then
            Label1.Text = "Download and install the update from the web-update server"
            Btn_Update.Text = "Update"
        End If
    End Sub

    Private Sub Btn_Update_Click(sender As Object, e As EventArgs) Handles Btn_Update.Click
        Module1.Web_Update()
    End Sub
End Class
