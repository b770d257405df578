Imports System.Math
Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports

''' <summary>
''' Holds the caller-ID screen's logic: the serial modem feeds text through DataReceived and
''' updateTextBox, AddCIDNumber adds a grid row for each number, and AddCIDName fills that row's
''' names and asks which form to open. The field i is the row index of the newest call, and index is
''' the clicked row plus one.
''' </summary>
Friend Class CallerID
    ''' <summary>
    ''' Used with Invoke so that updateTextBox runs on the UI thread instead of the serial port's
    ''' event thread.
    ''' </summary>
    Delegate Sub myDelegate()
    ''' <summary>
    ''' Holds the clicked row's index plus one, so zero means no row has been chosen yet. Button4
    ''' and Button3 subtract one to get back a row index.
    ''' </summary>
    Dim index As Integer
    ''' <summary>
    ''' Declared WithEvents so that DataReceived can handle its DataReceived event.
    ''' </summary>
    WithEvents Modem As New SerialPort
    Dim Buffer As String
    Dim pendingCID As String = ""
    ''' <summary>
    ''' Set by AddCIDNumber and read by AddCIDName, so a NAME line always writes into the row made
    ''' by the most recent NMBR line.
    ''' </summary>
    Dim i As Integer

    Private Sub CallerID_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Set the Port Name
        Modem.PortName = VB.Trim(ModemPort)

        ' Set Baud Rate
        Modem.BaudRate = 9600

        ' With the 9600 baud rate above, this gives 8 data bits, no parity and one stop bit.
        Modem.DataBits = 8
        Modem.Parity = Parity.None
        Modem.StopBits = StopBits.One

        ' Open Modem
        If Not Modem.IsOpen Then Modem.Open()

        ' Each command is trimmed and ended with vbNewLine, and the two are sent in this order
        ' once the port is open.
        Modem.Write(VB.Trim(ModemATCommand1) & vbNewLine)
        Modem.Write(VB.Trim(ModemATCommand2) & vbNewLine)

        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8, FontStyle.Regular)

        DataGridView1.Font = New Font("tahoma", 8, FontStyle.Regular)
        ' Creates the five columns that the CID routines address by position: 0 date, 1 time, 2
        ' first name, 3 last name, 4 number.
        DataGridView1.ColumnCount = 5
        DataGridView1.Columns(0).HeaderText = "Date"
        DataGridView1.Columns(1).HeaderText = "Time"
        DataGridView1.Columns(2).HeaderText = "First Name"
        DataGridView1.Columns(3).HeaderText = "Last Name"
        DataGridView1.Columns(4).HeaderText = "Number"
        DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

    End Sub


    ''' <summary>
    ''' SerialPort raises this event off the UI thread. Invoke waits until updateTextBox has
    ''' finished, and any exception from the read, the parsing or the message box is shown here.
    ''' </summary>
    Private Sub DataReceived(ByVal sender As Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles Modem.DataReceived
        Try
            txtDataReceived.Invoke(New myDelegate(AddressOf updateTextBox))


        Catch Excep As Exception
            MsgBox(Excep.Message, vbCritical + vbOKOnly, "Error")

        End Try

    End Sub

    ''' <summary>
    ''' Reads everything the port has buffered. It pulls the number and name out of each complete
    ''' line, and it always echoes the raw text to the activity box.
    ''' </summary>
    Sub updateTextBox()
        With txtDataReceived


            'add number
            Dim retIncomingNumber As String

            ' Only the text buffered at this moment is returned, so it is joined to any partial
            ' line left from earlier events and only complete lines are parsed.
            retIncomingNumber = Modem.ReadExisting.ToString

            pendingCID &= retIncomingNumber
            Dim lastBreak As Integer = pendingCID.LastIndexOf(vbLf)

            If lastBreak >= 0 Then
                Dim completeLines As String = pendingCID.Substring(0, lastBreak + 1)
                pendingCID = pendingCID.Substring(lastBreak + 1)
                Dim strArrlines() As String = Split(completeLines.Replace(vbCr, ""), vbLf)


                ' This local loop counter hides the field i, which AddCIDName still reads. A NMBR
                ' line must come before its NAME line, or the name goes onto the previous call's
                ' row.
                For i As Int16 = LBound(strArrlines) To UBound(strArrlines)
                    Dim str As String = VB.Trim(strArrlines(i).ToString)

                    If VB.Left(str, 5) = "NMBR=" Then
                        ' The text after the five-character tag is kept. For example
                        ' "NMBR=5551234" has length 12, and Right(str, 7) gives "5551234".
                        AddCIDNumber(VB.Trim(VB.Right(str, VB.Len(str) - 5)))
                    ElseIf VB.Left(str, 5) = "NAME=" Then
                        AddCIDName(VB.Trim(VB.Right(str, VB.Len(str) - 5)))
                    End If
                Next i

            End If
            ' Every chunk is kept and shown, including modem replies that are not caller-ID data.
            Buffer &= retIncomingNumber
            .AppendText(retIncomingNumber)
            .ScrollToCaret()

        End With
    End Sub

    Private Sub AddCIDNumber(CIDNumber As String) 'add phone CIDNumber 


        ' Row adding by the user is switched off, so the grid has no placeholder row and RowCount
        ' before the Add is the new row's index. With 3 rows, i becomes 3.
        i = DataGridView1.RowCount

        DataGridView1.Rows.Add()



        ' Date and time come from the local clock when the data arrives, not from the modem's
        ' text.
        DataGridView1.Rows.Item(i).Cells(0).Value() = VB.Today.ToLongDateString()
        DataGridView1.Rows.Item(i).Cells(1).Value() = VB.TimeOfDay.ToLongTimeString

        DataGridView1.Rows.Item(i).Cells(4).Value() = CIDNumber
        DataGridView1.RowHeadersVisible = False

        DataGridView1.AutoResizeColumns()
        DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

        ' Load always sets five columns, so this check passes and the newest row becomes current
        ' without being highlighted.
        If DataGridView1.Columns.Count > 0 Then
            'This statement selects the first cell of the last row
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0)

            'This statement will remove the highlight
            Me.DataGridView1.ClearSelection()

        End If

    End Sub
    ''' <summary>
    ''' Splits the caller name on spaces and treats the first word as the last name. For example
    ''' "SMITH JOHN" gives last name SMITH and first name JOHN, and any third word is dropped. A
    ''' single word fills only the last name.
    ''' </summary>
    Private Sub AddCIDName(CIDName As String)

        Dim arr() As String = Split(CIDName, " ")
        If arr.Length > 1 Then
            DataGridView1.Rows.Item(i).Cells(2).Value() = arr(1)
        End If
        DataGridView1.Rows.Item(i).Cells(3).Value() = arr(0)

        DataGridView1.RowHeadersVisible = False

        DataGridView1.AutoResizeColumns()
        DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(3).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        DataGridView1.Columns(4).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
        If DataGridView1.Columns.Count > 0 Then
            'This statement selects the first cell of the last row
            Me.DataGridView1.CurrentCell = Me.DataGridView1.Rows(DataGridView1.RowCount - 1).Cells(0)

            'This statement will remove the highlight
            Me.DataGridView1.ClearSelection()

        End If

        ' The code treats "vbYes" as the Cust.Info button and "vbNo" as the Pckp/Dlvry button.
        ' This runs inside the Invoke, so the serial event thread waits until the user answers.
        Dim answer As String
        Dim msg As String = "Caller Info:" &
            vbNewLine & DataGridView1.Rows.Item(i).Cells(2).Value & " " & DataGridView1.Rows.Item(i).Cells(3).Value &
            vbNewLine & DataGridView1.Rows.Item(i).Cells(4).Value &
            vbNewLine & "Open Customer Information or Pickup/Delivery?"
        answer = msgboxYN(msg, "Cust.Info", "Pckp/Dlvry", True)

        If answer = "vbYes" Then

            ' Looks the customer up by name, then by the number in Text3, Text5 and Text7 in turn,
            ' calling each field's Leave handler. An empty Text4 afterwards is taken as no match,
            ' and the field is cleared before the next try.
            With Form21
                .Show()
                .Activate()
                .Text1.Text = DataGridView1.Rows.Item(i).Cells(2).Value
                .Text2.Text = DataGridView1.Rows.Item(i).Cells(3).Value
                Form21.Text2_Leave(Form21.Text2, New System.EventArgs())
                If Trim(.Text4.Text) = "" Then
                    .Text1.Text = ""
                    .Text2.Text = ""
                    .Text3.Text = DataGridView1.Rows.Item(i).Cells(4).Value
                    Form21.Text3_Leave(Form21.Text3, New System.EventArgs())
                    If Trim(.Text4.Text) = "" Then

                        .Text3.Text = ""
                        .Text5.Text = DataGridView1.Rows.Item(i).Cells(4).Value
                        Form21.Text5_Leave(Form21.Text5, New System.EventArgs())
                        If Trim(.Text4.Text) = "" Then

                            .Text5.Text = ""
                            .Text7.Text = DataGridView1.Rows.Item(i).Cells(4).Value
                            Form21.Text7_Leave(Form21.Text7, New System.EventArgs())

                            If Trim(.Text4.Text) = "" Then


                                ' When every lookup fails, the name and number are left in Text1
                                ' to Text3 so that a new record can be entered.
                                .Text7.Text = ""

                                .Text1.Text = DataGridView1.Rows.Item(i).Cells(2).Value
                                .Text2.Text = DataGridView1.Rows.Item(i).Cells(3).Value
                                .Text3.Text = DataGridView1.Rows.Item(i).Cells(4).Value


                            End If

                        End If


                    End If

                End If

            End With

        ElseIf answer = "vbNo" Then
            With Form55
                .Show()
                .Activate()

                .Text3.Text = DataGridView1.Rows.Item(i).Cells(4).Value
            End With


        Else
            ' Any answer other than the two buttons minimizes the caller-ID screen.
            Me.WindowState = FormWindowState.Minimized
        End If

    End Sub

    Private Sub DataGridView1_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellClick


        If DataGridView1.RowCount > 0 Then
            ' Clicking the first row stores 1, so 0 can stand for no selection.
            index = DataGridView1.CurrentRow.Index + 1
        End If

    End Sub

    ''' <summary>
    ''' Moves the button down one pixel and back to show a press, then closes the port before
    ''' closing the form and returning to Form1.
    ''' </summary>
    Private Sub Button1_Click_1(sender As Object, e As EventArgs) Handles Button1.Click

        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1

        If Modem.IsOpen Then Modem.Close()

        Me.Close()
        Form1.Show()
        Form1.Activate()


    End Sub

    ''' <summary>
    ''' Runs the same name-then-number lookup cascade as AddCIDName, but for the clicked row.
    ''' </summary>
    Private Sub Button4_Click(sender As Object, e As EventArgs) Handles Button4.Click

        Button4.Top = Button4.Top + 1
        Pause(0.04)
        Button4.Top = Button4.Top - 1

        ' Zero means no row has been clicked since the form opened, so the user is asked to choose
        ' one.
        If index <> 0 Then
            ' Turns the stored value back into a row index. The field itself is changed here and
            ' restored after the lookup.
            index = index - 1
            With Form21
                .Show()
                .Activate()
                .Text1.Text = DataGridView1.Rows.Item(index).Cells(2).Value
                .Text2.Text = DataGridView1.Rows.Item(index).Cells(3).Value
                Form21.Text2_Leave(Form21.Text2, New System.EventArgs())
                If Trim(.Text4.Text) = "" Then
                    .Text1.Text = ""
                    .Text2.Text = ""

                    .Text3.Text = DataGridView1.Rows.Item(index).Cells(4).Value
                    Form21.Text3_Leave(Form21.Text3, New System.EventArgs())
                    If Trim(.Text4.Text) = "" Then

                        .Text3.Text = ""
                        .Text5.Text = DataGridView1.Rows.Item(index).Cells(4).Value
                        Form21.Text5_Leave(Form21.Text5, New System.EventArgs())
                        If Trim(.Text4.Text) = "" Then

                            .Text5.Text = ""
                            .Text7.Text = DataGridView1.Rows.Item(index).Cells(4).Value
                            Form21.Text7_Leave(Form21.Text7, New System.EventArgs())
                            If Trim(.Text4.Text) = "" Then


                                .Text7.Text = ""

                                .Text1.Text = DataGridView1.Rows.Item(index).Cells(2).Value
                                .Text2.Text = DataGridView1.Rows.Item(index).Cells(3).Value
                                .Text3.Text = DataGridView1.Rows.Item(index).Cells(4).Value


                            End If

                        End If


                    End If

                End If

            End With
            index = index + 1

        Else
            MsgBox("Please select a Customer Call instance from the CallerID table first!", vbCritical + vbOKOnly, "Error")
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Opens Form55 with the clicked row's number placed in Text3, using the same index rule as
    ''' Button4.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click

        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1


        If index <> 0 Then
            index = index - 1
            With Form55
                .Show()
                .Activate()


                .Text3.Text = DataGridView1.Rows.Item(index).Cells(4).Value
            End With
            index = index + 1


        Else
            MsgBox("Please select a Customer Call instance from the CallerID table first!", vbCritical + vbOKOnly, "Error")

            Exit Sub
        End If

    End Sub


End Class
