Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Partial Friend Class Form13
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Text fragments set in Form13_Load: q1 prefixes today's date in Label2, and q3 is appended to
	''' both tax-name labels after they are read from the setup table.
	''' </summary>
	Dim q2 As String
	Dim q1 As String
	Dim q3 As String
	''' <summary>
	''' Indexed as (field, row), and the second dimension counts rows. Label22_Click reads field 0
	''' as the invoice number and field 1 as the amount. If the array was never dimensioned, UBound
	''' raises an error and the handler exits without showing rows.
	''' </summary>
	Dim RefundsExplainedArray(,) As String
	''' <summary>
	''' Same (field, row) layout, read by Label18_Click: invoice number, line number, item price and
	''' tax percentage. The percentage is shown with " %" appended.
	''' </summary>
	Dim Tax1ExplainedArray(,) As String
	''' <summary>
	''' Same four-field layout as Tax1ExplainedArray, read by Label1_Click for the second tax.
	''' </summary>
	Dim Tax2ExplainedArray(,) As String
	
	''' <summary>
	''' Totals as the printed report labels them: Text4 is taxed, Text5 untaxed, Text2 grand total,
	''' Text3 first tax, Text7 second tax, Text8 refunds from past sales, Text9 cash, Text10
	''' charges, Text11 checks. Text6 and Text1 hold the start and end dates.
	''' </summary>
	Public WithEvents Text2 As System.Windows.Forms.TextBox
	Public WithEvents Text3 As System.Windows.Forms.TextBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text7 As System.Windows.Forms.TextBox
	Public WithEvents Text8 As System.Windows.Forms.TextBox
	Public WithEvents Text9 As System.Windows.Forms.TextBox
	Public WithEvents Text10 As System.Windows.Forms.TextBox
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents Label7 As System.Windows.Forms.Label
	Public WithEvents Label8 As System.Windows.Forms.Label
	Public WithEvents Label2 As System.Windows.Forms.Label
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label15 As System.Windows.Forms.Label
	Public WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button5 As System.Windows.Forms.Button
	Friend WithEvents Button4 As System.Windows.Forms.Button
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	''' <summary>
	''' List1, List2 and List3 are parallel columns (invoice number, amount, date-time). Item i in
	''' each describes the same invoice, so adds and removals must keep them the same length.
	''' </summary>
	Public WithEvents List3 As System.Windows.Forms.ListBox
	Public WithEvents List2 As System.Windows.Forms.ListBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
	Public WithEvents Text6 As System.Windows.Forms.TextBox
	Public WithEvents ListBox1 As System.Windows.Forms.ListBox
	Public WithEvents Combo3 As System.Windows.Forms.ComboBox
	Public WithEvents Command4 As System.Windows.Forms.Button
	Friend WithEvents MonthView1 As System.Windows.Forms.MonthCalendar
	Friend WithEvents MonthView2 As System.Windows.Forms.MonthCalendar
	Public WithEvents Label1 As System.Windows.Forms.Label
	
	''' <summary>
	''' Prints the closing report. The three lists are read row by row using List1's count, so List2
	''' and List3 must hold at least as many items.
	''' </summary>
	Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
		
		' The timer is paused while printing and re-enabled at the end, so list scrolling is not
		' resynced during the print.
		Timer1.Enabled = False
		' Shifting the button down one pixel, pausing, and moving it back gives a visual press.
		Button4.Top = Button4.Top + 1
		Pause(0.04)
		Button4.Top = Button4.Top - 1
		
		Dim taxedSum, untaxedSum As Single
		Dim xItem As Short
		
		
		' FormatNumber rounds to Decimals1 places, and the result is stored as Single; with
		' Decimals1 = 2, "12.345" becomes 12.35. An empty text box counts as zero.
		taxedSum = FormatNumber(If(Trim(Text4.Text) = "", 0!, CSng(Text4.Text)), Decimals1)
		untaxedSum = FormatNumber(If(Trim(Text5.Text) = "", 0!, CSng(Text5.Text)), Decimals1)
		
		ReportsPrintSet()
		
		SharePrinter.Printer.Print("Close Register report for period: " & Text6.Text & " - " & Text1.Text)
		SharePrinter.Printer.Print("")
		SharePrinter.Printer.Print("/ Invoice # / Amount / Date - Time /")
		SharePrinter.Printer.Print("")
		For xItem = 0 To List1.Items.Count - 1
			SharePrinter.Printer.Print(GetItemString(List1, xItem) & "   " & GetItemString(List2, xItem) & "   " & GetItemString(List3, xItem))
		Next 
		SharePrinter.Printer.Print("")
		' Each amount is re-formatted from the text box, so the printout uses Decimals1 whatever
		' the box shows; an empty box prints as zero.
		SharePrinter.Printer.Print("Refunds from past sales: " & FormatNumber(If(Trim(Text8.Text) = "", "0", Text8.Text), Decimals1))
		SharePrinter.Printer.Print("CASH: " & FormatNumber(If(Trim(Text9.Text) = "", "0", Text9.Text), Decimals1))
		SharePrinter.Printer.Print(Label15.Text & " " & FormatNumber(If(Trim(Text10.Text) = "", "0", Text10.Text), Decimals1))
		SharePrinter.Printer.Print(Label16.Text & " " & FormatNumber(If(Trim(Text11.Text) = "", "0", Text11.Text), Decimals1))
		SharePrinter.Printer.Print(Label8.Text & " " & FormatNumber(If(Trim(Text3.Text) = "", "0", Text3.Text), Decimals1))
		If Label12.Visible = True Then
			' The second tax line is printed only when its label is visible; Form13_Load hides it
			' when the setup row names the second tax "none".
			SharePrinter.Printer.Print(Label12.Text & " " & FormatNumber(If(Trim(Text7.Text) = "", "0", Text7.Text), Decimals1))
		End If
		SharePrinter.Printer.Print("Taxed total for this register: " & FormatNumber(If(Trim(Text4.Text) = "", "0", Text4.Text), Decimals1))
		SharePrinter.Printer.Print("Untaxed total for this register: " & FormatNumber(If(Trim(Text5.Text) = "", "0", Text5.Text), Decimals1))
		' Computed from the rounded values, not read from a box; for example, 100.00 taxed plus
		' 20.50 untaxed prints 120.50.
		SharePrinter.Printer.Print("Grand total without taxes for this register: " & FormatNumber(taxedSum + untaxedSum, Decimals1))
		SharePrinter.Printer.Print("Grand total for this register: " & FormatNumber(If(Trim(Text2.Text) = "", "0", Text2.Text), Decimals1))
		
		' EndDoc sends the accumulated page to the printer; nothing prints before it.
		SharePrinter.Printer.EndDoc()
		Timer1.Enabled = True
	End Sub
	
	''' <summary>
	''' Resets the screen to an empty report for today. It leaves Combo3's items intact but empties
	''' the chosen-register list, so registers must be added again.
	''' </summary>
	Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
		
		Dim M4 As Graphics
		Dim P4 As Pen
		
		Timer1.Enabled = False
		Button5.Top = Button5.Top + 1
		Pause(0.04)
		Button5.Top = Button5.Top - 1
		
		Label15.Text = "CHARGES:"
		Label16.Text = "CHECKS:"
		
		List1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		ListBox1.Items.Clear()
		Combo3.Text = "Select"
		
		Text2.Text = ""
		Text3.Text = ""
		Text4.Text = ""
		Text5.Text = ""
		Text9.Text = ""
		Text10.Text = ""
		Text11.Text = ""
		' Text7 is cleared only when shown, since it is hidden when there is no second tax.
		If Text7.Visible = True Then
			Text7.Text = ""
		End If
		Text8.Text = ""
		
		Text6.Text = Today
		Text1.Text = Today
		
		' The two pickers span the whole current day, from midnight through 23:59:59.
		DateTimePicker1.Value = CDate(CStr(Today) & " " & "12:00:00 AM")
		DateTimePicker2.Value = CDate(CStr(Today) & " " & "11:59:59 PM")
		
		' Restores Label7 only when it reads "SUM :". The rectangle is drawn once through
		' CreateGraphics straight onto the form surface, so it is not redrawn on later repaints.
		If Label7.Text = "SUM :" Then
			P4 = New Pen(System.Drawing.Color.FromArgb(229, 236, 244))
			M4 = CreateGraphics
			M4.DrawRectangle(P4, New Rectangle(404, 373, 84, 122))
			P4.Dispose()
			M4.Dispose()
			Label7.Text = "Grand Total :"
			Label7.ForeColor = System.Drawing.Color.Black
			Label7.TextAlign = ContentAlignment.TopLeft
		End If
	End Sub
	
	''' <summary>
	''' Loads the tax names from the setup table, then fills Combo3 with registers and copies all of
	''' them into ListBox1. By default, every register is selected.
	''' </summary>
	Private Sub Form13_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
		
		CenterForm(Me)
		
		Dim SQLconnect As SQLite.SQLiteConnection
		Dim SQLReader, SQLReader2 As SQLite.SQLiteDataReader
		Dim dta As DataTable
		Dim drv As DataRowView
		Dim SQLcmd As SQLite.SQLiteCommand
		
		' The form is shown and activated before the database work, so it is visible while the
		' queries run.
		Me.Show()
		Me.Activate()
		
		q1 = "Today's date: "
		q2 = "Register: "
		q3 = " collected"
		
		DateTimePicker1.Value = CDate(CStr(Today) & " " & "12:00:00 AM")
		DateTimePicker2.Value = CDate(CStr(Today) & " " & "11:59:59 PM")
		
		Text6.Text = Today
		Text1.Text = Today
		
		MonthView1.Visible = False
		MonthView2.Visible = False
		
		OpenSetup()
		
		' Uses the connection string, query and table name as they stand after OpenSetup.
		SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
		SQLcmd = New SQLite.SQLiteCommand(SqlCommandString, SQLconnect)
		SQLconnect.Open()
		SQLReader = SQLcmd.ExecuteReader()
		dta = New DataTable(TableString)
		dta.Load(SQLReader)
		BindingSource1.DataSource = dta
		
		' Only the current row (the first after loading) supplies the tax names; an empty result
		' leaves Current as Nothing and the next line fails.
		drv = BindingSource1.Current
		
		Label8.Text = drv.Row.Item("tax1")
		Label12.Text = drv.Row.Item("tax2")
		
		' The comparison is trimmed but case-sensitive, so only lowercase "none" hides the
		' second-tax label, its total box and Label1.
		If Trim(drv.Row.Item("tax2")) = "none" Then
			Label12.Visible = False
			Text7.Visible = False
			Label1.Visible = False
		End If
		
		SQLReader.Close()
		SQLconnect.Close()
		
		' Replaces the shared connection string and query with ones for the invoice database, so
		' later code that reads these shared values sees the register query.
		SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
		' GROUP BY makes each register appear once, in sorted order.
		SqlCommandString = "SELECT Register FROM Invoice GROUP BY Register ORDER BY Register"
		
		SQLconnect = New SQLite.SQLiteConnection(SQLConnectionString)
		SQLcmd = New SQLite.SQLiteCommand(SqlCommandString, SQLconnect)
		SQLconnect.Open()
		SQLReader2 = SQLcmd.ExecuteReader
		
		
		' BeginUpdate/EndUpdate suspend redrawing while items are added one at a time.
		Combo3.BeginUpdate()
		While SQLReader2.Read()
			Combo3.Items.Add(SQLReader2.Item("Register"))
		End While
		Combo3.EndUpdate()
		
		SQLReader2.Close()
		SQLconnect.Close()
		
		' Copies every register into ListBox1, leaving Combo3 showing "Select".
		Command8_Click(Nothing, New EventArgs)
		
		Button3.Focus()
		
		Label2.Text = q1 & Today
		' The suffix is added after the "none" test above, which compared the bare setup value.
		Label8.Text = Label8.Text & q3
		Label12.Text = Label12.Text & q3
		Timer1.Interval = 500
	End Sub
	
	''' <summary>
	''' A date picked in the first calendar becomes the start date text, and the calendar closes.
	''' </summary>
	Private Sub MonthView1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
		
		Text6.Text = MonthView1.SelectionStart.Date
		MonthView1.Visible = False
	End Sub
	
	Private Sub MonthView2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView2.DateSelected
		
		Text1.Text = MonthView2.SelectionStart.Date
		MonthView2.Visible = False
	End Sub
	
	''' <summary>
	''' Every 500 ms, scrolls List1 and List2 to match List3's top row, so the three columns stay
	''' aligned when List3 is scrolled.
	''' </summary>
	Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		
		' Static keeps the last synced index between ticks. It starts as Nothing, which compares
		' equal to 0, so the first resync happens once List3 leaves the top.
		Static TopIndex As Object
		Dim i As Integer
		
		i = List3.TopIndex
		
		If i <> TopIndex Then
			List2.TopIndex = i
			List1.TopIndex = i
			TopIndex = i
		End If
	End Sub
	
	''' <summary>
	''' Selecting a row in any of the three lists selects the same index in the other two.
	''' </summary>
	Private Sub List1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.Click
		List2.SelectedIndex = List1.SelectedIndex
		List3.SelectedIndex = List1.SelectedIndex
	End Sub
	
	Private Sub List2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List2.Click
		List1.SelectedIndex = List2.SelectedIndex
		List3.SelectedIndex = List2.SelectedIndex
	End Sub
	
	Private Sub List3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List3.Click
		List2.SelectedIndex = List3.SelectedIndex
		List1.SelectedIndex = List3.SelectedIndex
	End Sub
	
	Private Sub Text6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Click
		
		MonthView1.Visible = True
	End Sub
	
	''' <summary>
	''' Hides the calendar when focus leaves the date box, unless focus went to the calendar itself,
	''' so clicking a date still works.
	''' </summary>
	Private Sub Text6_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
		
		If MonthView1.Focused = False Then
			MonthView1.Visible = False
		End If
	End Sub
	
	Private Sub Text1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Click
		
		MonthView2.Visible = True
	End Sub
	
	Private Sub Text1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.Leave
		
		If MonthView2.Focused = False Then
			MonthView2.Visible = False
		End If
	End Sub
	
	''' <summary>
	''' Adds Combo3's text to ListBox1 unless it is blank, "Select", or already present. Duplicates
	''' are matched after trimming and uppercasing, so " reg1" and "REG1" count as the same
	''' register.
	''' </summary>
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		
		Dim ux1 As Short
		Dim rExit As Boolean
		
		rExit = False
		
		For ux1 = 0 To ListBox1.Items.Count - 1
			If Trim(UCase(GetItemString(ListBox1, ux1))) = Trim(UCase(Combo3.Text)) Then
				rExit = True
			End If
		Next ux1
		
		ListBox1.BeginUpdate()
		If rExit = False And Trim(Combo3.Text) <> "Select" And Trim(Combo3.Text) <> "" Then
			ListBox1.Items.Add(Trim(Combo3.Text))
		End If
		ListBox1.EndUpdate()
	End Sub
	
	''' <summary>
	''' Walks Combo3's items, putting each in the combo text and calling Command4_Click, so every
	''' register not yet listed is added once.
	''' </summary>
	Private Sub Command8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command8.Click
		
		Dim ux1 As Short
		
		For ux1 = 0 To Combo3.Items.Count - 1
			Combo3.Text = GetItemString(Combo3, ux1)
			Command4_Click(Command4, New EventArgs)
		Next 
		
		Combo3.Text = "Select"
	End Sub
	
	''' <summary>
	''' With no selected item, ListBox1.Text is blank and the whole list is cleared; otherwise only
	''' the selected register is removed.
	''' </summary>
	Private Sub Command11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command11.Click
		
		If Trim(ListBox1.Text) = "" Then
			ListBox1.Items.Clear()
		Else
			ListBox1.Items.RemoveAt(ListBox1.SelectedIndex)
		End If
	End Sub
	
	''' <summary>
	''' Opens the shared grid window with one row per refund in RefundsExplainedArray. Any error
	''' jumps to the empty handler, and the method ends without a message.
	''' </summary>
	Private Sub Label22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label22.Click
		
		On Error GoTo ErrorHandler
		
		Dim ux1 As Integer
		Dim ux2 As Double
		With GeneralGridWindow
			.Show()
			.Activate()
			.Label3.Text = "Refunds out of report's range"
			.DataGridView1.ColumnCount = 2
			.DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
			.DataGridView1.Font = New Font("tahoma", 8)
			.DataGridView1.Columns(0).HeaderText = "Invoice Number"
			.DataGridView1.Columns(1).HeaderText = "Amount"
			.DataGridView1.Rows.Clear()
			For ux1 = 0 To UBound(RefundsExplainedArray, 2)
				' Rows are written at index ux1, which matches the new row only while the grid
				' starts with no rows.
				.DataGridView1.Rows.Add()
				.DataGridView1.Rows(ux1).Cells(0).Value = RefundsExplainedArray(0, ux1)
				.DataGridView1.Rows(ux1).Cells(1).Value = RefundsExplainedArray(1, ux1)
			Next 
			.DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.RowHeadersVisible = False
			.DataGridView1.AutoResizeColumns()
			.DataGridView1.ClearSelection()
			ux2 = .DataGridView1.Columns(0).Width + .DataGridView1.Columns(1).Width
			' After the loop, ux1 equals the row count. More than 14 rows adds 18 more pixels of
			' width; for example, 20 rows gives column widths + 21, and 10 rows gives + 3.
			If ux1 > 14 Then
				.DataGridView1.Width = ux2 + 21
			Else
				.DataGridView1.Width = ux2 + 3
			End If
			.Label3.Width = .DataGridView1.Width
			.Width = .DataGridView1.Width + 25
			' The window is 25 pixels wider than the grid, and the close button sits 81 pixels
			' from the right edge at a fixed height.
			.Button21.Location = New Point(.Width - 81, 369)
			CenterForm(GeneralGridWindow)
		End With
		Exit Sub
