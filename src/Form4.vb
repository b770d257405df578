Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Excel = Microsoft.Office.Interop.Excel


Partial Friend Class Form4
    Inherits System.Windows.Forms.Form

    '# Printing helper variables
    Private oStringFormat As StringFormat
    ''' <summary>
    ''' Format for combo box cells: text is centred vertically, never wrapped, and cut with an
    ''' ellipsis when it doesn't fit.
    ''' </summary>
    Private oStringFormatComboBox As StringFormat
    ''' <summary>
    ''' Off-screen controls that are sized and rendered to bitmaps so button, check box and combo
    ''' box cells can be drawn on the page. They are created again at each print start.
    ''' </summary>
    Private oButton As Button
    Private oCheckbox As CheckBox
    Private oComboBox As ComboBox

    '# Printing control variables
    Private nTotalWidth As Int16
    ''' <summary>
    ''' Index of the next grid row to print or export. Printing and the spreadsheet export both move
    ''' it forward, so each of them sets it back to 0 before starting. As an Int16 it holds at most
    ''' 32767.
    ''' </summary>
    Private nRowPos As Int16
    ''' <summary>
    ''' True when the next row drawn must be preceded by the column header row on a fresh page.
    ''' </summary>
    Private NewPage As Boolean
    ''' <summary>
    ''' Page being drawn, starting at 1. Column layout and the total page count are only worked out
    ''' while it is 1.
    ''' </summary>
    Private nPageNo As Int16
    ''' <summary>
    ''' Total page count as text, set while the first page's footer is drawn and reused on every
    ''' later page.
    ''' </summary>
    Private ToPage As String
    ''' <summary>
    ''' Left edge, printed width and column type of each visible column, in grid order. They are
    ''' filled on the first page and read on every page; Button1_Click must size them before
    ''' printing starts.
    ''' </summary>
    Private oColumnLefts As Int32()
    Private oColumnWidths As Int32()
    Private oColumnTypes As Object()

    ''' <summary>
    ''' Nudges the button down one pixel and back around the Pause call so it looks pressed, then
    ''' closes this form and brings Form1 forward; the same press effect is used on every button of
    ''' this form.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub


    ''' <summary>
    ''' Loads the unfiltered item list on opening. The "Show all" option image is visible from the
    ''' start and its unselected image hidden, so the option images already match this list.
    ''' </summary>
    Private Sub Form4_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' CenterForm is given this form before any data is loaded, so the window is placed while
        ' the grid is still empty.
        Call CenterForm(Me)

        ' The connection string is kept in the shared SQLConnectionString and points at the
        ' database file whose path is in dbpath.
        SQLConnectionString = ("Data Source=" & dbpath & ";Password=rm321")
        Dim cn As New SQLiteConnection(SQLConnectionString)

        ' SalePrice is worked out in the query, not stored: SupplyPrice 10 with Markup 25 gives 10
        ' + 10 * 25 / 100 = 12.5. If both columns hold integer values, SQLite divides as integers,
        ' so 10 * 15 / 100 gives 1, not 1.5.
        Dim cmd As New SQLiteCommand("SELECT *, (SupplyPrice + (SupplyPrice * Markup / 100)) as SalePrice FROM inventory WHERE itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3", cn)
        ' The excluded ids go in as parameters, so the SQL text stays the same for every load.
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        ' The % wildcard drops every item id that starts with "SERVICE CHARGE"; SQLite's LIKE
        ' ignores case for ASCII letters, so lower-case spellings are dropped too.
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")

        ' The reader is read to the end into the DataTable before the reader and connection are
        ' closed, so the grid is bound to an in-memory copy and later edits in the database don't
        ' show until another load.
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        Dim tbl As New DataTable(TableString)
        tbl.Load(dr)
        ' The grid is bound through BindingSource1. Its columns are generated from the table's
        ' columns, which is why the code below finds them by database column name.
        BindingSource1.DataSource = tbl
        DataGridView1.DataSource = BindingSource1
        dr.Close()
        cn.Close()

        ' Decimals1 is compared as the text "2"; any other value, empty included, falls through to
        ' three decimals.
        If Decimals1 = "2" Then
            ' The format only changes how the grid shows the value: 12.5 shows as 12.50 here and
            ' as 12.500 under N3, while the cell value stays 12.5.
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N2"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N2"
        Else
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N3"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N3"
        End If

        ' The header text is what printing and export use as the column title, so this rename
        ' carries over to both.
        DataGridView1.Columns.Item("comm").HeaderText = "Commission"

        ' Hidden columns are also left out of the print width total, the print layout arrays and
        ' the spreadsheet, because those loops skip columns and cells that aren't visible.
        DataGridView1.Columns.Item("Lsa").Visible = False
        DataGridView1.Columns.Item("lsan").Visible = False
        DataGridView1.Columns.Item("dtq").Visible = False
        ' Clears the selection the grid makes on binding, so no row starts highlighted.
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Runs once per Print call, before the first page. It resets the page counter, the row index
    ''' and the new-page flag, so printing twice starts from the first row each time.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint
        '*************************************************
        'Purpose:To set up the printing process.
        '             It sets the string formats, helper controls and total grid width.
        'Parameters: nothing
        'Returns: nothing
        '*************************************************
        'Create the StringFormat object that will be used
        'to specifiy formatting options to the DrawString method
        'of the PrintPageEventArgs.
        oStringFormat = New StringFormat

        'The Alignment property specifies horizontal alignment
        oStringFormat.Alignment = StringAlignment.Near

        'The StringFormat has two alignment properties:
        'LineAlignment specifies vertical alignment
        oStringFormat.LineAlignment = StringAlignment.Center

        'The Trimming property of StringFormat specifies how to
        'handle text that overflows the bounding rectangle size
        oStringFormat.Trimming = StringTrimming.EllipsisCharacter

        'Create the StringFormat object that will be used
        'to specifiy formatting options for a combobox in a
        'DataGridViewComboBoxColumn.
        oStringFormatComboBox = New StringFormat

        'Set line alignment to the center
        oStringFormatComboBox.LineAlignment = StringAlignment.Center

        'make sure it has no wrapping
        oStringFormatComboBox.FormatFlags = StringFormatFlags.NoWrap

        'Trim the text of the combobox cell if it's width
        'is not large enough
        oStringFormatComboBox.Trimming = StringTrimming.EllipsisCharacter

        'Create the objects that will be used
        'to draw the representation of the
        'various datagridview cell types.
        oButton = New Button
        ' A single instance of each helper control is reused for every cell of its type.
        oCheckbox = New CheckBox
        oComboBox = New ComboBox

        'Calculate the total width of the grid.
        nTotalWidth = 0
        ' Sums the widths of the visible columns. PrintPage divides by this sum to scale each
        ' column to the page, so there must be at least one visible column.
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible Then
                nTotalWidth += oColumn.Width
            End If
        Next

        'Set the page number to 1 since we 
        'are about to begin printing.
        nPageNo = 1

        'We have yet to print the first page so set NewPage to True
        NewPage = True

        'Set the row position to 0 since
        'we will begin printing from the
        'first row.
        nRowPos = 0


    End Sub

    ''' <summary>
    ''' Called once per page. It draws rows from nRowPos until the next row would pass the bottom
    ''' margin, then sets HasMorePages and returns. The next call goes on from the same nRowPos with
    ''' a fresh header row.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, _
    ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage
        '*************************************************
        'Purpose: to control the printing of page.
        'Parameter: 
        '                 ByVal sender As Object
        '                 ByVal e As System.Drawing.Printing.PrintPageEventArgs
        'Returns: nothing
        '*************************************************
        'Declare variable that counts the rows drawn on this page.
        Dim RowsPerPage As Int16

        'Declare variable that
        'will represent the vertical position
        'of where to draw the control in the PrintPage event
        'handler.
        Dim nTopMargin As Int16

        'Declare variable that will represent the horizontal position
        'of where to draw the control in the PrintPage event handler
        Dim nLeftMargin As Int16

        'Declare variable that will represent the height of the row
        'being drawn. It is measured on the first page and kept
        'for the following pages.
        Static nRowHeight As Int16

        'Get the top margin from the margin property of PrintPageEventArgs
        nTopMargin = e.MarginBounds.Top

        'Get the left margin from the margin property of the PrintPageEventArgs
        nLeftMargin = e.MarginBounds.Left

        'Declare variable that will hold the index to be used when setting
        'values in the array that holds the column left, column width and column type.
        Dim nArrayIndex As Int16 = 0

        'Check to see if this is the first page being drawn
        If nPageNo = 1 Then

            'It is, therefore get the index for each visible column
            'get column left margin, column width and column type.
            For Each oColumn As DataGridViewColumn In DataGridView1.Columns
                ' Scales each visible column to the printable width. With a 100-pixel column, a
                ' 773-pixel total and a 900-unit margin width, the printed width is 100 * 900 /
                ' 773 = 116.4, stored as 116. nRowHeight ends as the header height of the last
                ' visible column plus 11 and, being Static, is kept for later pages.
                If oColumn.Visible Then

                    'Calculate the resized column width based on 
                    'the ratio of this column to the total column width 
                    'multipled by the width for the margin bounds
                    '"e.MarginBounds.Width" of the printer.
                    Dim nWidth As Int16 = (oColumn.Width * e.MarginBounds.Width) / nTotalWidth

                    'Obtain the height of one line of text by
                    'calling the MeasureString function of the Graphics
                    'object provided to the PrintPage event. 
                    'The font used for the column header
                    'is used to obtain the height for any line of text.
                    ' Mono gives a column's InheritedStyle no font; the headers take the grid's font then.
                    nRowHeight = e.Graphics.MeasureString(oColumn.HeaderText, If(oColumn.InheritedStyle.Font, DataGridView1.Font), nWidth).Height + 11

                    'Set the left position of this column.
                    oColumnLefts(nArrayIndex) = nLeftMargin

                    'Set the resized width of this column.
                    oColumnWidths(nArrayIndex) = nWidth

                    'Set the type of this column. This will
                    'be used while iterating through the DataGridViewCells to
                    'determine how to draw the cell.
                    oColumnTypes(nArrayIndex) = oColumn.GetType

                    'Increment the value of the left property with the value of
                    'the currently used column width.
                    nLeftMargin += nWidth

                    'Increment the index for the array elements by 1.
                    nArrayIndex += 1

                End If
            Next
        End If

        'This is the loop that holds the code for
        'printing the rows in the DataGridView. 

        While (nRowPos < DataGridView1.Rows.Count)

            'Get the current row from the datagridview that
            'will be printed.
            Dim oDataGridViewRow As DataGridViewRow = DataGridView1.Rows(nRowPos)

            'Check whether the row still fits on the page.
            If (nTopMargin + nRowHeight) >= (e.MarginBounds.Height + e.MarginBounds.Top) Then

                'The row does not fit, so the footer is drawn
                'and a new page is started.
                Call DrawFooter(e, RowsPerPage)

                'The next page must start with the column headers.
                NewPage = True

                'Increment the page number.
                nPageNo += 1

                'Tell the printing module that another page follows.
                e.HasMorePages = True

                'The function is exited so that a new page may be started.
                Return
            End If

            'If a new page has begun, the column headers
            'must be drawn first.
            If NewPage Then

                'Start at the top margin of the page.
                nTopMargin = e.MarginBounds.Top

                'Start again at the first column.
                nArrayIndex = 0

                'At this point the the column header for the new page will be drawn.
                For Each oColumn As DataGridViewColumn In DataGridView1.Columns

                    'Only visible columns are drawn.
                    If oColumn.Visible Then

                        ' Left alignment is set again before each header cell so every header cell
                        ' is drawn with the same alignment.
                        oStringFormat.Alignment = StringAlignment.Near

                        'Create a brush object for the header background.
                        Dim br As New SolidBrush(System.Drawing.Color.LightGray)

                        'Background color for the header
                        e.Graphics.FillRectangle(br, New Rectangle(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight))

                        'Draw borders of the header
                        e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight))

                        'Draw the header text
                        e.Graphics.DrawString(oColumn.HeaderText, If(oColumn.InheritedStyle.Font, DataGridView1.Font), New SolidBrush(oColumn.InheritedStyle.ForeColor), New RectangleF(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight), oStringFormat)

                        'Move to the next column.
                        nArrayIndex += 1

                    End If

                Next

                'Column header already drawn
                NewPage = False

            End If

            'Increment the top (vertical position of where to draw on the page)
            'with the height of the row which will be drawn.
            nTopMargin += nRowHeight

            'Start again at the first column.
            nArrayIndex = 0

            'This is the loop that inspects each cell in the datagridview,
            'then draws each one on the page.
            For Each oDataGridViewCell As DataGridViewCell In oDataGridViewRow.Cells

                ' A cell's Visible follows its column, so the cell counter steps in the same order
                ' as the layout arrays built from visible columns.
                If oDataGridViewCell.Visible Then

                    ' The cell value is read as text here, but only text box and link columns draw
                    ' oValue; the other branches read the cell value again in their own way.
                    Dim oValue As String = oDataGridViewCell.Value.ToString

                    'If the cell being drawn represents textboxes,
                    If oColumnTypes(nArrayIndex) Is GetType(DataGridViewTextBoxColumn) OrElse _
                    oColumnTypes(nArrayIndex) Is GetType(DataGridViewLinkColumn) Then

                        'Draw the cell text
                        Using oBrush As New SolidBrush(oDataGridViewCell.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(oValue, oDataGridViewCell.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight), oStringFormat)
                        End Using

                        'If the cell represents a Button Cell
                    ElseIf oColumnTypes(nArrayIndex) Is GetType(DataGridViewButtonColumn) Then

                        'Set the text of the button to the cell's text.
                        oButton.Text = oDataGridViewCell.Value.ToString

                        'Resize the instance of the button control
                        'to best represent the cell.
                        oButton.Size = New Size(oColumnWidths(nArrayIndex), nRowHeight)

                        'Create a new Bitmap object for the button image
                        Dim oBitmap As New Bitmap(oButton.Width, oButton.Height)

                        'Draw the button into the bitmap
                        oButton.DrawToBitmap(oBitmap, New System.Drawing.Rectangle(0, 0, oBitmap.Width, oBitmap.Height))

                        'Draw the bitmap on the page
                        e.Graphics.DrawImage(oBitmap, New Point(oColumnLefts(nArrayIndex), nTopMargin))
                        oBitmap.Dispose()

                        'Check whether the type representing the cell is a checkbox
                    ElseIf oColumnTypes(nArrayIndex) Is GetType(DataGridViewCheckBoxColumn) Then

                        'Resize the instance of the checkbox control
                        oCheckbox.Size = New Size(14, 14)

                        'Check the value of the Cell. If the cell is checked
                        '(True) then show the checkbox as chekced, else not.
                        oCheckbox.Checked = CType(oDataGridViewCell.Value, Boolean)

                        'Create new bitmap which will serve as the checkbox's background
                        Dim oBitmap As New Bitmap(oColumnWidths(nArrayIndex), nRowHeight)

                        'Create a new graphics object, which will be used
                        'to draw the blank checkbox's background
                        Dim oTempGraphics As Graphics = Graphics.FromImage(oBitmap)

                        'Fill the background of the checkbox with white color
                        oTempGraphics.FillRectangle(Brushes.White, New Rectangle(0, 0, oBitmap.Width, oBitmap.Height))
                        oTempGraphics.Dispose()

                        'Draw checkbox on the bitmap object in the appropriate location
                        oCheckbox.DrawToBitmap(oBitmap, New System.Drawing.Rectangle(CType(((oBitmap.Width - oCheckbox.Width) / 2), Integer), _
                        CType(((oBitmap.Height - oCheckbox.Height) / 2), Integer), oCheckbox.Width, oCheckbox.Height))

                        'Draw the checkbox representative bitmap onto the graphics of the container
                        e.Graphics.DrawImage(oBitmap, New Point(oColumnLefts(nArrayIndex), nTopMargin))
                        oBitmap.Dispose()

                        'Check whether the type representing the cell is a combobox
                    ElseIf oColumnTypes(nArrayIndex) Is GetType(DataGridViewComboBoxColumn) Then

                        'Resize the combobox
                        oComboBox.Size = New Size(oColumnWidths(nArrayIndex), nRowHeight)

                        'Create bitmap to hold the combobox images
                        Dim oBitmap As New Bitmap(oComboBox.Width, oComboBox.Height)

                        'Draw the combobox into the bitmap
                        oComboBox.DrawToBitmap(oBitmap, New System.Drawing.Rectangle(0, 0, oBitmap.Width, oBitmap.Height))

                        'Draw the combobox on the page
                        e.Graphics.DrawImage(oBitmap, New Point(oColumnLefts(nArrayIndex), nTopMargin))
                        oBitmap.Dispose()

                        'Draw the current item in the combobox
                        Using oBrush As New SolidBrush(oDataGridViewCell.InheritedStyle.ForeColor)
                            e.Graphics.DrawString(oDataGridViewCell.Value.ToString, oDataGridViewCell.InheritedStyle.Font, oBrush, New RectangleF(oColumnLefts(nArrayIndex) + 1, nTopMargin, oColumnWidths(nArrayIndex) - 16, nRowHeight), oStringFormatComboBox)
                        End Using

                        'Check whether the type representing the cell is an image
                    ElseIf oColumnTypes(nArrayIndex) Is GetType(DataGridViewImageColumn) Then

                        ' Calculate the area that will display the image.
                        Dim oCellSize As New Rectangle(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight)

                        'Get the size of the image
                        Dim oImageSize As Size = CType(oDataGridViewCell.Value, Image).Size

                        ' Draw the image centered in the cell.
                        e.Graphics.DrawImage(oDataGridViewCell.Value, New Rectangle(oColumnLefts(nArrayIndex) + CType(((oCellSize.Width - oImageSize.Width) / 2), Integer), nTopMargin + CType(((oCellSize.Height - oImageSize.Height) / 2), Integer), CType(oDataGridViewCell.Value, Image).Width, CType(oDataGridViewCell.Value, Image).Height))
                    End If

                    'This code draws the rectangle for the current
                    'cell being drawn in the iteration and produces the black-bordered grid view
                    e.Graphics.DrawRectangle(Pens.Black, New Rectangle(oColumnLefts(nArrayIndex), nTopMargin, oColumnWidths(nArrayIndex), nRowHeight))

                    'Increment the index for the next cell
                    'to be procesed in the subsequent iteration.
                    nArrayIndex += 1

                End If
            Next
            'Increment the pointer of the current row
            'to be drawn
            nRowPos += 1

            'Count the rows drawn on this page
            RowsPerPage += 1

        End While

        'All the rows have been printed.
        'This line of code draws the footer of the last page.
        Call DrawFooter(e, RowsPerPage)

        'There is nothing more to be drawn.
        e.HasMorePages = False
    End Sub

    Private Sub DrawFooter(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal RowsPerPage As Int32)
        '*****************************************************************
        'PURPOSE: DRAW FOOTER ROW BELOW THE DATAGRIDVIEW'S ROW
        '               WHEN AT THE END OF A SINGLE SHEET OF A PAPER.
        'PARAMETERS: 
        '                ByVal e As System.Drawing.Printing.PrintPageEventArgs
        '                 ByVal RowsPerPage As Int32
        'RETURNS: nothing
        '*****************************************************************

        'On the first page the total number of pages is calculated
        'from the rows that fit on one page.
        If nPageNo = 1 Then
            ' The page total comes from the row count of the first page only. With 95 rows and 30
            ' on page one, Math.Ceiling(95 / 30) = 4, so the footers read "1 of 4" up to "4 of 4".
            ' This only holds while every page fits the same number of rows.
            ToPage = Math.Max(1.0, Math.Ceiling(DataGridView1.Rows.Count / Math.Max(RowsPerPage, 1))).ToString
        End If

        'The page text in the form "1 of 10"
        Dim PageFooter As String = nPageNo.ToString + " of " + ToPage

        'The date and time on which printing was executed.
        Dim LongDate As String = Now.ToLongDateString + " " + Now.ToShortTimeString

        'Draw the date and the page number below the margin.
        e.Graphics.DrawString(LongDate, DataGridView1.Font, Brushes.Black, CType(e.MarginBounds.Left, Single), e.MarginBounds.Top + e.MarginBounds.Height + 7)
        ' Centres the page text under the printable area: with a margin width of 900 and text 60
        ' wide, it starts at Left + (900 - 60) / 2 = Left + 420. It sits 31 units below the
        ' margin, under the date line drawn 7 units below.
        e.Graphics.DrawString(PageFooter, DataGridView1.Font, Brushes.Black, e.MarginBounds.Left + (e.MarginBounds.Width - e.Graphics.MeasureString(PageFooter, DataGridView1.Font, e.MarginBounds.Width).Width) / 2, e.MarginBounds.Top + e.MarginBounds.Height + 31)
    End Sub

    ''' <summary>
    ''' Prepares the printer and layout arrays, then prints the grid as it is currently filtered.
    ''' PrintDocument.Print runs BeginPrint and every PrintPage call before it returns.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        '*************************************************
        'Purpose:To print the current datagridview.
        'Parameters: nothing
        'Returns: nothing
        '*************************************************
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        ' ReportsPrintSet is called before the printer name is read from SharePrinter, so that
        ' name reflects whatever it sets.
        Call ReportsPrintSet()
        ' Sends this document to the printer named by SharePrinter, so both printing paths target
        ' the same device.
        PrintDocument1.PrinterSettings.PrinterName = SharePrinter.Printer.DeviceName
        ' Copies the grid's font name and then its point size onto SharePrinter.Printer's font
        ' through the compatibility helpers, which return a changed copy of the font.
        SharePrinter.Printer.Font = VB6.FontChangeName(SharePrinter.Printer.Font, DataGridView1.Font.Name)
        SharePrinter.Printer.Font = VB6.FontChangeSize(SharePrinter.Printer.Font, DataGridView1.Font.SizeInPoints)

        ' Landscape gives the rows a wider margin area; PrintPage scales all columns to that
        ' width.
        PrintDocument1.DefaultPageSettings.Landscape = True

        'Set the column count
        Dim ColumnCount As Int32 = 0
        ' Counts visible columns so the layout arrays have room for one entry per column that
        ' PrintPage will lay out.
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible Then
                ColumnCount += 1
            End If
        Next

        'Allocate the arrays that will hold the lefts,
        'widths and types of cells which will be used
        'for printing
        ReDim oColumnLefts(ColumnCount)
        ' ReDim takes the upper bound, so each array gets ColumnCount + 1 elements, indexes 0 to
        ' ColumnCount. This must run before Print, because the first PrintPage call writes into
        ' these arrays.
        ReDim oColumnWidths(ColumnCount)
        ReDim oColumnTypes(ColumnCount)

        'Begin printing
        PrintDocument1.Print()

        ' Called after Print has returned, when every page of the PrintDocument has been produced.
        SharePrinter.Printer.EndDoc()
    End Sub

    ''' <summary>
    ''' Writes the current grid to a new spreadsheet in a visible Excel window: date on row 1,
    ''' headers on row 3 and data from row 4. Only visible columns are written, in grid order.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Call Pause(0.04)
        Button20.Top = Button20.Top - 1

        'Reset the row counter
        nRowPos = 0

        'Create the program that will export the DataGridview
        'to a Microsoft Excel Spreadsheet

        Dim TodayDate As String = Today
        ' NewApp is a plain Object, so each Excel member below is looked up by name at run time; a
        ' misspelt member fails only when that line runs.
        Dim NewApp As Object

        ' J is the spreadsheet column, starting at 1. It moves only on visible columns, so hidden
        ' columns leave no gaps in the sheet.
        Dim J As Int32
        ' Starts a new Excel instance through COM; this throws if Excel cannot be created on the
        ' machine.
        NewApp = CreateObject("Excel.application")

        'Make the created Excel Workbook Visible
        'After its creation Using Late Binding Techniques.
        NewApp.Visible = True

        'Create a new workbook
        NewApp.Workbooks.Add()

        'Set the value of Cell (1,1) as the Date
        'and the time
        NewApp.Cells(1, 1).Formula = "Date and time: "

        'Draw the Border of Cell
        'and write the date next to it.
        NewApp.cells(1, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        ' TodayDate holds Today converted to text in the current culture's short date form, and it
        ' is written into the cell beside the label.
        NewApp.Cells(1, 2).Formula = TodayDate
        NewApp.Cells(1, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft

        'Initialize print variable
        J = 1

        'Create the Column Headers and Draw the borders
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns

            ' Column headers go on row 3, which leaves row 2 blank between the date line and the
            ' table.
            If oColumn.Visible Then


                ' Sets the "@" text number format on the style the header cell uses, before the
                ' header text is written.
                NewApp.Cells(3, J).style.NumberFormat = "@"
                NewApp.Cells(3, J).Formula = oColumn.HeaderText
                NewApp.Cells(3, J).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
                ' Shades the header cell with the Excel palette colour index 15.
                NewApp.Cells(3, J).Interior.ColorIndex = 15


                'Increment the J print portion by 1.
                J = J + 1

            End If
        Next

        'This is the loop that holds the code for
        'exporting the rows in the DataGridView. 
        While (nRowPos < DataGridView1.Rows.Count)

            'Get the current row from the datagridview that
            'will be exported.
            Dim oDataGridViewRow As DataGridViewRow = DataGridView1.Rows(nRowPos)

            'Reset the Print Counter variable
            J = 1

            'This is the loop that inspects each cell in the DataGridView,
            'then writes each one to the sheet.
            For Each oDataGridViewCell As DataGridViewCell In oDataGridViewRow.Cells

                ' Same visible-cell test as in printing, so data cells line up under the header
                ' columns written above.
                If oDataGridViewCell.Visible Then

                    'Get the value of the cell 
                    Dim oValue As String = oDataGridViewCell.Value.ToString

                    ' Grid row 0 goes to sheet row 4, just below the headers. The raw value is
                    ' written as text, not the grid's N2/N3 display, so 12.5 is written as "12.5"
                    ' and Excel parses it as if it were typed.
                    NewApp.Cells(nRowPos + 4, J).Formula = oValue
                    NewApp.Cells(nRowPos + 4, J).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft

                    'Increment the print variable column by 1
                    J = J + 1

                End If
            Next

            'It increments the row of the actual iteration level by 1.
            nRowPos += 1
        End While

        'Set the width of cell automatically = ON.
        NewApp.Columns.EntireColumn.AutoFit()
    End Sub

    ''' <summary>
    ''' Shows items in stock. Each option has a selected and an unselected image at the same spot;
    ''' only the unselected images handle clicks, so clicking the chosen option does nothing.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt2.Click
        ' Exactly one selected image is left visible afterwards, and the other two options show
        ' their unselected images.
        ImgUnOpt2.Visible = False
        ImgOpt2.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True

        ' Each filter opens its own connection, loads a new table and binds it in place of the old
        ' one, so the grid, printing and export all follow the filter last chosen.
        SQLConnectionString = ("Data Source=" & dbpath & ";Password=rm321")
        Dim cn As New SQLiteConnection(SQLConnectionString)

        ' Stock must be above zero here; the out-of-stock filter uses stock <= 0, so every item
        ' meets exactly one of the two conditions.
        Dim cmd As New SQLiteCommand("SELECT *, (SupplyPrice + (SupplyPrice * Markup / 100)) as SalePrice FROM inventory WHERE stock > 0 and itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3", cn)
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")

        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        Dim tbl As New DataTable(TableString)
        tbl.Load(dr)
        BindingSource1.DataSource = tbl
        DataGridView1.DataSource = BindingSource1
        dr.Close()
        cn.Close()

        ' The formats, header text and hidden columns are set again because binding a new table
        ' regenerates the grid's columns with their default settings.
        If Decimals1 = "2" Then
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N2"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N2"
        Else
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N3"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N3"
        End If

        DataGridView1.Columns.Item("comm").HeaderText = "Commission"

        DataGridView1.Columns.Item("Lsa").Visible = False
        DataGridView1.Columns.Item("lsan").Visible = False
        DataGridView1.Columns.Item("dtq").Visible = False
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Shows items with zero or negative stock. It uses the same load-and-bind steps as the other
    ''' two filters and differs only in its WHERE condition.
    ''' </summary>
    Private Sub ImgUnOpt3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt3.Click
        '***************************************************************************
        'Purpose: to load dataview for stock reports for stock <= 0
        'Parameter: nothing
        'Return: nothing
        '***************************************************************************

        ImgUnOpt3.Visible = False
        ' Same image swap as the other options: the out-of-stock image becomes selected and the
        ' other two revert to unselected.
        ImgOpt3.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True

        SQLConnectionString = ("Data Source=" & dbpath & ";Password=rm321")
        Dim cn As New SQLiteConnection(SQLConnectionString)

        ' stock <= 0 takes in items that are oversold (negative) as well as those at exactly zero.
        Dim cmd As New SQLiteCommand("SELECT *, (SupplyPrice + (SupplyPrice * Markup / 100)) as SalePrice FROM inventory WHERE stock <= 0 and itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3", cn)
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")

        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        Dim tbl As New DataTable(TableString)
        tbl.Load(dr)
        BindingSource1.DataSource = tbl
        DataGridView1.DataSource = BindingSource1
        dr.Close()
        cn.Close()

        If Decimals1 = "2" Then
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N2"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N2"
        Else
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N3"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N3"
        End If

        DataGridView1.Columns.Item("comm").HeaderText = "Commission"

        DataGridView1.Columns.Item("Lsa").Visible = False
        DataGridView1.Columns.Item("lsan").Visible = False
        DataGridView1.Columns.Item("dtq").Visible = False
        DataGridView1.ClearSelection()
    End Sub

    ''' <summary>
    ''' Goes back to the full list with the same query the form loads on opening, leaving out only
    ''' the excluded item ids.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt1.Click
        ImgUnOpt1.Visible = False
        ImgOpt1.Visible = True
        ' Unselects the in-stock and out-of-stock options so that only "Show all" shows as chosen.
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True

        SQLConnectionString = ("Data Source=" & dbpath & ";Password=rm321")
        Dim cn As New SQLiteConnection(SQLConnectionString)

        ' With no stock condition, this list holds every item that the two stock filters hold
        ' between them.
        Dim cmd As New SQLiteCommand("SELECT *, (SupplyPrice + (SupplyPrice * Markup / 100)) as SalePrice FROM inventory WHERE itemid <> @ItemID1 and itemid <> @ItemID2 and itemid NOT LIKE @ItemID3", cn)
        cmd.Parameters.AddWithValue("@ItemID1", "DELETED ITEM")
        cmd.Parameters.AddWithValue("@ItemID2", "TIP")
        cmd.Parameters.AddWithValue("@ItemID3", "SERVICE CHARGE%")

        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        Dim tbl As New DataTable(TableString)
        tbl.Load(dr)
        BindingSource1.DataSource = tbl
        DataGridView1.DataSource = BindingSource1
        dr.Close()
        cn.Close()

        ' As in the other loads, the number formats must be set after binding because the columns
        ' are rebuilt.
        If Decimals1 = "2" Then
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N2"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N2"
        Else
            DataGridView1.Columns.Item("SupplyPrice").DefaultCellStyle.Format = "N3"
            DataGridView1.Columns.Item("SalePrice").DefaultCellStyle.Format = "N3"
        End If

        DataGridView1.Columns.Item("comm").HeaderText = "Commission"

        DataGridView1.Columns.Item("Lsa").Visible = False
        DataGridView1.Columns.Item("lsan").Visible = False
        DataGridView1.Columns.Item("dtq").Visible = False
        ' Leaves no row selected after the reload, the same as on opening.
        DataGridView1.ClearSelection()
    End Sub
End Class
