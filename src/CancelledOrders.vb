Imports System.Data.SQLite

''' <summary>
''' Form that loads the cancelled-orders query into DataGridView1 through BindingSource1 when it
''' opens, then lets the user print the grid through PrintDocument1 or copy it into a new Excel
''' workbook. The printing state lives in the fields below because PrintPage is raised once per page
''' and must carry the row position, page number and column layout from one call to the next.
''' </summary>
Friend Class CancelledOrders
    'The following is for printing
    'Declarations to be used later on....
    'The declarations cannot be defined within a procedure
    'As it is needed throughout the entire coding module.

    'for print purposes only
    Private oStringFormat As StringFormat
    ''' <summary>
    ''' Used only for combo box cell text: no wrapping, vertically centred, with an ellipsis when
    ''' the text is too long.
    ''' </summary>
    Private oStringFormatComboBox As StringFormat
    ''' <summary>
    ''' The button, checkbox and combo box are never put on the form. Each is resized and drawn to a
    ''' bitmap to stand in for a cell of that column type.
    ''' </summary>
    Private oButton As Button
    Private oCheckbox As CheckBox
    Private oComboBox As ComboBox
    ''' <summary>
    ''' Sum of the visible column widths on screen, used as the divisor when scaling the columns to
    ''' the page width. It is a Short, so it holds at most 32767 pixels.
    ''' </summary>
    Private nTotalWidth As Short
    ''' <summary>
    ''' Shared grid row cursor. The Excel export and the print pages both advance it, and each
    ''' resets it to 0 before use.
    ''' </summary>
    Private nRowPos As Short
    Private NewPage As Boolean '     Used to check if new page
    ''' <summary>
    ''' Current page number, starting at 1 in BeginPrint. The column layout and the page total are
    ''' worked out only while it is 1.
    ''' </summary>
    Private nPageNo As Short
    ''' <summary>
    ''' Page total shown after "of" in the footer. It is set on page 1 and reused on every later
    ''' page.
    ''' </summary>
    Private ToPage As String
    ''' <summary>
    ''' Left edge, width and column type for each visible column, indexed by visible position, not
    ''' grid index. They are sized in Button17_Click and filled on page 1.
    ''' </summary>
    Private oColumnLefts() As Integer
    Private oColumnWidths() As Integer
    Private oColumnTypes() As Object
    'end of declarations

    'open the database
    Private Sub CancelledOrders_Load_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs before SQLConnectionString, SqlCommandString and TableString are read on the next
        ' lines.
        OpenDeletedOrders()
        ' The connection and command are created fresh on every load. The reader is copied into a
        ' DataTable, so the grid keeps its rows after the connection closes.
        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, sqlConnection1)
        Dim reader As SQLiteDataReader
        sqlConnection1.Open()
        reader = cmd.ExecuteReader()
        Dim da As New DataTable(TableString)
        ' DataTable.Load copies every row from the reader. This is why the reader and connection
        ' can be closed further down.
        da.Load(reader)
        BindingSource1.DataSource = da
        DataGridView1.DataSource = Me.BindingSource1
        ' The grid builds its columns from the query result, so the renames here need at least
        ' three columns in that result.
        DataGridView1.Columns(0).HeaderText = "Date - Time"
        DataGridView1.Columns(2).HeaderText = "Table #"
        DataGridView1.Columns(0).AutoSizeMode = DataGridViewAutoSizeColumnMode.DisplayedCells
        'End of setting up the dgv

        reader.Close()
        sqlConnection1.Close()
        ' Setting CurrentCell to the first cell of the last row scrolls the grid to the bottom.
        ' ClearSelection then removes the highlight that the move leaves. Both steps are skipped
        ' when the query returns no rows.
        If BindingSource1.Count > 0 Then
            DataGridView1.Refresh()
            DataGridView1.CurrentCell = DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0)
            DataGridView1.ClearSelection()
        End If
    End Sub

    ''' <summary>
    ''' Every button nudges itself down one pixel, pauses briefly and moves back, as a pressed
    ''' effect.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        'main menu
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1
        ' The form closes and Form1 is shown and activated in its place.
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Copies the visible grid into a new Excel workbook. Row 1 holds a date label and the date,
    ''' row 2 stays empty, row 3 holds the headers, and data starts at row 4. All Excel calls are
    ''' late-bound through an Object.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        'export it to excel
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1
        Dim dateandtime As String
        Dim celltext As String
        Dim oExcel As Object
        Dim rowposition As Integer
        nRowPos = 0
        ' Today has no time part, so converting it to a string gives only the date.
        dateandtime = Today
        ' Starts a new Excel instance through COM and makes it visible. The workbook is left open
        ' for the user, so nothing is saved or closed here.
        oExcel = CreateObject("Excel.application")
        'Will start excel
        oExcel.Visible = True
        'Tell excel to be visible
        oExcel.Workbooks.Add()
        'Will add a workbook
        oExcel.Cells(1, 1).formula = "Date and time: "
        oExcel.cells(1, 1).Borders.Value = Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft
        oExcel.Cells(1, 2).formula = dateandtime
        oExcel.Cells(1, 2).Borders.Value = Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft

        'note that the previous coding is a place holder for pasting the
        'printer information into excel.
        'Each cell.formula must match a cell.formula in the test migration coding.

        rowposition = 1
        ' Despite its name, rowposition is the Excel column index here. It advances only for
        ' visible columns, so the headers stay packed to the left.
        For Each column As DataGridViewColumn In DataGridView1.Columns
            'headers
            'Will capture the column headers in each column
            'from the data grid view.
            'To anybody reading this column, a zero column width
            'equates to an invisible column.  So don't migrate that
            'column over.
            If column.Visible = True Then
                ' The text format "@" keeps Excel from reinterpreting header text such as "Table
                ' #". Palette index 15 shades the header cells.
                oExcel.Cells(3, rowposition).style.NumberFormat = "@"
                oExcel.Cells(3, rowposition).Formula = column.HeaderText
                oExcel.Cells(3, rowposition).Borders.Value = Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft
                oExcel.Cells(3, rowposition).Interior.ColorIndex = 15
                rowposition = rowposition + 1
            End If
        Next


        ' Grid row n goes to Excel row n + 4. For example, grid row 0 lands on row 4 and grid row
        ' 2 on row 6. The same visibility test as the header loop keeps each value under its
        ' header.
        Do While nRowPos < DataGridView1.Rows.Count
            rowposition = 1
            For Each cell As DataGridViewCell In DataGridView1.Rows(CInt(nRowPos)).Cells
                If cell.Visible = True Then
                    ' A database null reaches the cell as DBNull, and its ToString gives an empty
                    ' string.
                    celltext = cell.Value.ToString
                    ' The value is written through Formula, so Excel parses it the way it parses
                    ' typed input.
                    oExcel.Cells(nRowPos + 4, rowposition).Formula = celltext
                    oExcel.Cells(nRowPos + 4, rowposition).Borders.Value = Microsoft.Office.Interop.Excel.XlBordersIndex.xlEdgeLeft
                    rowposition = rowposition + 1
                End If
            Next
            nRowPos = nRowPos + 1
        Loop
        ' AutoFit runs once after all rows are written, so it sizes the columns to the widest
        ' header or value.
        oExcel.Columns.EntireColumn.AutoFit()

        'end of export to my_excel
    End Sub

    ''' <summary>
    ''' Prepares the printer settings, then prints the grid in landscape with the grid's font. Print
    ''' runs BeginPrint and then one PrintPage per page before it returns.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        'print this form
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' ReportsPrintSet runs first, so the printer name and font copied below come from whatever
        ' it leaves on SharePrinter.Printer.
        ReportsPrintSet()

        'reports is there
        'default printer
        'font properties
        'orientation landscape or portrait portrait
        'num_page
        'set print document.

        PrintDocument1.PrinterSettings.PrinterName = SharePrinter.Printer.DeviceName
        Dim PrintFont As Font = SharePrinter.Printer.Font
        ' The compatibility printer font takes the grid's font name and then its point size, one
        ' property per call.
        SharePrinter.Printer.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeName(SharePrinter.Printer.Font, DataGridView1.Font.Name) 'Assignment to datagridfont.
        SharePrinter.Printer.Font = Microsoft.VisualBasic.Compatibility.VB6.FontChangeSize(SharePrinter.Printer.Font, DataGridView1.Font.SizeInPoints)
        PrintFont = Nothing

        PrintDocument1.DefaultPageSettings.Landscape = True
        Dim ColumnCount As Integer = 0

        For Each dataGridViewColumn As DataGridViewColumn In DataGridView1.Columns
            If dataGridViewColumn.Visible Then
                ColumnCount = ColumnCount + 1
            End If
        Next

        ' VB ReDim takes the upper bound, so each array gets ColumnCount + 1 slots. For example, 3
        ' visible columns give indices 0 to 3, and page 1 fills 0 to 2.
        ReDim oColumnLefts(ColumnCount)
        ReDim oColumnWidths(ColumnCount)
        ReDim oColumnTypes(ColumnCount)

        PrintDocument1.Print()
        SharePrinter.Printer.EndDoc()
    End Sub

    ''' <summary>
    ''' Runs once per print job, before the first PrintPage. It resets the page number, the row
    ''' cursor and the header flag, so a second print starts again from row 0.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Set up a string format for controls
        oStringFormat = New StringFormat
        oStringFormat.Alignment = StringAlignment.Near
        oStringFormat.LineAlignment = StringAlignment.Center
        oStringFormat.Trimming = StringTrimming.EllipsisCharacter

        ' Define string format for ComboBox control
        oStringFormatComboBox = New StringFormat
        oStringFormatComboBox.LineAlignment = StringAlignment.Center
        oStringFormatComboBox.FormatFlags = StringFormatFlags.NoWrap
        oStringFormatComboBox.Trimming = StringTrimming.EllipsisCharacter

        ' Create button control
        oButton = New Button

        ' Create checkbox control
        oCheckbox = New CheckBox

        ' Create combobox control
        oComboBox = New ComboBox

        ' Reset the total width, page counter and printing position.
        nTotalWidth = 0

        ' Only visible columns count toward the total. This matches the visible-only layout that
        ' PrintPage builds.
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible = True Then
                nTotalWidth += oColumn.Width
            End If
        Next
        nPageNo = 1
        NewPage = True
        nRowPos = 0
    End Sub

    ''' <summary>
    ''' Raised once per page. It draws the header row and as many grid rows as fit, then either asks
    ''' for another page or ends the job. The row cursor and page number in the fields carry over to
    ''' the next call.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nTop As Short = e.MarginBounds.Top
        Dim nLeft As Short = e.MarginBounds.Left
        ' Static, so the height measured on page 1 lasts for later pages. It ends up as the last
        ' visible column's measured header height plus 11 pixels, and it also serves as the height
        ' of every data row.
        Static nHeaderHeight As Short
        Dim RowsPerPage As Short
        Dim nColPos As Short = 0
        Dim oColumn As DataGridViewColumn
        Dim oCell As DataGridViewCell
        Dim nWidth As Short
        Dim oRow As DataGridViewRow
        Dim sFormattedText As String
        Dim oButtonImage As Bitmap
        Dim oComboBoxImage As Bitmap
        Dim oCheckBoxImage As Bitmap
        Dim oTempGraphics As Graphics
        Dim oCellDim As Rectangle
        Dim oImageSize As Size

        ' Set the column print positions and widths proportional to the column widths of 
        ' the DataGridView control.
        ' Also populate column types.  If you need to add more column controls, you'll
        ' need to add them here.
        If nPageNo = 1 Then
            For Each oColumn In DataGridView1.Columns
                If oColumn.Visible = True Then
                    ' Scales each column by its share of the screen width. For example, a margin
                    ' width of 900 and columns of 100, 200 and 150 (total 450) give widths of 200,
                    ' 400 and 300, with left edges at the margin, +200 and +600.
                    nWidth = CShort((oColumn.Width * e.MarginBounds.Width) / nTotalWidth)
                    ' Mono gives a column's InheritedStyle no font; the headers take the grid's font then.
                    nHeaderHeight = CShort(e.Graphics.MeasureString(oColumn.HeaderText, If(oColumn.InheritedStyle.Font, DataGridView1.Font), nWidth).Height + 11)
                    oColumnLefts(nColPos) = nLeft
                    oColumnWidths(nColPos) = nWidth
                    oColumnTypes(nColPos) = oColumn.GetType
                    nLeft += nWidth
                    nColPos += 1
                End If
            Next
        End If

        ' Count the rows printed on this page
        RowsPerPage = 0
        ' With no rows, this loop never runs, so the page gets only a footer.
        Do While nRowPos < DataGridView1.Rows.Count
            oRow = DataGridView1.Rows(CInt(nRowPos))
            ' When another row height would reach the bottom margin, the page ends. nRowPos is not
            ' advanced, so the same row opens the next page under a fresh header.
            If nTop + nHeaderHeight + nHeaderHeight > e.MarginBounds.Height + e.MarginBounds.Top Then
                DrawFooter(e, RowsPerPage)
                NewPage = True
                nPageNo += 1
                e.HasMorePages = True
                Exit Sub
            Else
                ' NewPage is true on the first pass of each page. The header goes at the top
                ' margin in light grey with black borders.
                If NewPage Then
                    ' Draw Header
                    nTop = e.MarginBounds.Top
                    nColPos = 0
                    For Each oColumn In DataGridView1.Columns
                        If oColumn.Visible = True Then
                            oStringFormat.Alignment = StringAlignment.Near
                            e.Graphics.FillRectangle(New SolidBrush(Drawing.Color.LightGray), New Rectangle(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight))
                            e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight))
                            e.Graphics.DrawString(oColumn.HeaderText, If(oColumn.InheritedStyle.Font, DataGridView1.Font), New SolidBrush(oColumn.InheritedStyle.ForeColor), New RectangleF(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight), oStringFormat)
                            nColPos += 1
                        End If
                    Next
                    NewPage = False
                End If

                ' nTop moves down one row height before each row. The first row therefore sits
                ' just under the header.
                nTop += nHeaderHeight
                nColPos = 0
                For Each oCell In oRow.Cells
                    If oCell.Visible = True Then
                        ' Print the text in the cells based on the cell type
                        sFormattedText = oCell.Value.ToString
                        ' The cell type comes from the column type saved on page 1, indexed by
                        ' visible position. Text and link cells are drawn as plain strings.
                        If oColumnTypes(nColPos) Is GetType(DataGridViewTextBoxColumn) OrElse oColumnTypes(nColPos) Is GetType(DataGridViewLinkColumn) Then
                            Using oTextBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                                e.Graphics.DrawString(sFormattedText, oCell.InheritedStyle.Font, oTextBrush, New RectangleF(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight), oStringFormat)
                            End Using
                        ElseIf oColumnTypes(nColPos) Is GetType(DataGridViewButtonColumn) Then
                            ' The shared button is resized to the cell, given the cell text and
                            ' drawn to a bitmap, which is stamped at the cell position.
                            oButton.Text = oCell.Value.ToString
                            oButton.Size = New Size(oColumnWidths(nColPos), nHeaderHeight)
                            oButtonImage = New Bitmap(oButton.Width, oButton.Height)
                            oButton.DrawToBitmap(oButtonImage, New Rectangle(0, 0, oButtonImage.Width, oButtonImage.Height))
                            e.Graphics.DrawImage(oButtonImage, New Point(oColumnLefts(nColPos), nTop))
                            oButtonImage.Dispose()
                        ElseIf oColumnTypes(nColPos) Is GetType(DataGridViewCheckBoxColumn) Then

                            ' A 14 by 14 checkbox is centred on a white bitmap the size of the
                            ' cell. CBool needs the cell value to convert to a Boolean.
                            oCheckbox.Size = New Size(14, 14)
                            oCheckbox.Checked = CBool(oCell.Value)
                            oCheckBoxImage = New Bitmap(oColumnWidths(nColPos), nHeaderHeight)
                            oTempGraphics = Graphics.FromImage(oCheckBoxImage)
                            oTempGraphics.FillRectangle(Brushes.White, New Rectangle(0, 0, oCheckBoxImage.Width, oCheckBoxImage.Height))
                            oTempGraphics.Dispose()
                            oCheckbox.DrawToBitmap(oCheckBoxImage, New Rectangle(CInt((oCheckBoxImage.Width - oCheckbox.Width) / 2), CInt((oCheckBoxImage.Height - oCheckbox.Height) / 2), oCheckbox.Width, oCheckbox.Height))
                            e.Graphics.DrawImage(oCheckBoxImage, New Point(oColumnLefts(nColPos), nTop))
                            oCheckBoxImage.Dispose()
                        ElseIf oColumnTypes(nColPos) Is GetType(DataGridViewComboBoxColumn) Then
                            ' An empty combo box image is drawn first. The cell text is written
                            ' over it, 1 pixel in from the left and 16 pixels short of the right
                            ' edge.
                            oComboBox.Size = New Size(oColumnWidths(nColPos), nHeaderHeight)
                            oComboBoxImage = New Bitmap(oComboBox.Width, oComboBox.Height)
                            oComboBox.DrawToBitmap(oComboBoxImage, New Rectangle(0, 0, oComboBoxImage.Width, oComboBoxImage.Height))
                            e.Graphics.DrawImage(oComboBoxImage, New Point(oColumnLefts(nColPos), nTop))
                            oComboBoxImage.Dispose()
                            Using oComboBrush As New SolidBrush(oCell.InheritedStyle.ForeColor)
                                e.Graphics.DrawString(oCell.Value.ToString, oCell.InheritedStyle.Font, oComboBrush, New RectangleF(oColumnLefts(nColPos) + 1, nTop, oColumnWidths(nColPos) - 16, nHeaderHeight), oStringFormatComboBox)
                            End Using
                        ElseIf oColumnTypes(nColPos) Is GetType(DataGridViewImageColumn) Then
                            ' The image is centred both horizontally and vertically in the cell.
                            oCellDim = New Rectangle(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight)
                            ' The image's natural size sets the offsets. For example, a 16 wide
                            ' image in a 100 wide cell starts 42 pixels in.
                            oImageSize = CType(oCell.Value, Image).Size
                            e.Graphics.DrawImage(oCell.Value, New Rectangle(oColumnLefts(nColPos) + CInt(((oCellDim.Width - oImageSize.Width) / 2)), nTop + CInt(((oCellDim.Height - oImageSize.Height) / 2)), CType(oCell.Value, Image).Width, CType(oCell.Value, Image).Height))
                        End If
                        ' Print the cell borders
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nColPos), nTop, oColumnWidths(nColPos), nHeaderHeight))
                        nColPos += 1
                    End If
                Next
            End If
            ' RowsPerPage counts only the rows drawn on this page. DrawFooter uses it to work out
            ' the page total.
            nRowPos += CShort(1)
            RowsPerPage += 1
        Loop
        ' Once the loop runs out of rows, this is the last page. Setting HasMorePages to False
        ' ends the job.
        DrawFooter(e, RowsPerPage)
        e.HasMorePages = False
        'End of printing
    End Sub

    ''' <summary>
    ''' Draws the date and time just below the bottom margin. The "page of total" text is centred 24
    ''' pixels lower.
    ''' </summary>
    Private Sub DrawFooter(ByVal e As Printing.PrintPageEventArgs, ByVal RowsPerPage As Int32)
        If nPageNo = 1 Then
            ' The total is estimated from how many rows fit on page 1. For example, 95 rows with
            ' 40 per page gives a ceiling of 2.375, which is 3, so the footer reads "1 of 3".
            ToPage = Math.Max(1, Math.Ceiling(DataGridView1.Rows.Count / Math.Max(1, RowsPerPage))).ToString
        End If
        Dim sPageNo As String = nPageNo.ToString & " of " & ToPage
        ' Draw the date and the page number
        e.Graphics.DrawString(Now.ToLongDateString & " " & Date.Now.ToShortTimeString, DataGridView1.Font, Brushes.Black, e.MarginBounds.Left, (e.MarginBounds.Top + e.MarginBounds.Height + 7))
        ' The page text is centred by measuring its width and splitting the leftover margin width
        ' equally on both sides.
        e.Graphics.DrawString(sPageNo, DataGridView1.Font, Brushes.Black, (e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(sPageNo, DataGridView1.Font, e.MarginBounds.Width).Width) / 2), (e.MarginBounds.Top + e.MarginBounds.Height + 31))
    End Sub


End Class
