Option Strict Off
Option Explicit On
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Sales
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Adds the Combo3 entry to List5 only when it is not already in List5 and it matches one of
    ''' Combo3's own items, comparing trimmed text case-insensitively. Typed text that matches no
    ''' Combo3 item is ignored without a message. Setting ItemFound to Nothing makes it False, so
    ''' the scan starts from no match.
    ''' </summary>
    Private Sub Command6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command6.Click
        Dim A As Short
        Dim ItemFound As Boolean
        ItemFound = Nothing
        If Trim(Combo3.Text) <> "" Then
            For A = 0 To List5.Items.Count() - 1
                If Trim(UCase(GetItemString(List5, A))) = Trim(UCase(Combo3.Text)) Then
                    ItemFound = True
                End If
            Next A
            If Not ItemFound Then
                ItemFound = False
                For A = 0 To Combo3.Items.Count() - 1
                    If Trim(UCase(GetItemString(Combo3, A))) = Trim(UCase(Combo3.Text)) Then
                        ItemFound = True
                    End If
                Next A
                If ItemFound Then
                    ' The trimmed typed text is stored, not the matching Combo3 item, so the list
                    ' keeps the casing the user typed.
                    List5.Items.Add(Trim(Combo3.Text))
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' With no selection the list's Text is empty, so the whole list is cleared; otherwise only the
    ''' selected item is removed. List5, List2 and List3 use the same rule below.
    ''' </summary>
    Private Sub Command5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command5.Click
        Dim I As Short
        If Trim(List4.Text) = "" Then
            List4.Items.Clear()
        Else
            I = List4.SelectedIndex
            List4.Items.RemoveAt(I)
        End If
    End Sub

    ''' <summary>
    ''' Same remove-or-clear rule, applied to the item list List5.
    ''' </summary>
    Private Sub Command7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command7.Click
        Dim I As Short
        If Trim(List5.Text) = "" Then
            List5.Items.Clear()
        Else
            I = List5.SelectedIndex
            List5.Items.RemoveAt(I)
        End If
    End Sub

    ''' <summary>
    ''' Adds a 'from - to' date range built from Text6 and Text1 to List2. Nothing happens when
    ''' either box is blank. Text that is not a date shows an error, and a from date later than the
    ''' to date clears both boxes before the error. Equal dates are accepted as a one-day range.
    ''' </summary>
    Private Sub Command1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command1.Click
        Dim A As Short
        Dim RangeFound As Boolean
        RangeFound = Nothing
        Dim FromDate, ToDate As Date
        ' And evaluates both sides, so both boxes must be non-blank or the click is ignored
        ' without a message.
        If Trim(Text6.Text) <> "" And Trim(Text1.Text) <> "" Then
            If IsDate(Text6.Text) And IsDate(Text1.Text) Then
                ' Under Option Strict Off the strings convert to Date implicitly, using the
                ' current culture; IsDate has just accepted both.
                FromDate = Text6.Text
                ToDate = Text1.Text
                If FromDate <= ToDate Then
                    For A = 0 To List2.Items.Count() - 1
                        ' Duplicates are found by comparing the text rather than the dates, so the
                        ' same day typed with and without leading zeros counts as two entries.
                        If Trim(UCase(GetItemString(List2, A))) = Trim(UCase(Trim(Text6.Text) & " - " & Trim(Text1.Text))) Then
                            RangeFound = True
                        End If
                    Next A
                    If Not RangeFound Then
                        List2.Items.Add(Trim(Text6.Text) & " - " & Trim(Text1.Text))
                    End If
                Else
                    Text6.Text = ""
                    Text1.Text = ""
                    Text6.Focus()
                    MsgBox("Please make sure ""from date"" is earlier date than ""to date""", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please enter a date here", MsgBoxStyle.Critical, "Error")
                Text6.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same remove-or-clear rule for the date ranges in List2.
    ''' </summary>
    Private Sub Command9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command9.Click
        Dim A As Short
        If Trim(List2.Text) = "" Then
            List2.Items.Clear()
        Else
            A = List2.SelectedIndex
            List2.Items.RemoveAt(A)
        End If
    End Sub

    ''' <summary>
    ''' Builds a time range from the from-time boxes Text2 (hour) and Text7 (minute) and the to-time
    ''' boxes Text9 and Text8, and adds it to List3 if that text is not already there. A time is
    ''' valid only when both parts are at most two characters and numeric, the hour is above 0 and
    ''' at most 12, and the minute is at most 59.
    ''' </summary>
    Private Sub Command2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command2.Click
        Dim J As Short
        Dim FromTime As String
        Dim ToTime As String
        Dim K As Boolean
        Dim N As Boolean
        Dim M As Boolean

        ' N and M start False and become True only when the from time or the to time passes every
        ' check. K keeps its default False until a duplicate is found.
        N = Nothing
        M = Nothing

        ' The trimmed text is written back to the boxes, so the length checks and the stored entry
        ' both use it.
        Text2.Text = Trim(Text2.Text)
        Text7.Text = Trim(Text7.Text)
        Text9.Text = Trim(Text9.Text)
        Text8.Text = Trim(Text8.Text)

        If Len(Text2.Text) <= 2 And Len(Text7.Text) <= 2 Then
            If IsNumeric(Text2.Text) And IsNumeric(Text7.Text) Then
                ' The reset value '00' fails this hour test, so on a freshly reset form the hours
                ' must be changed before any time can be added.
                If CDbl(Text2.Text) > 0 Then
                    If CDbl(Text2.Text) <= 12 And CDbl(Text7.Text) <= 59 Then
                        N = True
                    End If
                End If
            End If
        End If

        If Len(Text9.Text) <= 2 And Len(Text8.Text) <= 2 Then
            If IsNumeric(Text9.Text) And IsNumeric(Text8.Text) Then
                If CDbl(Text9.Text) > 0 Then
                    If CDbl(Text9.Text) <= 12 And CDbl(Text8.Text) <= 59 Then
                        M = True
                    End If
                End If
            End If
        End If

        If N And M Then
            ' The from time is AM only while ImgChk1 is showing; if neither ImgChk1 nor ImgChk2 is
            ' showing, it becomes PM. For example, Text2 '9', Text7 '30' and ImgChk1 visible give
            ' '9:30 AM'. Parts are joined as typed, so '9' and '09' make different entries.
            If ImgChk1.Visible = True Then
                FromTime = Text2.Text & ":" & Text7.Text & " AM"
            Else
                FromTime = Text2.Text & ":" & Text7.Text & " PM"
            End If

            ' Same rule for the to time, based on ImgChk3. For example, '5', '00' with ImgChk3
            ' hidden gives '5:00 PM', and the entry becomes '9:30 AM - 5:00 PM'.
            If ImgChk3.Visible = True Then
                ToTime = Text9.Text & ":" & Text8.Text & " AM"
            Else
                ToTime = Text9.Text & ":" & Text8.Text & " PM"
            End If

            For J = 0 To List3.Items.Count() - 1
                If Trim(UCase(GetItemString(List3, J))) = Trim(UCase(FromTime & " - " & ToTime)) Then
                    K = True
                End If
            Next J
            If Not K Then
                List3.Items.Add(FromTime & " - " & ToTime)
            End If
        Else
            ' When both times are invalid, both messages appear in turn and focus ends on Text9.
            If N = False Then
                MsgBox("'" & Text2.Text & " : " & Text7.Text & "' is not a valid time!" & vbLf & "Please input a valid ""from time""!", MsgBoxStyle.Critical, "Error")
                Text2.Focus()
            End If

            If M = False Then
                MsgBox("'" & Text9.Text & " : " & Text8.Text & "' is not a valid time!" & vbLf & "Please input a valid ""to time""!", MsgBoxStyle.Critical, "Error")
                Text9.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same remove-or-clear rule for the time ranges in List3.
    ''' </summary>
    Private Sub Command3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Command3.Click
        Dim I As Short
        If Trim(List3.Text) = "" Then
            List3.Items.Clear()
        Else
            I = List3.SelectedIndex
            List3.Items.RemoveAt(I)
        End If
    End Sub

    ''' <summary>
    ''' Clicking a checked image unchecks it by swapping which image of the pair is visible. For the
    ''' AM/PM pairs this does not touch the partner, so both boxes of a pair can end up unchecked.
    ''' </summary>
    Private Sub ImgChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk1.Click
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
    End Sub

    Private Sub ImgChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk2.Click
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
    End Sub

    Private Sub ImgChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk3.Click
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
    End Sub

    Private Sub ImgChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk4.Click
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
    End Sub

    Private Sub ImgChk5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk5.Click
        ImgChk5.Visible = False
        ImgUnChk5.Visible = True
    End Sub

    Private Sub ImgChk6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk6.Click
        ImgChk6.Visible = False
        ImgUnChk6.Visible = True
    End Sub

    Private Sub ImgChk7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk7.Click
        ImgChk7.Visible = False
        ImgUnChk7.Visible = True
    End Sub

    Private Sub ImgChk8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk8.Click
        ImgChk8.Visible = False
        ImgUnChk8.Visible = True
    End Sub

    Private Sub ImgChk9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk9.Click
        ImgChk9.Visible = False
        ImgUnChk9.Visible = True
    End Sub

    Private Sub ImgChk10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk10.Click
        ImgChk10.Visible = False
        ImgUnChk10.Visible = True
    End Sub

    Private Sub ImgChk11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk11.Click
        ImgChk11.Visible = False
        ImgUnChk11.Visible = True
    End Sub


    ''' <summary>
    ''' Checking box 1 also unchecks box 2 by running its checked-image handler, so at most one box
    ''' of the pair is checked.
    ''' </summary>
    Private Sub ImgUnChk1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk1.Click
        ImgUnChk1.Visible = False
        ImgChk1.Visible = True
        ImgChk2_Click(ImgChk2, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Checking box 2 unchecks box 1 in the same way.
    ''' </summary>
    Private Sub ImgUnChk2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk2.Click
        ImgUnChk2.Visible = False
        ImgChk2.Visible = True
        ImgChk1_Click(ImgChk1, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Boxes 3 and 4 form the same exclusive pair for the to time.
    ''' </summary>
    Private Sub ImgUnChk3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk3.Click
        ImgUnChk3.Visible = False
        ImgChk3.Visible = True
        ImgChk4_Click(ImgChk4, New System.EventArgs())
    End Sub

    Private Sub ImgUnChk4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk4.Click
        ImgUnChk4.Visible = False
        ImgChk4.Visible = True
        ImgChk3_Click(ImgChk3, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Weekday boxes 5 to 11 toggle independently. Combo2_SelectedValueChanged calls these handlers
    ''' to mark the days stored for a sale.
    ''' </summary>
    Private Sub ImgUnChk5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk5.Click
        ImgUnChk5.Visible = False
        ImgChk5.Visible = True
    End Sub

    Private Sub ImgUnChk6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk6.Click
        ImgUnChk6.Visible = False
        ImgChk6.Visible = True
    End Sub

    Private Sub ImgUnChk7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk7.Click
        ImgUnChk7.Visible = False
        ImgChk7.Visible = True
    End Sub

    Private Sub ImgUnChk8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk8.Click
        ImgUnChk8.Visible = False
        ImgChk8.Visible = True
    End Sub

    Private Sub ImgUnChk9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk9.Click
        ImgUnChk9.Visible = False
        ImgChk9.Visible = True
    End Sub

    Private Sub ImgUnChk10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk10.Click
        ImgUnChk10.Visible = False
        ImgChk10.Visible = True
    End Sub

    Private Sub ImgUnChk11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk11.Click
        ImgUnChk11.Visible = False
        ImgChk11.Visible = True
    End Sub

    ''' <summary>
    ''' Clicking the from-date box shows MonthView1 as a drop-down picker.
    ''' </summary>
    Private Sub Text6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text6.Click
        MonthView1.Visible = True
    End Sub

    ''' <summary>
    ''' The calendar stays open when focus moves into it, so a date can still be picked; leaving to
    ''' any other control hides it.
    ''' </summary>
    Private Sub Text6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text6.Leave
        If Not MonthView1.Focused Then
            MonthView1.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same picker behaviour for the to date, using MonthView2.
    ''' </summary>
    Private Sub Text1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.Click
        MonthView2.Visible = True
    End Sub

    Private Sub Text1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.Leave
        If Not MonthView2.Focused Then
            MonthView2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the picked day into Text6; the Date becomes text in the current culture's short date
    ''' format, which Command1 later checks with IsDate. The calendar hides after a pick.
    ''' </summary>
    Private Sub MonthView1_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView1.DateSelected
        Text6.Text = MonthView1.SelectionStart.Date
        MonthView1.Visible = False
    End Sub

    ''' <summary>
    ''' Same as above for the to date in Text1.
    ''' </summary>
    Private Sub MonthView2_DateSelected(ByVal sender As Object, ByVal e As System.Windows.Forms.DateRangeEventArgs) Handles MonthView2.DateSelected
        Text1.Text = MonthView2.SelectionStart.Date
        MonthView2.Visible = False
    End Sub

    ''' <summary>
    ''' Moves the button down one pixel, calls Pause with 0.04 and moves it back, giving a pressed
    ''' look, then runs Button18's click handler. Button21 is shown in place of Button18 only when
    ''' the chosen name matches a stored sale, so both buttons end in the same handler.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1
        Button18_Click(Button18, New System.EventArgs())
    End Sub

    Private Sub Combo2_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo2.Leave

    End Sub

    ''' <summary>
    ''' Runs whenever the chosen sale name changes. It first resets every input, then reloads a
    ''' stored sale whose name matches. All queries share one connection, and each query is built
    ''' from TableString right after an Open call, so each call must stay ahead of its query.
    ''' </summary>
    Private Sub Combo2_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo2.SelectedValueChanged
        ' Button18 shows for a new sale. Button21 and Button17 replace it below only when the name
        ' is found.
        Button18.Visible = True
        Button21.Visible = False
        Button17.Visible = False

        List2.Items.Clear()
        List3.Items.Clear()
        List4.Items.Clear()
        List5.Items.Clear()

        ' Date boxes default to today and all four time parts to '00'.
        Text6.Text = Today
        Text1.Text = Today
        Text2.Text = "00"
        Text7.Text = "00"
        Text9.Text = "00"
        Text8.Text = "00"

        ' Every image check box, including both AM/PM pairs, starts unchecked.
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
        ImgChk5.Visible = False
        ImgUnChk5.Visible = True
        ImgChk6.Visible = False
        ImgUnChk6.Visible = True
        ImgChk7.Visible = False
        ImgUnChk7.Visible = True
        ImgChk8.Visible = False
        ImgUnChk8.Visible = True
        ImgChk9.Visible = False
        ImgUnChk9.Visible = True
        ImgChk10.Visible = False
        ImgUnChk10.Visible = True
        ImgChk11.Visible = False
        ImgUnChk11.Visible = True
        ' Discount fields reset to '0' and ImgUnOpt1's handler runs. A name that is not found
        ' keeps this state.
        TextBox1.Text = "0"
        TextBox2.Text = "0"
        TextBox3.Text = "0"
        Text10.Text = "0"

        ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())

        ' A blank name or the prompt text leaves the form in its reset state without touching the
        ' database.
        If Combo2.Text = "" Or Combo2.Text = "Name a New or Select an Existing Sale" Then
        Else
            found = False
            Dim SaleBuyQty, SalePercentOff As String
            ' The connection and command are built from SQLConnectionString and SqlCommandString
            ' right after OpenAutomatedSales runs. Rows are read until the first whose trimmed
            ' SaleName matches the chosen name case-insensitively.
            OpenAutomatedSales()
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim reader As SQLiteDataReader
            Dim commandwh As New SQLiteCommand(SqlCommandString, conn)
            conn.Open()
            Try
            reader = commandwh.ExecuteReader()
            While reader.Read
                If UCase(Trim(Combo2.Text)) = UCase(Trim(reader("SaleName").ToString)) Then
                    found = True
                    SaleBuyQty = Trim(reader("BuyQty").ToString)
                    SalePercentOff = Trim(reader("GetPercentageOff").ToString)
                    Exit While
                End If
            End While
            reader.Close()

            If found = True Then
                Dim readerA, readerB, readerC, readerD, readerE As SQLiteDataReader
                Button18.Visible = False
                Button21.Visible = True
                Button17.Visible = True

                ' Chooses the discount option from the stored pair; under Option Strict Off the
                ' text is compared as a number. BuyQty 0 selects option 5 with the percent in
                ' TextBox1. BuyQty above 1 selects option 4: BuyQty 3 with 25 puts 3 in TextBox3
                ' and 25 in Text10. Otherwise a percent of 50 selects option 1 and 100 selects
                ' option 2. Any other percent, such as 30, selects option 3 and puts 30 in
                ' TextBox2.
                If SaleBuyQty = 0 Then
                    ImgUnOpt5_Click(ImgUnOpt5, New System.EventArgs())
                    TextBox1.Text = SalePercentOff
                ElseIf SaleBuyQty > 1 Then
                    ImgUnOpt4_Click(ImgUnOpt4, New System.EventArgs())
                    TextBox3.Text = SaleBuyQty
                    Text10.Text = SalePercentOff
                ElseIf SalePercentOff = 50 Then
                    ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
                ElseIf SalePercentOff = 100 Then
                    ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
                Else
                    ImgUnOpt3_Click(ImgUnOpt3, New System.EventArgs())
                    TextBox2.Text = SalePercentOff
                End If

                ' Inventory rows whose AutomatedSale equals the sale name are listed in List5 by
                ' ItemId, with the name passed as a parameter.
                OpenInventory()
                Dim commandwhA As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE AutomatedSale = @SaleName", conn)
                commandwhA.Parameters.AddWithValue("@SaleName", Trim(Combo2.Text))
                readerA = commandwhA.ExecuteReader()
                While readerA.Read
                    List5.Items.Add(readerA("ItemId").ToString)
                End While
                readerA.Close()

                ' Button1's handler runs between the item query and the class query, and the class
                ' query below then removes entries from List4.
                Button1_Click(Button1, New System.EventArgs())

                OpenInventory()
                ' Removes from List4 every class that has at least one inventory row whose
                ' AutomatedSale differs from this sale. Rows where AutomatedSale is NULL never
                ' satisfy the comparison, so they do not count. Removing a class that List4 does
                ' not hold does nothing.
                Dim commandwhB As New SQLiteCommand("SELECT Class, AutomatedSale FROM " & TableString & " WHERE AutomatedSale <> @SaleName GROUP BY Class", conn)
                commandwhB.Parameters.AddWithValue("@SaleName", Trim(Combo2.Text))
                readerB = commandwhB.ExecuteReader()
                While readerB.Read
                    List4.Items.Remove(readerB("Class").ToString)
                End While
                readerB.Close()

                ' Each stored date range row becomes one List2 entry, kept as the stored text.
                OpenAutomatedSalesDate()
                Dim commandwhC As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SaleName = @SaleName", conn)
                commandwhC.Parameters.AddWithValue("@SaleName", Trim(Combo2.Text))
                readerC = commandwhC.ExecuteReader()
                While readerC.Read
                    List2.Items.Add(readerC("SaleDate").ToString)
                End While
                readerC.Close()

                OpenAutomatedSalesDay()
                Dim commandwhD As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SaleName = @SaleName", conn)
                commandwhD.Parameters.AddWithValue("@SaleName", Trim(Combo2.Text))
                readerD = commandwhD.ExecuteReader()
                ' Each SaleDay row checks one weekday box through its unchecked-image handler. The
                ' day name must match exactly, including case; any other value is ignored.
                While readerD.Read
                    If readerD("SaleDay").ToString = "Monday" Then
                        ImgUnChk5_Click(ImgUnChk5, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Tuesday" Then
                        ImgUnChk6_Click(ImgUnChk6, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Wednesday" Then
                        ImgUnChk7_Click(ImgUnChk7, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Thursday" Then
                        ImgUnChk8_Click(ImgUnChk8, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Friday" Then
                        ImgUnChk9_Click(ImgUnChk9, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Saturday" Then
                        ImgUnChk10_Click(ImgUnChk10, New System.EventArgs())
                    ElseIf readerD("SaleDay").ToString = "Sunday" Then
                        ImgUnChk11_Click(ImgUnChk11, New System.EventArgs())
                    End If
                End While
                readerD.Close()

                ' Stored time ranges go into List3 as text, one entry per row.
                OpenAutomatedSalesTime()
                Dim commandwhE As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE SaleName = @SaleName", conn)
                commandwhE.Parameters.AddWithValue("@SaleName", Trim(Combo2.Text))
                readerE = commandwhE.ExecuteReader()
                While readerE.Read
                    List3.Items.Add(readerE("SaleTime").ToString)
                End While
                readerE.Close()

                conn.Close()
            End If
            Finally
                conn.Close()
            End Try
        End If
    End Sub

End Class