ErrorHandler: 
		
	End Sub
	
	''' <summary>
	''' Shows the first-tax breakdown from Tax1ExplainedArray in four columns, titled with Label8's
	''' tax name. Width and button placement follow the same rule as the refunds grid.
	''' </summary>
	Private Sub Label18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label18.Click
		
		On Error GoTo ErrorHandler
		
		Dim ux1 As Integer
		Dim ux2 As Double
		With GeneralGridWindow
			.Show()
			.Activate()
			.Label3.Text = Label8.Text
			.DataGridView1.ColumnCount = 4
			.DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
			.DataGridView1.Font = New Font("tahoma", 8)
			.DataGridView1.Columns(0).HeaderText = "Invoice Number"
			.DataGridView1.Columns(1).HeaderText = "Line#"
			.DataGridView1.Columns(2).HeaderText = "Item Price"
			.DataGridView1.Columns(3).HeaderText = "Tax Percentage (%)"
			.DataGridView1.Rows.Clear()
			For ux1 = 0 To UBound(Tax1ExplainedArray, 2)
				.DataGridView1.Rows.Add()
				.DataGridView1.Rows(ux1).Cells(0).Value = Tax1ExplainedArray(0, ux1)
				.DataGridView1.Rows(ux1).Cells(1).Value = Tax1ExplainedArray(1, ux1)
				.DataGridView1.Rows(ux1).Cells(2).Value = Tax1ExplainedArray(2, ux1)
				.DataGridView1.Rows(ux1).Cells(3).Value = Tax1ExplainedArray(3, ux1) & " %"
			Next 
			.DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.RowHeadersVisible = False
			.DataGridView1.AutoResizeColumns()
			.DataGridView1.ClearSelection()
			ux2 = .DataGridView1.Columns(0).Width + .DataGridView1.Columns(1).Width + .DataGridView1.Columns(2).Width + .DataGridView1.Columns(3).Width
			If ux1 > 14 Then
				.DataGridView1.Width = ux2 + 21
			Else
				.DataGridView1.Width = ux2 + 3
			End If
			.Label3.Width = .DataGridView1.Width
			.Width = .DataGridView1.Width + 25
			.Button21.Location = New Point(.Width - 81, 369)
			CenterForm(GeneralGridWindow)
		End With
		Exit Sub
