' Loads the pipe-separated rows of WebUpdate\languages.xml into Grid_language and lets the user
' edit them. Button1 then rewrites the file from the grid and closes the form.
Imports System.Xml

Public Class Help_Languages
    Dim datatable_languages As New DataTable

    Private Sub Form_Language()

        ' Any other language keeps the label's designer text.
        If LANGUAGE_APP = "English" Then
            Label1.Text = "Modify into table the PMS Code, the software will be automatically configure"

        End If

    End Sub
    Private Sub Help_Languages_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Carica_Da_Xml()
        Form_Language()


    End Sub
    Private Sub Carica_Da_Xml()
        Dim xml As XmlDocument = New XmlDocument()

        xml.Load(My.Application.Info.DirectoryPath & "\WebUpdate\" & "languages.xml")

        Dim xnList As XmlNodeList = xml.GetElementsByTagName("Conf")

        Dim j As Integer = 0


        For Each element As XmlElement In xnList

            Dim Componenti_riga(2) As String
            ' Split replaces the declared array, so each Conf text needs at least three
            ' "|"-separated fields, and fields past the third are ignored.
            Componenti_riga = Split(xnList.Item(j).InnerText, "|")

            Dim row As DataGridViewRow
            row = New DataGridViewRow
            ' CreateCells builds the row's cells from the grid's columns, and SetValues fills them
            ' in column order.
            row.CreateCells(Grid_language)
            row.SetValues(Componenti_riga(0), Componenti_riga(1), Componenti_riga(2))
            Grid_language.Rows.Add(row)
            j = j + 1

        Next

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim xws As New Xml.XmlWriterSettings
        xws.Indent = True
        ' XmlWriter.Create overwrites any existing file.
        Dim xwrite As XmlWriter = XmlWriter.Create(Program_Path & "\WebUpdate\" & "languages.xml", xws)
        With xwrite
            .WriteStartDocument()
            .WriteComment("Local_Config")
            .WriteStartElement("Languages")

            For i = 0 To Grid_language.RowCount - 1

                .WriteStartElement("Conf")
                ' An empty cell holds Nothing, which & joins as empty text: "en", Nothing and "x"
                ' become "en||x".
                .WriteString(Grid_language.Rows.Item(i).Cells.Item(0).Value & "|" & Grid_language.Rows.Item(i).Cells.Item(1).Value & "|" & Grid_language.Rows.Item(i).Cells.Item(2).Value)
                .WriteEndElement()

            Next

            ' WriteEndDocument also closes the still-open Languages element.
            .WriteEndDocument()
            .Close()
        End With
        Me.Close()
    End Sub

End Class
