Imports System.ComponentModel
Imports System.IO

Public Class Elenco_Rooms

    Private Sub Button_cerca_camere_Click(sender As Object, e As EventArgs) Handles Button_cerca_camere.Click
        ' Both this button and PictureBox1 only open the dialog; loading happens in the FileOk
        ' handler once the user confirms a file.
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.Filter = "Text file (*.*)|*.*"
        OpenFileDialog2.InitialDirectory = "c:\"
        OpenFileDialog2.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs only when a file is confirmed, so cancelling leaves the grid and the start panel
    ''' unchanged.
    ''' </summary>
    Private Sub OpenFileDialog2_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles OpenFileDialog2.FileOk
        TxT_Elenco_Rooms.Text = OpenFileDialog2.FileName
        Disegna_Tab(TxT_Elenco_Rooms.Text)
        Gruppo_Start.Visible = False

    End Sub

    Private Sub Elenco_Rooms_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An empty room table shows the import prompt; otherwise the grid is filled from
        ' File_Rooms.
        If Datatable_Rooms.Rows.Count = 0 Then

            Gruppo_Start.Visible = True
        Else
            Gruppo_Start.Visible = False
            Disegna_Tab(File_Rooms)
        End If

        If LANGUAGE_APP = "English" Then
            Me.Label1.Text =
                "WARNING !!" & vbCrLf & "List of rooms not inserted" & vbCrLf & vbCrLf & "Imports from file like a below image"
            Me.Label3.Text = "File list of rooms"

        End If

    End Sub

    ''' <summary>
    ''' Builds a fresh one-column table each call and replaces the grid's source, so earlier rows
    ''' are discarded.
    ''' </summary>
    Private Sub Disegna_Tab(Nome_File As String)
        Dim objReader As System.IO.StreamReader = My.Computer.FileSystem.OpenTextFileReader(Nome_File)

        Dim ColonnaConc As String
        Dim NewRow As DataRow
        Dim Datatable_Camere As New DataTable
        Dim Bindsourse_Camere As New BindingSource
        Dim Elenco_Colonne As DataColumn = New DataColumn("Rooms", GetType(String))

        Datatable_Camere.Columns.Add(Elenco_Colonne)

        Do
            NewRow = Datatable_Camere.NewRow
            ColonnaConc = objReader.ReadLine()
            ' In VB, Nothing = "" is True, so this stops both at end of file and at the first
            ' blank line; for lines "101", "102", "", "103" only 101 and 102 are loaded.
            If ColonnaConc = "" Then Exit Do
            NewRow(0) = ColonnaConc
            Datatable_Camere.Rows.Add(NewRow)
        Loop Until ColonnaConc Is Nothing
        objReader.Close()

        Bindsourse_Camere.DataSource = Datatable_Camere
        Grid_Rooms.DataSource = Bindsourse_Camere


        Grid_Rooms.Columns(0).Width = 200
    End Sub

    Private Sub Btn_Salva_Click(sender As Object, e As EventArgs) Handles Btn_Salva.Click
        If Grid_Rooms.RowCount < 1 Then Exit Sub
        Dim Vettore_Camere As String
        Dim I As Integer

        ' Each first-column value is followed by a newline, and WriteLine adds one more, so the
        ' file ends with a blank line that Disegna_Tab treats as the end.
        For I = 0 To Grid_Rooms.RowCount - 1
            Vettore_Camere = Vettore_Camere & Grid_Rooms(0, I).Value & vbNewLine
        Next I

        ' This constructor overwrites File_Rooms rather than appending.
        Dim objWriter As New System.IO.StreamWriter(File_Rooms)

        objWriter.WriteLine(Vettore_Camere)

        objWriter.Close()
        ' Reloads the shared variables from the saved file before the form closes.
        Carica_Variabili_PMS()
        Me.Close()
    End Sub

    Private Sub PictureBox1_Click(sender As Object, e As EventArgs) Handles PictureBox1.Click
        OpenFileDialog2.FileName = ""
        OpenFileDialog2.Filter = "Text file (*.*)|*.*"
        OpenFileDialog2.InitialDirectory = "c:\"
        OpenFileDialog2.ShowDialog()
    End Sub
End Class
