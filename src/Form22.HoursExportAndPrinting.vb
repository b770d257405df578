Imports System.Data.SQLite
Imports System.Drawing.Printing

Partial Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets the first and last time of the day grid. They are kept in the one AppointmentsSetup
    ''' row that Form22_Load reads ("none" there stands for 9:00 AM to 5:00 PM).
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim TimeFrom, TimeTo As String
        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1

        TimeFrom = inputbox1("Please enter the earliest time of the schedule (e.g. 9:00 AM):", GridStartTime)
        If Not CnclChck Then TimeTo = inputbox1("Please enter the latest time of the schedule (e.g. 5:00 PM):", GridEndTime)
        If CnclChck Then
            ' Cleared here so the next prompt starts uncancelled.
            CnclChck = False
            Exit Sub
        End If
        If Not IsDate(TimeFrom) OrElse Not IsDate(TimeTo) OrElse CDate(TimeFrom) >= CDate(TimeTo) Then
            MsgBox("Please enter two valid times, the first one earlier than the second.", vbCritical, "Error")
            Exit Sub
        End If
        GridStartTime = CDate(TimeFrom).ToShortTimeString
        GridEndTime = CDate(TimeTo).ToShortTimeString

        OpenAppointmentsSetup()
        Dim cnn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("UPDATE " & TableString & " SET TimeFrom = @TimeFrom, TimeTo = @TimeTo", cnn)
        cmd.Parameters.AddWithValue("@TimeFrom", GridStartTime)
        cmd.Parameters.AddWithValue("@TimeTo", GridEndTime)
        cnn.Open()
        If cmd.ExecuteNonQuery() = 0 Then
            cmd.CommandText = "INSERT INTO " & TableString & " (TimeFrom, TimeTo) VALUES (@TimeFrom, @TimeTo)"
            cmd.ExecuteNonQuery()
        End If
        cnn.Close()
        Button18_Click(Button18, New System.EventArgs)
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Pause(0.04)
        Button2.Top = Button2.Top - 1
        System.Diagnostics.Process.Start(Application.StartupPath & "\KeyboardExecuter.exe")
    End Sub

    ''' <summary>
    ''' Copies the schedule into a new Excel workbook: the date on row 1, the employees on row 3 and
    ''' from row 4 one row per time slot or day, its row header in column 1.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Dim oExcel As Object
        Dim J As Integer
        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1

        oExcel = CreateObject("Excel.Application")
        oExcel.Visible = True
        oExcel.Workbooks.Add()
        oExcel.Cells(1, 1).Formula = "Date and time: "
        oExcel.Cells(1, 2).Formula = CStr(Now)
        J = 2
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible Then
                oExcel.Cells(3, J).Formula = oColumn.HeaderText
                oExcel.Cells(3, J).Interior.ColorIndex = 15
                J = J + 1
            End If
        Next
        nRowPos = 0
        While nRowPos < DataGridView1.Rows.Count
            oExcel.Cells(nRowPos + 4, 1).Formula = DataGridView1.Rows(nRowPos).HeaderCell.Value & ""
            J = 2
            For Each oColumn As DataGridViewColumn In DataGridView1.Columns
                If oColumn.Visible Then
                    oExcel.Cells(nRowPos + 4, J).Formula = Replace(DataGridView1.Rows(nRowPos).Cells(oColumn.Index).Value & "", Chr(1) & Chr(1) & Chr(1), "; ")
                    J = J + 1
                End If
            Next
            nRowPos = nRowPos + 1
        End While
        oExcel.Columns.EntireColumn.AutoFit()
    End Sub

    ''' <summary>
    ''' Runs once per print job (Button19): the row headers, the time slots or days, print as the
    ''' first column, so the total width counts them too.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        oStringFormat = New StringFormat
        oStringFormat.Alignment = StringAlignment.Near
        oStringFormat.LineAlignment = StringAlignment.Center
        oStringFormat.Trimming = StringTrimming.EllipsisCharacter
        nTotalWidth = DataGridView1.RowHeadersWidth
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible Then nTotalWidth += oColumn.Width
        Next
        nPageNo = 1
        nRowPos = 0
    End Sub

    ''' <summary>
    ''' Prints the column headers and then as many grid rows as fit, each as tall as its tallest
    ''' cell; nRowPos carries the next row over to the next page.
    ''' </summary>
    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        Dim nTop As Integer = e.MarginBounds.Top
        Dim nColPos As Integer
        Dim Header(), Texts() As String
        Dim nHeaderHeight, nHeight As Integer

        If nPageNo = 1 Then
            oColumnLefts(0) = e.MarginBounds.Left
            oColumnWidths(0) = CInt(DataGridView1.RowHeadersWidth * e.MarginBounds.Width / nTotalWidth)
            nColPos = 1
            For Each oColumn As DataGridViewColumn In DataGridView1.Columns
                If oColumn.Visible Then
                    oColumnLefts(nColPos) = oColumnLefts(nColPos - 1) + oColumnWidths(nColPos - 1)
                    oColumnWidths(nColPos) = CInt(oColumn.Width * e.MarginBounds.Width / nTotalWidth)
                    nColPos += 1
                End If
            Next
        End If

        Header = PrintTexts(Nothing)
        nHeaderHeight = PrintHeight(e, Header)
        PrintLine(e, Header, nTop, nHeaderHeight, True)
        nTop += nHeaderHeight
        Do While nRowPos < DataGridView1.Rows.Count
            Texts = PrintTexts(DataGridView1.Rows(nRowPos))
            nHeight = PrintHeight(e, Texts)
            If nTop + nHeight > e.MarginBounds.Bottom And nTop > e.MarginBounds.Top + nHeaderHeight Then
                DrawFooter(e)
                nPageNo += 1
                e.HasMorePages = True
                Exit Sub
            End If
            PrintLine(e, Texts, nTop, nHeight, False)
            nTop += nHeight
            nRowPos += 1
        Loop
        DrawFooter(e)
        e.HasMorePages = False
    End Sub

    ' The texts of one printed line: the row header, then the visible cells (Nothing: the headers).
    Private Function PrintTexts(ByVal oRow As DataGridViewRow) As String()
        Dim Texts As New List(Of String)
        If oRow Is Nothing Then Texts.Add("") Else Texts.Add(oRow.HeaderCell.Value & "")
        For Each oColumn As DataGridViewColumn In DataGridView1.Columns
            If oColumn.Visible Then
                If oRow Is Nothing Then
                    Texts.Add(oColumn.HeaderText)
                Else
                    Texts.Add(Replace(oRow.Cells(oColumn.Index).Value & "", Chr(1) & Chr(1) & Chr(1), vbCrLf))
                End If
            End If
        Next
        Return Texts.ToArray
    End Function

    Private Function PrintHeight(ByVal e As PrintPageEventArgs, ByVal Texts() As String) As Integer
        Dim i, h As Integer
        For i = 0 To UBound(Texts)
            h = Math.Max(h, CInt(e.Graphics.MeasureString(Texts(i), DataGridView1.Font, oColumnWidths(i)).Height) + 6)
        Next
        Return h
    End Function

    Private Sub PrintLine(ByVal e As PrintPageEventArgs, ByVal Texts() As String, ByVal nTop As Integer, ByVal nHeight As Integer, ByVal Shade As Boolean)
        Dim i As Integer
        For i = 0 To UBound(Texts)
            Dim Cell As New Rectangle(oColumnLefts(i), nTop, oColumnWidths(i), nHeight)
            If Shade Then e.Graphics.FillRectangle(Brushes.LightGray, Cell)
            e.Graphics.DrawRectangle(Pens.Black, Cell)
            e.Graphics.DrawString(Texts(i), DataGridView1.Font, Brushes.Black, New RectangleF(Cell.X, Cell.Y, Cell.Width, Cell.Height), oStringFormat)
        Next
    End Sub

    Private Sub DrawFooter(ByVal e As PrintPageEventArgs)
        e.Graphics.DrawString(Now.ToLongDateString & " " & Now.ToShortTimeString & "     " & nPageNo, DataGridView1.Font, Brushes.Black, e.MarginBounds.Left, e.MarginBounds.Bottom + 7)
    End Sub

    ''' <summary>
    ''' When focus leaves the phone box and no name is typed yet, the customer with that home phone
    ''' fills the name box, as leaving the name box fills the phone box.
    ''' </summary>
    Private Sub Text6_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text6.Leave
        AutoComplete = False
        If Trim(Text6.Text) <> "" And Trim(Text4.Text) = "" Then
            OpenCustomer()
            Dim conn As New SQLiteConnection(SQLConnectionString)
            Dim cmd As New SQLiteCommand("SELECT (FName || ' ' || Lname) AS FullName FROM " & TableString & " WHERE upper(home) = @home", conn)
            cmd.Parameters.AddWithValue("@home", Trim(UCase(Text6.Text)))
            conn.Open()
            Dim reader As SQLiteDataReader = cmd.ExecuteReader()
            While reader.Read()
                Text4.Text = reader.Item("FullName")
            End While
            reader.Close()
            conn.Close()
        End If
        If AutoCompleteSetting Then AutoComplete = True
    End Sub
End Class
