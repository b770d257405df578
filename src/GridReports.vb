Imports System.Data.SQLite

''' <summary>
''' Fills the browse and report grids (FillGrid) and lists (FillList) from a query. Prints a report
''' grid on the reports printer (ReportsPrintSet) as fixed-width text, the way Form28 prints its
''' report: the title, the column headers, then one line per row. Each column is as wide as its
''' longest text, at most 24 characters.
''' </summary>
Module GridReports

    ''' <summary>
    ''' Runs the query on the database the last Open sub named (SQLConnectionString) and shows its
    ''' rows in the grid through the grid's binding source. Returns the rows, for the totals.
    ''' </summary>
    Public Function FillGrid(ByVal Cmd As SQLiteCommand, ByVal Source As BindingSource, ByVal Grid As DataGridView) As DataTable
        Dim tbl As New DataTable(TableString)
        Using cn As New SQLiteConnection(SQLConnectionString)
            Cmd.Connection = cn
            cn.Open()
            Dim dr As SQLiteDataReader = Cmd.ExecuteReader
            tbl.Load(dr)
            dr.Close()
        End Using
        Grid.DataSource = Nothing
        Source.DataSource = tbl
        Grid.DataSource = Source
        Return tbl
    End Function

    ''' <summary>
    ''' Adds to the list the first column of each row the query returns on the database the last
    ''' Open sub named.
    ''' </summary>
    Public Sub FillList(ByVal Combo As ComboBox, ByVal Sql As String)
        Using cn As New SQLiteConnection(SQLConnectionString)
            cn.Open()
            Dim dr As SQLiteDataReader = New SQLiteCommand(Sql, cn).ExecuteReader
            While dr.Read
                Combo.Items.Add(dr(0).ToString)
            End While
            dr.Close()
        End Using
    End Sub

    Public Sub PrintGrid(ByVal Title As String, ByVal Grid As DataGridView)
        Dim cols As New List(Of DataGridViewColumn)
        Dim widths As New List(Of Integer)
        For Each col As DataGridViewColumn In Grid.Columns
            If col.Visible Then
                Dim w As Integer = Len(col.HeaderText)
                For Each rw As DataGridViewRow In Grid.Rows
                    w = Math.Max(w, Len(rw.Cells(col.Index).FormattedValue.ToString))
                Next
                cols.Add(col)
                widths.Add(Math.Min(w, 24))
            End If
        Next

        ReportsPrintSet()
        SharePrinter.Printer.Print(Title)
        SharePrinter.Printer.Print("")
        SharePrinter.Printer.Print(GridLine(cols, widths, Nothing))
        For Each rw As DataGridViewRow In Grid.Rows
            SharePrinter.Printer.Print(GridLine(cols, widths, rw))
        Next
        SharePrinter.Printer.EndDoc()
    End Sub

    Private Function GridLine(ByVal cols As List(Of DataGridViewColumn), ByVal widths As List(Of Integer), ByVal rw As DataGridViewRow) As String
        Dim line As String = ""
        For i As Integer = 0 To cols.Count - 1
            Dim cell As String
            If rw Is Nothing Then cell = cols(i).HeaderText Else cell = rw.Cells(cols(i).Index).FormattedValue.ToString
            line = line & Microsoft.VisualBasic.Left(cell, widths(i)).PadRight(widths(i)) & " "
        Next
        GridLine = RTrim(line)
    End Function
End Module
