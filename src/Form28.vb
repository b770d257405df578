Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' Reports profit per invoice over a date range entered in Text6 and Text7 or picked from the two
''' hidden calendars. The calculate handler reads the matching invoice ids into List1. For each
''' invoice it then sums the item rows into net sales (List2) and supply cost (List3), derives
''' profit into List5, fills the totals boxes and sorts all four lists together by invoice id. The
''' lists are parallel: item i of each belongs to the same invoice, and the print and spreadsheet
''' handlers read them by index after a calculation has filled them. Clearing empties the lists and
''' boxes so a fresh range can be entered.
''' </summary>
Friend Class Form28
	Inherits System.Windows.Forms.Form
    Dim q1 As String
	''' <summary>
	''' Prefix for the today's-date label, set on load and joined with today's date to build
	''' Label9's text.
	''' </summary>
	Dim q2 As String
	''' <summary>
	''' Returns to the main menu by closing this report and bringing Form1 forward. Shifting Top
	''' around the Pause call gives the button a pressed look, a pattern every button handler here
	''' repeats.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		Button1.Top = Button1.Top + 1
		Pause((0.04))
		Button1.Top = Button1.Top - 1
		Me.Close()
		Form1.Show()
		Form1.Activate()
		
	End Sub
	
	''' <summary>
	''' Prints the lists as a fixed-width text table from whatever the last calculation left, so an
	''' empty report prints only headers and blank totals.
	''' </summary>
	Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click
        Dim i As Short
		
		Button4.Top = Button4.Top + 1
		Pause((0.04))
		Button4.Top = Button4.Top - 1
		ProgressBar1.Visible = False
		
		ReportsPrintSet()
		
		SharePrinter.Printer.Print("Profit report for period: " & Text6.Text & " - " & Text7.Text)
		SharePrinter.Printer.Print("+-----------------------------------------------------------------------------------+")
		SharePrinter.Printer.Print("|      Invoice #     |  Final Price Total | Supply Price Total |    Total Profit    |")
		SharePrinter.Printer.Print("+-----------------------------------------------------------------------------------+")
		For i = 0 To List1.Items.Count - 1
			' Each cell is right-aligned in a 20-character column by prefixing 20 minus its length
			' in spaces; 12.50, five characters, gets 15 spaces. Money values are reformatted to
			' Decimals1 places before padding, so the width is measured on the printed text.
			SharePrinter.Printer.Print("|" & Space(20 - Len(GetItemString(List1, i))) & GetItemString(List1, i) & "|" & Space(20 - Len(FormatNumber(GetItemString(List2, i), Decimals1))) & FormatNumber(GetItemString(List2, i), Decimals1) & "|" & Space(20 - Len(FormatNumber(GetItemString(List3, i), Decimals1))) & FormatNumber(GetItemString(List3, i), Decimals1) & "|" & Space(20 - Len(FormatNumber(GetItemString(List5, i), Decimals1))) & FormatNumber(GetItemString(List5, i), Decimals1) & "|")
		Next i
		SharePrinter.Printer.Print("+-----------------------------------------------------------------------------------+")
		SharePrinter.Printer.Print("|Totals :                                                                           |")
		SharePrinter.Printer.Print("+-----------------------------------------------------------------------------------+")
		' Totals are padded the same way but printed exactly as already formatted in the boxes.
		SharePrinter.Printer.Print("|" & Space(20 - Len(Text1.Text)) & Text1.Text & "|" & Space(20 - Len(Text2.Text)) & Text2.Text & "|" & Space(20 - Len(Text3.Text)) & Text3.Text & "|" & Space(20 - Len(Text5.Text)) & Text5.Text & "|")
		SharePrinter.Printer.Print("+-----------------------------------------------------------------------------------+")
		SharePrinter.Printer.EndDoc()
	End Sub
	
	''' <summary>
	''' Builds the report in three passes over the parallel lists: invoice ids for the range, then
	''' net sales and supply cost per invoice, then profit, followed by a sort by invoice id.
	''' </summary>
	Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click
		
		Dim i As Short
		Dim x As Short
		Dim Tip1, Partial1 As Single
		Dim SignedQty() As Single
		Dim dfin As Single
		Dim tot1, dtot1, dhand, dfinal As Single
		Dim Str1() As String
		Dim Str2(4) As String
		Dim CArr(4) As String
		Dim Cctr, Cctr_1 As Integer
		Dim MinIndex As Short
		Dim q As Short
        'Declaration of variables!
        Dim conn As System.Data.SQLite.SQLiteConnection
        Dim comm As System.Data.SQLite.SQLiteCommand
        Dim reader As System.Data.SQLite.SQLiteDataReader

        Dim comm1 As System.Data.SQLite.SQLiteCommand
        Dim reader1 As System.Data.SQLite.SQLiteDataReader

		Dim Cctr_2 As Integer
		
		
		Button3.Top = Button3.Top + 1
		Pause((0.04))
		Button3.Top = Button3.Top - 1
		Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
		ProgressBar1.Visible = True
		ProgressBar1.Value = 10
		' Results from any earlier run are cleared first, so a failed date check leaves the lists
		' empty.
		List1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		List5.Items.Clear()
		Text1.Text = ""
		Text2.Text = ""
		Text3.Text = ""
		Text5.Text = ""
		
		' Both boxes must parse as dates and the start may not be after the end; either failure
		' clears the boxes and shows a message instead of querying.
		If IsDate(Trim(Text6.Text)) And IsDate(Trim(Text7.Text)) Then
			Dim DDstart As Date
			Dim DDfinish As Date
			Dim Ctr As Short
			DDstart = Trim(Text6.Text)
			DDfinish = Trim(Text7.Text)
			Ctr = 0
			
			If DDstart <= DDfinish Then
				
				OpenInvoice()
                conn = New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                comm = New System.Data.SQLite.SQLiteCommand("SELECT * FROM Invoice WHERE Date BETWEEN @dt1 and @dt2 order by Date", conn)
                ' ToShortDateString followed by CDate drops any time part, so the range covers
                ' whole days, and BETWEEN includes both ends.
                comm.Parameters.AddWithValue("@dt1", CDate(DDstart.ToShortDateString()))
                comm.Parameters.AddWithValue("@dt2", CDate(DDfinish.ToShortDateString()))
                conn.Open()
                reader = comm.ExecuteReader()

				List1.BeginUpdate()
                ' Always call read before accessing data.
                While reader.Read()
                    List1.Items.Add(reader("invoiceid"))
                    ' Ctr counts the invoices read and becomes the invoice count shown in Text1.
                    Ctr = Ctr + 1
                End While
				List1.EndUpdate()
                ' Call Close when done reading.
                reader.Close()
                conn.Close()
				
				' gt accumulates net sales across invoices and is not declared in this handler, so
				' it must be reset here before each run.
				gt = 0
				ProgressBar1.Value = 25
				Text1.Text = CStr(Ctr)
				List2.BeginUpdate()
				List3.BeginUpdate()
				' Uses one connection per invoice: it counts the invoice's item rows to size the
				' arrays, then reads those rows.
				For i = 0 To List1.Items.Count - 1
					dfin = 0
					Tip1 = 0
					Partial1 = 0
					Cctr_2 = 0

                    OpenCross()
                    conn = New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
                    comm1 = New System.Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE invoiceid = @List1", conn)
                    comm1.Parameters.AddWithValue("@List1", GetItemString(List1, i))
                    conn.Open()

                    ' The count sizes SignedQty and Str1 so that each item row read below has a slot
                    ' indexed by Cctr_2.
                    Cctr_1 = comm1.ExecuteScalar()

                    comm = New System.Data.SQLite.SQLiteCommand("SELECT * FROM Cross WHERE invoiceid = @List1", conn)
                    comm.Parameters.AddWithValue("@List1", GetItemString(List1, i))
                    reader1 = comm.ExecuteReader()

                    Cctr_2 = Cctr_1

                    If Cctr_2 > 0 Then
                        ReDim SignedQty(Cctr_2)
                        ReDim Str1(Cctr_2 - 1)
                    End If

                    Cctr_2 = 0
                    ' dtot1 collects this invoice's supply cost, and Cctr_2 is reset to serve as
                    ' the row index.
                    dtot1 = 0

                    While reader1.Read()
                        ' With PostTaxInsertion the stored price is used as is; otherwise both
                        ' taxes embedded in the price are backed out, so dfin holds the price net
                        ' of tax.
                        If PostTaxInsertion Then
                            dfin = FormatNumber(CSng(dfin + reader1("price")), Decimals1)
                        Else
                            Dim FtotalD As Double
                            Dim TtotalD As Double
                            FtotalD = 0
                            TtotalD = 0
                            ' Codependent taxes compound, with Tax2 applied on top of a price that
                            ' already includes Tax. For price 121 with Tax 10 and Tax2 10,
                            ' dividing by 1.1 gives 110, so TtotalD is 11; dividing again by 1.1
                            ' gives 100, so FtotalD is 10 and the net is 100.
                            If TaxCodependent Then
                                If CDbl(reader1("price")) >= 0 Then

                                    TtotalD = TtotalD + FormatNumber(CDbl(reader1("price")) - CDbl(reader1("price")) / (1 + (CDbl(reader1("Tax2")) / 100)), Decimals1)
                                    FtotalD = FtotalD + FormatNumber((CDbl(reader1("price")) / (1 + (CDbl(reader1("Tax2")) / 100))) - ((CDbl(reader1("price")) / (1 + (CDbl(reader1("Tax2")) / 100))) / (1 + (CDbl(reader1("Tax")) / 100))), Decimals1)
                                Else
                                    ' Negative-price rows negate both rates first, so each divisor
                                    ' becomes one minus the rate.
                                    TtotalD = TtotalD + FormatNumber(CDbl(reader1("price")) - CDbl(reader1("price")) / (1 + ((-1) * CDbl(reader1("Tax2")) / 100)), Decimals1)
                                    FtotalD = FtotalD + FormatNumber((CDbl(reader1("price")) / (1 + ((-1) * CDbl(reader1("Tax2")) / 100))) - ((CDbl(reader1("price")) / (1 + ((-1) * CDbl(reader1("Tax2")) / 100))) / (1 + ((-1) * CDbl(reader1("Tax")) / 100))), Decimals1)
                                End If
                            Else
                                ' Independent taxes share one base: the price divided by one plus
                                ' the summed rates. For price 120 with Tax 10 and Tax2 10 the base
                                ' is 100, each tax is 10 and the net is 100.
                                If CDbl(reader1("price")) >= 0 Then

                                    FtotalD = FtotalD + FormatNumber(CDbl(reader1("price")) / (1 + ((Val(reader1("Tax")) + Val(reader1("Tax2"))) / 100)) * CDbl(reader1("Tax")) / 100, Decimals1)
                                    TtotalD = TtotalD + FormatNumber(CDbl(reader1("price")) / (1 + ((Val(reader1("Tax")) + Val(reader1("Tax2"))) / 100)) * CDbl(reader1("Tax2")) / 100, Decimals1)
                                Else
                                    ' Negative-price rows negate both rates the same way before
                                    ' they are summed into the divisor.
                                    FtotalD = FtotalD + FormatNumber(CDbl(reader1("price")) / (1 + ((Val(CStr((-1) * CDbl(reader1("Tax")))) + Val(CStr((-1) * CDbl(reader1("Tax2"))))) / 100)) * ((-1) * CDbl(reader1("Tax"))) / 100, Decimals1)
                                    TtotalD = TtotalD + FormatNumber(CDbl(reader1("price")) / (1 + ((Val(CStr((-1) * CDbl(reader1("Tax")))) + Val(CStr((-1) * CDbl(reader1("Tax2"))))) / 100)) * ((-1) * CDbl(reader1("Tax2"))) / 100, Decimals1)
                                End If
                            End If
                            ' Each tax amount is rounded to Decimals1 places through FormatNumber
                            ' before it is subtracted, and dfin is re-rounded after every row, so
                            ' the invoice total is a sum of rounded figures.
                            FtotalD = FormatNumber(CSng(FtotalD), Decimals1)
                            TtotalD = FormatNumber(CSng(TtotalD), Decimals1)
                            dfin = FormatNumber(CSng(dfin + reader1("price") - FtotalD - TtotalD), Decimals1)
                        End If
                        ' SignedQty holds the quantity, made negative when the price is negative, so
                        ' returned items subtract supply cost.
                        If reader1("price") >= 0 Then
                            SignedQty(Cctr_2) = reader1("qty")
                        Else
                            SignedQty(Cctr_2) = reader1("qty") * -1
                        End If

                        Str1(Cctr_2) = reader1("itemid")
                        ' TIP and PARTIAL APPROVAL prices are tallied so they can be taken back
                        ' out of net sales after the loop.
                        If reader1("itemid") = "TIP" Then
                            Tip1 = Tip1 + reader1("price")
                        End If
                        If reader1("itemid") = "PARTIAL APPROVAL" Then
                            Partial1 = Partial1 + reader1("price")
                        End If

                        ' Supply cost is the supply price times the signed quantity, for ordinary
                        ' items only; supply 4 with quantity 3 on a negative-price row adds -12.
                        ' Discounts, tips and partial approvals carry no cost.
                        If reader1("itemid") <> "DISCOUNT" AndAlso reader1("itemid") <> "TIP" AndAlso reader1("itemid") <> "PARTIAL APPROVAL" Then
                            If Val(reader1("supply")) <> 0 Then
                                dtot1 = dtot1 + reader1("supply") * SignedQty(Cctr_2)
                            End If
                        End If
                        Cctr_2 = Cctr_2 + 1
                    End While
                    reader1.Close()
                    conn.Close()
                    ProgressBar1.Value = 65
                    ' The row loop added the tip and partial-approval prices into dfin;
                    ' subtracting the tallies removes them from the invoice's net sales.
                    dfin = dfin - Tip1 - Partial1
                    List2.Items.Add(FormatNumber(dfin, Decimals1))
                    List3.Items.Add(FormatNumber(dtot1, Decimals1))
					gt = gt + dfin
					' tot1 and dfinal start at zero as locals declared without a value, and they
					' gather the column totals.
					tot1 = tot1 + dtot1
				Next i
				List2.EndUpdate()
				List3.EndUpdate()
				ProgressBar1.Value = 35
				Text2.Text = FormatNumber(gt, Decimals1)
				Text3.Text = FormatNumber(tot1, Decimals1)
				List5.BeginUpdate()
				For i = 0 To List1.Items.Count - 1
                    ' Profit is net sales minus supply cost, except that a negative net sale is
                    ' reported unchanged as the profit: 50 and 30 give 20, while -20 and 5 give
                    ' -20.
                    If CDbl(GetItemString(List2, i)) < 0 Then
                        dhand = CSng(GetItemString(List2, i))
                    Else
                        dhand = CDbl(GetItemString(List2, i)) - CDbl(GetItemString(List3, i))
                    End If
					List5.Items.Add(FormatNumber(dhand, Decimals1))
					dfinal = dfinal + dhand
				Next i
				List5.EndUpdate()
				ProgressBar1.Value = 50
				Text5.Text = FormatNumber(dfinal, Decimals1)
				' A selection sort by invoice id runs over all four lists at once, so the rows
				' stay aligned after the date-ordered query. CArr tracks the smallest id found so
				' far and MinIndex its index; ids 7, 3, 5 become 3, 7, 5 after the first pass and 3,
				' 5, 7 after the second. With no invoices q is -1 and nothing runs.
				q = List1.Items.Count - 1
				For i = 0 To q - 1
					CArr(1) = GetItemString(List1, i)
					CArr(2) = GetItemString(List2, i)
					CArr(3) = GetItemString(List3, i)
					CArr(4) = GetItemString(List5, i)
					MinIndex = i
					For x = i + 1 To q
						' Ids are compared after conversion to Integer, so 10 sorts after 9 rather
						' than before it as text would.
						Cctr = CArr(1)
						Cctr_2 = GetItemString(List1, x)
						If Cctr > Cctr_2 Then
							CArr(1) = GetItemString(List1, x)
							CArr(2) = GetItemString(List2, x)
							CArr(3) = GetItemString(List3, x)
							CArr(4) = GetItemString(List5, x)
							MinIndex = x
						End If
					Next x
					' The two rows are swapped field by field through Str2, and only when a
					' smaller id was found.
					If MinIndex <> i Then
						Str2(1) = GetItemString(List1, i)
						Str2(2) = GetItemString(List2, i)
						Str2(3) = GetItemString(List3, i)
						Str2(4) = GetItemString(List5, i)
						SetItemString((List1), i, GetItemString(List1, MinIndex))
						SetItemString((List2), i, GetItemString(List2, MinIndex))
						SetItemString((List3), i, GetItemString(List3, MinIndex))
						SetItemString((List5), i, GetItemString(List5, MinIndex))
						SetItemString((List1), MinIndex, Str2(1))
						SetItemString((List2), MinIndex, Str2(2))
						SetItemString((List3), MinIndex, Str2(3))
						SetItemString((List5), MinIndex, Str2(4))
					End If
				Next i
				ProgressBar1.Value = 75
			Else
				Text6.Text = ""
				Text7.Text = ""
				Text6.Focus()
				MsgBox("Please make sure ""from date"" is earlier date than ""to date""", MsgBoxStyle.Critical, "Error")
			End If
		Else
			Text6.Text = ""
			Text7.Text = ""
			Text6.Focus()
			MsgBox("Please input proper dates in the date boxes", MsgBoxStyle.Critical, "Error")
		End If
		' This is reached on every path, so the cursor is restored and the bar filled even after a
		' date error.
		Me.Cursor = System.Windows.Forms.Cursors.Default
		ProgressBar1.Value = 100
	End Sub
	
	''' <summary>
	''' Exports the lists to a new, visible Excel workbook through late binding on an Object. It
	''' then adds a clustered column chart of the table and places it beside the data.
	''' </summary>
	Private Sub Button9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button9.Click
        Dim xlApp As Object : Dim xlNewChart As Microsoft.Office.Interop.Excel.Chart : Dim i As Short
		
		Button9.Top = Button9.Top + 1
		Pause((0.04))
		Button9.Top = Button9.Top - 1
		ProgressBar1.Visible = False
        xlApp = CreateObject("Excel.application")
        xlApp.Visible = True
        xlApp.Workbooks.Add()
        xlApp.Cells(1, 1).Formula = "Profit report for period: "
        xlApp.Cells(1, 2).Formula = Text6.Text & " - " & Text7.Text
        xlApp.Cells(3, 2).Formula = "Invoice #"
        xlApp.Cells(3, 3).Formula = "Final Price Total"
        xlApp.Cells(3, 4).Formula = "Supply Price Total"
        xlApp.Cells(3, 5).Formula = "Total Profit"
        xlApp.Range("B3:E3").Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        For i = 0 To List1.Items.Count - 1
            ' Data rows start at row 6, leaving rows 4 and 5 blank under the header.
            xlApp.Cells(i + 6, 2).Formula = GetItemString(List1, i)
            xlApp.Cells(i + 6, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            xlApp.Cells(i + 6, 3).Formula = FormatNumber(GetItemString(List2, i), Decimals1)
            xlApp.Cells(i + 6, 3).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            xlApp.Cells(i + 6, 4).Formula = FormatNumber(GetItemString(List3, i), Decimals1)
            xlApp.Cells(i + 6, 4).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            xlApp.Cells(i + 6, 5).Formula = FormatNumber(GetItemString(List5, i), Decimals1)
            xlApp.Cells(i + 6, 5).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        Next i
        ' After the loop i equals the invoice count, so the totals land two rows below the last
        ' data row; with 3 invoices the data fills rows 6 to 8 and the totals go on row 10.
        xlApp.Cells(i + 7, 1).Formula = "Totals: "
        xlApp.Cells(i + 7, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        xlApp.Cells(i + 7, 2).Formula = Text1.Text
        xlApp.Cells(i + 7, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        xlApp.Cells(i + 7, 3).Formula = FormatNumber(Text2.Text, Decimals1)
        xlApp.Cells(i + 7, 3).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        xlApp.Cells(i + 7, 4).Formula = FormatNumber(Text3.Text, Decimals1)
        xlApp.Cells(i + 7, 4).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        xlApp.Cells(i + 7, 5).Formula = FormatNumber(Text5.Text, Decimals1)
        xlApp.Cells(i + 7, 5).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
		xlApp.Columns("B:G").EntireColumn.AutoFit()
		xlApp.Range("A1:B1").Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
		
        xlNewChart = xlApp.Charts.Add

        xlApp.ActiveChart.ChartType = Excel.XlChartType.xlColumnClustered
		
        ' The chart source runs over columns B to E, from the blank row 5 through row i + 5, the
        ' last data row.
        xlApp.ActiveChart.SetSourceData(Source:=xlApp.Sheets("Sheet1").Range("b5:e" & i + 5), PlotBy:=Excel.XlRowCol.xlColumns)

        xlApp.ActiveChart.Axes(Excel.XlAxisType.xlCategory).HasMajorGridlines = True
        xlApp.ActiveChart.Axes(Excel.XlAxisType.xlValue).HasMajorGridlines = True

        xlApp.ActiveChart.HasLegend = True
        xlApp.ActiveChart.Legend.position = Excel.Constants.xlTop

        xlApp.ActiveChart.ApplyDataLabels(Excel.XlDataLabelsType.xlDataLabelsShowValue)
        ' This embeds the chart in Sheet1 as an object; the lines below look it up as Chart 1 and
        ' move it beside the table, level with row 3.
        xlApp.ActiveChart.location(Excel.XlChartLocation.xlLocationAsObject, "Sheet1")

        xlApp.Sheets("Sheet1").Shapes("Chart 1").Left = xlApp.Cells(3, 7).Left
        xlApp.Sheets("Sheet1").Shapes("Chart 1").Top = xlApp.Cells(3, 5).Top

		' Only the form's references are dropped; Excel stays open and visible for the user.
		xlNewChart = Nothing
		xlApp = Nothing
	End Sub
	
	''' <summary>
	''' Resets the screen for a new range, including the date boxes, and puts focus back on the
	''' from-date box.
	''' </summary>
	Private Sub Button5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button5.Click
		Button5.Top = Button5.Top + 1
		Pause((0.04))
		Button5.Top = Button5.Top - 1
		List1.Items.Clear()
		List2.Items.Clear()
		List3.Items.Clear()
		List5.Items.Clear()
		Text1.Text = ""
		Text2.Text = ""
		Text3.Text = ""
		Text5.Text = ""
		Text6.Text = ""
		Text7.Text = ""
		Text6.Focus()
		ProgressBar1.Visible = False
	End Sub
	
    Private Sub Form28_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)

        ' The sales column heading matches the calculation branch: the stored price when
        ' PostTaxInsertion is set, the price less taxes otherwise.
        If PostTaxInsertion = True Then
            Label2.Text = "Final Price Total"
        Else
            Label2.Text = "Final Price - Taxes"
        End If

        q2 = ("Today's date: ")
        ' The form is shown before Text6 is focused, because a control can take focus only once it
        ' is visible.
        Me.Show()
        Me.Activate()
        Text6.Focus()
        ' Both dates default to today, so a calculation without edits reports the current day.
        Text6.Text = Today
        Text7.Text = Today
        ' The calendars stay hidden until a date box is clicked.
        MonthView1.Visible = False
        MonthView2.Visible = False
        Label9.Text = q2 & Today

    End Sub

	''' <summary>
	''' Resets both dates to today and refreshes the label with the new date.
	''' </summary>
	Private Sub Label9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label9.Click
		
		Text7.Text = Today
		Text6.Text = Today
		Label9.Text = "Today's date: " & Text7.Text
		
	End Sub
	
	
	''' <summary>
	''' Aligns the other three lists to List1's first visible item so the parallel rows stay side by
	''' side; the three subs below do the same for their own list.
	''' </summary>
	Private Sub List1_Scroll()
		
		List2.TopIndex = List1.TopIndex
		List3.TopIndex = List1.TopIndex
		List5.TopIndex = List1.TopIndex
	End Sub
	
	Private Sub List2_Scroll()
		
		List1.TopIndex = List2.TopIndex
		List3.TopIndex = List2.TopIndex
		List5.TopIndex = List2.TopIndex
	End Sub
	
	Private Sub List3_Scroll()
		
		List2.TopIndex = List3.TopIndex
		List1.TopIndex = List3.TopIndex
		List5.TopIndex = List3.TopIndex
	End Sub
	
	Private Sub List5_Scroll()
		
		List2.TopIndex = List5.TopIndex
		List3.TopIndex = List5.TopIndex
		List1.TopIndex = List5.TopIndex
	End Sub
	
	''' <summary>
	''' Picking a date in a calendar writes it into its box and hides that calendar.
	''' </summary>
	Private Sub MonthView1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
		Text6.Text = MonthView1.SelectionStart.Date
		MonthView1.Visible = False
	End Sub
	
	
	Private Sub MonthView2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView2.DateSelected
		Text7.Text = MonthView2.SelectionStart.Date
		MonthView2.Visible = False
	End Sub
	
	Private Sub Text6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.Click
		
		MonthView1.Visible = True
	End Sub
	
	''' <summary>
	''' Hides the calendar when focus leaves the box, unless focus moved into that calendar, which
	''' would otherwise vanish before a date could be picked.
	''' </summary>
	Private Sub Text6_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Text6.Leave
		
		If MonthView1.Focused = False Then
			MonthView1.Visible = False
		End If
	End Sub
	
	Private Sub Text7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.Click
		
		MonthView2.Visible = True
	End Sub
	
	Private Sub Text7_Leave(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles Text7.Leave
		
		If MonthView2.Focused = False Then
			MonthView2.Visible = False
		End If
	End Sub
End Class
