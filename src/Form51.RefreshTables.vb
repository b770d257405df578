Imports System.Data.SQLite
Partial Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows each floor tile busy or free from the open orders in TableGrid. A tile is busy when a
    ''' TableGrid row has its name (the trimmed LabelN caption, which is what the tile hands to
    ''' Form53 as the table name). Table N shows ImageN when free and Image(200+N) when busy; bar
    ''' stool N (Label55 to Label66) shows Image(N) when free and Image(100+N) when busy. The label
    ''' takes the colour of the legend: Label69 "Available" or Label70 "Occupied". Tiles that the
    ''' Floor row marks "none" (and the whole bar when b1 is "none") stay hidden as Load left them.
    ''' </summary>
    Public Sub RefreshTables()
        Dim OpenOrders As New List(Of String)
        Dim FloorRow As New Dictionary(Of String, String)
        Dim n As Integer

        OpenTableGrid()
        Dim SQLConnect As New SQLiteConnection(SQLConnectionString)
        Dim SqlCommand As New SQLiteCommand(SqlCommandString, SQLConnect)
        SQLConnect.Open()
        Dim SqlReader As SQLiteDataReader = SqlCommand.ExecuteReader
        While SqlReader.Read
            OpenOrders.Add(SqlReader("tablename").ToString)
        End While
        SqlReader.Close()
        SQLConnect.Close()

        OpenFloor()
        SQLConnect = New SQLiteConnection(SQLConnectionString)
        SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnect)
        SQLConnect.Open()
        SqlReader = SqlCommand.ExecuteReader
        While SqlReader.Read
            For n = 0 To SqlReader.FieldCount - 1
                FloorRow(LCase(SqlReader.GetName(n))) = SqlReader(n).ToString
            Next
            Exit While
        End While
        SqlReader.Close()
        SQLConnect.Close()

        For n = 1 To 66
            Dim Tile As Control = Controls("Label" & n)
            Dim FreeImage As Control = Controls("Image" & n)
            Dim BusyImage As Control
            Dim Column As String
            If n <= 54 Then
                BusyImage = Controls("Image" & (200 + n))
                Column = "t" & n
            Else
                BusyImage = Controls("Image" & (100 + n))
                Column = "b1"
            End If
            If FloorRow.ContainsKey(Column) AndAlso FloorRow(Column) = "none" Then Continue For

            Dim Busy As Boolean = Trim(Tile.Text) <> "" And OpenOrders.Contains(Trim(Tile.Text))
            FreeImage.Visible = Not Busy
            BusyImage.Visible = Busy
            If Busy Then
                Tile.BackColor = Label70.BackColor
            Else
                Tile.BackColor = Label69.BackColor
            End If
        Next
    End Sub

End Class
