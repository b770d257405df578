Imports Microsoft.Office.Interop
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form13
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the close-register report in a new, visible Excel workbook when Button9 is clicked,
    ''' driving Excel late bound through the Object tmp. Invoice rows come from List1, List2 and
    ''' List3 read at the same index. A block of summary rows follows, with values from the form's
    ''' text boxes and labels rounded by FormatNumber to Decimals1 places. The counter a left by the
    ''' invoice loop positions every summary row and the chart's source range. Timer1 is stopped for
    ''' the whole build and restarted at the end, so its ticks cannot run while the sheet is being
    ''' written.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button9.Click
        Dim total_invoice As Single
        Dim total_tax As Single
        Dim tmp As Object
        Dim a As Short
        Timer1.Enabled = False
        Try
        ' Moving the button down one pixel, pausing and moving it back gives a pressed look before
        ' the slower Excel work starts.
        Button9.Top = Button9.Top + 1
        Call Pause(0.04)
        Button9.Top = Button9.Top - 1
        ' CSng fails on text that is not a number, so Text4 and Text5 must hold numbers; an empty
        ' box, as after Reset, counts as zero, and so does every empty total written below.
        ' FormatNumber rounds to Decimals1 places and the result is stored back as Single; with
        ' two decimals, 12.346 becomes 12.35.
        total_invoice = FormatNumber(If(Trim(Text4.Text) = "", 0!, CSng(Text4.Text)), Decimals1)
        total_tax = FormatNumber(If(Trim(Text5.Text) = "", 0!, CSng(Text5.Text)), Decimals1)
        tmp = CreateObject("Excel.application")
        ' Showing Excel first lets the user watch the sheet fill, and it keeps the workbook open
        ' after tmp is released.
        tmp.Visible = True
        tmp.Workbooks.Add()
        'Report header
        tmp.Cells(1, 1).Formula = "Close Register report for period: "
        tmp.Cells(1, 2).Formula = Text6.Text & " - " & Text1.Text
        ' Row 3 holds the column headings and row 4 stays empty, so invoices start at row 5.
        tmp.Cells(3, 1).Formula = "Invoice #"
        tmp.Cells(3, 2).Formula = "Amount"
        tmp.Cells(3, 3).Formula = "Date - Time"
        tmp.Range("A3:C3").Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        ' After the loop a equals List1.Items.Count, one past the last index. With 3 invoices,
        ' rows 5 to 7 are filled, a is 3 and the summary starts at row a + 6 = 9, leaving row 8
        ' blank.
        For a = 0 To List1.Items.Count - 1
            ' List2 and List3 are read at List1's index, so each must hold at least as many items
            ' as List1, in the same order.
            tmp.Cells(a + 5, 1).Formula = VB6.GetItemString(List1, a)
            tmp.Cells(a + 5, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 5, 2).Formula = VB6.GetItemString(List2, a)
            tmp.Cells(a + 5, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 5, 3).Formula = VB6.GetItemString(List3, a)
            tmp.Cells(a + 5, 3).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        Next
        'Report total
        tmp.Cells(a + 6, 1).Formula = "Refunds from past sales: "
        tmp.Cells(a + 6, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        ' Summary values go through FormatNumber, so the cells receive the rounded, formatted
        ' figure rather than the raw box text.
        tmp.Cells(a + 6, 2).Formula = FormatNumber(If(Trim(Text8.Text) = "", "0", Text8.Text), Decimals1)
        tmp.Cells(a + 6, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 7, 1).Formula = "CASH:"
        tmp.Cells(a + 7, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 7, 2).Formula = FormatNumber(If(Trim(Text9.Text) = "", "0", Text9.Text), Decimals1)
        tmp.Cells(a + 7, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 8, 1).Formula = Label15.Text
        tmp.Cells(a + 8, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 8, 2).Formula = FormatNumber(If(Trim(Text10.Text) = "", "0", Text10.Text), Decimals1)
        tmp.Cells(a + 8, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 9, 1).Formula = Label16.Text
        tmp.Cells(a + 9, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 9, 2).Formula = FormatNumber(If(Trim(Text11.Text) = "", "0", Text11.Text), Decimals1)
        tmp.Cells(a + 9, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 10, 1).Formula = Label8.Text
        tmp.Cells(a + 10, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        tmp.Cells(a + 10, 2).Formula = FormatNumber(If(Trim(Text3.Text) = "", "0", Text3.Text), Decimals1)
        tmp.Cells(a + 10, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        'Adding the tax earings
        'Report total
        If Label12.Visible = True Then
            tmp.Cells(a + 11, 1).Formula = Label12.Text
            tmp.Cells(a + 11, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 11, 2).Formula = FormatNumber(If(Trim(Text7.Text) = "", "0", Text7.Text), Decimals1)
            tmp.Cells(a + 11, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 12, 1).Formula = "Taxed total for this register: "
            tmp.Cells(a + 12, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 12, 2).Formula = FormatNumber(If(Trim(Text4.Text) = "", "0", Text4.Text), Decimals1)
            tmp.Cells(a + 12, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 13, 1).Formula = "Untaxed total for this register: "
            tmp.Cells(a + 13, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 13, 2).Formula = FormatNumber(If(Trim(Text5.Text) = "", "0", Text5.Text), Decimals1)
            tmp.Cells(a + 13, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 14, 1).Formula = "Grand total without taxes for this register: "
            tmp.Cells(a + 14, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            ' This is the sum of the rounded Text4 and Text5 values computed at the start, written
            ' as a number rather than a cell formula.
            tmp.Cells(a + 14, 2).Formula = FormatNumber((total_invoice + total_tax), Decimals1)
            tmp.Cells(a + 14, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 15, 1).Formula = "Grand total for this register: "
            tmp.Cells(a + 15, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 15, 2).Formula = FormatNumber(If(Trim(Text2.Text) = "", "0", Text2.Text), Decimals1)
            tmp.Cells(a + 15, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        Else
            tmp.Cells(a + 11, 1).Formula = "Taxed total for this register: "
            tmp.Cells(a + 11, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 11, 2).Formula = FormatNumber(If(Trim(Text4.Text) = "", "0", Text4.Text), Decimals1)
            tmp.Cells(a + 11, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 12, 1).Formula = "Untaxed total for this register: "
            tmp.Cells(a + 12, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 12, 2).Formula = FormatNumber(If(Trim(Text5.Text) = "", "0", Text5.Text), Decimals1)
            tmp.Cells(a + 12, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 13, 1).Formula = "Grand total without taxes for this register: "
            tmp.Cells(a + 13, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 13, 2).Formula = FormatNumber((total_invoice + total_tax), Decimals1)
            tmp.Cells(a + 13, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 14, 1).Formula = "Grand total for this register: "
            tmp.Cells(a + 14, 1).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
            tmp.Cells(a + 14, 2).Formula = FormatNumber(If(Trim(Text2.Text) = "", "0", Text2.Text), Decimals1)
            tmp.Cells(a + 14, 2).Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        End If
        ' AutoFit runs after all text is written, so the widths fit the longest label and amount.
        tmp.Columns("A:D").EntireColumn.AutoFit()
        tmp.Range("A1:B1").Borders.Value = Excel.XlBordersIndex.xlEdgeLeft
        Dim oChart As Excel.Chart
        ' Charts.Add creates a separate chart sheet, which is moved onto Sheet1 further down.
        oChart = tmp.Charts.Add
        tmp.ActiveChart.ChartType = Excel.XlChartType.xlColumnClustered
        ' The range B5 to B(a+4) covers exactly the invoice amounts: with 3 invoices it is b5:b7,
        ' and with an empty List1 it becomes b5:b4.
        tmp.ActiveChart.SetSourceData(Source:=tmp.Sheets("Sheet1").Range("b5:b" & CStr(a + 4)), PlotBy:=Excel.XlRowCol.xlColumns)
        tmp.ActiveChart.Axes(Excel.XlAxisType.xlCategory).HasMajorGridlines = True
        tmp.ActiveChart.Axes(Excel.XlAxisType.xlValue).HasMajorGridlines = True
        tmp.ActiveChart.HasLegend = True
        tmp.ActiveChart.Legend.position = Excel.Constants.xlTop
        tmp.ActiveChart.ApplyDataLabels(Excel.XlDataLabelsType.xlDataLabelsShowValue)
        ' Location embeds the chart in Sheet1. The lookups by the names Sheet1 and Chart 1 rely on
        ' the new workbook's default sheet name and on this being its first chart.
        tmp.ActiveChart.location(Excel.XlChartLocation.xlLocationAsObject, "Sheet1")
        ' Anchoring the chart at cell E3 puts it beside the invoice list, level with the column
        ' headings.
        tmp.Sheets("Sheet1").Shapes("Chart 1").Left = tmp.Cells(3, 5).Left
        tmp.Sheets("Sheet1").Shapes("Chart 1").Top = tmp.Cells(3, 5).Top
        oChart = Nothing
        ' Dropping the references leaves the visible Excel window open with the finished report.
        tmp = Nothing
        Finally
        Timer1.Enabled = True
        End Try
    End Sub
End Class