ErrorHandler: 
		
	End Sub
	
	''' <summary>
	''' Shows the second-tax breakdown from Tax2ExplainedArray, titled with Label12's text. Label1
	''' is hidden when there is no second tax, so this cannot be clicked then.
	''' </summary>
	Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
		
		On Error GoTo ErrorHandler
		
		Dim ux1 As Integer
		Dim ux2 As Double
		With GeneralGridWindow
			.Show()
			.Activate()
			.Label3.Text = Label12.Text
			.DataGridView1.ColumnCount = 4
			.DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
			.DataGridView1.Font = New Font("tahoma", 8)
			.DataGridView1.Columns(0).HeaderText = "Invoice Number"
			.DataGridView1.Columns(1).HeaderText = "Line#"
			.DataGridView1.Columns(2).HeaderText = "Item Price"
			.DataGridView1.Columns(3).HeaderText = "Tax Percentage (%)"
			.DataGridView1.Rows.Clear()
			For ux1 = 0 To UBound(Tax2ExplainedArray, 2)
				.DataGridView1.Rows.Add()
				.DataGridView1.Rows(ux1).Cells(0).Value = Tax2ExplainedArray(0, ux1)
				.DataGridView1.Rows(ux1).Cells(1).Value = Tax2ExplainedArray(1, ux1)
				.DataGridView1.Rows(ux1).Cells(2).Value = Tax2ExplainedArray(2, ux1)
				.DataGridView1.Rows(ux1).Cells(3).Value = Tax2ExplainedArray(3, ux1) & " %"
			Next 
			.DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
			.DataGridView1.RowHeadersVisible = False
			.DataGridView1.AutoResizeColumns()
			.DataGridView1.ClearSelection()
			ux2 = .DataGridView1.Columns(0).Width + .DataGridView1.Columns(1).Width + .DataGridView1.Columns(2).Width + .DataGridView1.Columns(3).Width
			' ux1 is the row count here; over 14 rows widens the grid by 21 instead of 3.
			If ux1 > 14 Then
				.DataGridView1.Width = ux2 + 21
			Else
				.DataGridView1.Width = ux2 + 3
			End If
			.Label3.Width = .DataGridView1.Width
			.Width = .DataGridView1.Width + 25
			.Button21.Location = New Point(.Width - 81, 369)
			CenterForm(GeneralGridWindow)
		End With
		Exit Sub
ErrorHandler: 
		
	End Sub
End Class
