' Runs checkout and quick item entry for the sales ticket. MoneyCollection advances the stored
' invoice number, checks that the sales grid has lines, then branches on whichever payment image
' is visible. The branches are a card-processor dialog chosen by CCProcessing, a cash loop that
' prompts until the collected amount reaches Text5, a check-number prompt, or the multiple-payment
' form, and it ends by refreshing the pole display. Button12_Click prints a tip receipt, either
' paged through Form6 or through PrintDocument3, then asks for a tip and adds it as an item. The
' ImgCom handlers feed a quick-button caption into Text1 as if it had been typed and entered.
' btr_Click uses the same employee-or-manager check as the menu handlers, and ShowSubMenuButtons
' reveals configured sub-menu buttons. CnclChck, amtcol, payment and BindingSource1 are form-level
' state shared by these paths.
Imports System.Data.OleDb
Imports System.Security.Cryptography

Imports System.Data
Imports System.ComponentModel
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports RM.MerchantWareTA
Imports RM.MercuryWSTA
Imports System.Net.Mail
Imports System.Net
Imports System.Drawing.Printing
Imports System.Data.SQLite

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Starts each collection from zero collected and not a refund, because the cash loop adds to
    ''' amtcol and compares it with the total.
    ''' </summary>
    Private Sub MoneyCollection()
        ibv = 0
        amtcol = 0
        Refund = False

        OpenSetupNT()

        Dim cknum As String
        Dim utf As String
        Dim utfcr As String
        Dim cnsqlto As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmd As SQLiteCommand = New SQLiteCommand(SqlCommandString, cnsqlto)
        cnsqlto.Open()
        Dim reader As SQLiteDataReader = cmd.ExecuteReader()
        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        ' Reads invnum from the current setup row and writes invnum plus one back; for example, 41
        ' becomes 42 in invoiceid. The UPDATE has no WHERE clause, so every row of the table gets
        ' the value. This runs before the empty-ticket check, so the stored number advances on
        ' every call.
        Dim lCurrentRow As DataRowView = BindingSource1.Current
        bii = lCurrentRow.Row("invnum")
        invoiceid = bii + 1

        Dim NewCmd As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET invnum = @invoiceid", cnsqlto)
        NewCmd.Parameters.AddWithValue("@invoiceid", invoiceid)
        NewCmd.ExecuteNonQuery()

        reader.Close()
        cnsqlto.Close()

        ' OpenSalesGrid prepares the sales-line query. Only the row count is used, to decide
        ' whether there is anything to charge.
        OpenSalesGrid()

        Dim cnsql As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmdsql As SQLiteCommand = New SQLiteCommand(SqlCommandString, cnsql)
        cnsql.Open()
        Dim readersql As SQLiteDataReader = cmdsql.ExecuteReader()
        Dim dtsql As DataTable = New DataTable(TableString)
        dtsql.Load(readersql)
        BindingSource1.DataSource = dtsql
        Dim lCurrentRow2 As DataRowView = BindingSource1.Current
        Dim NoSaleLines As Boolean

        If BindingSource1.Count > 0 Then NoSaleLines = False Else NoSaleLines = True

        readersql.Close()
        cnsql.Close()

        If NoSaleLines = False Then

            ' The visible payment image is the chosen method: ImgOpt2 is card, ImgOpt1 cash,
            ' ImgOpt3 check, and anything else is a multiple-tender payment.
            If ImgOpt2.Visible = True Then
                payment = "CC:"

                'Credit Card Collection

                If CCProcessing = "X-Charge" Then

                    ' Each processor dialog opens modally with some of its buttons hidden. A
                    ' CCProcessing value that matches none of the names opens ChangeProcessor
                    ' instead.
                    XCHARGE.Button19.Visible = False
                    XCHARGE.Button20.Visible = False
                    XCHARGE.Button5.Visible = False
                    XCHARGE.Button7.Visible = False
                    XCHARGE.ShowDialog()

                ElseIf CCProcessing = "MerchantWARE" Then

                    MerchantWARE.Button3.Visible = False
                    MerchantWARE.Button5.Visible = False
                    MerchantWARE.ShowDialog()

                ElseIf CCProcessing = "PCCharge" Then

                    PCCharge.Button18.Visible = False
                    PCCharge.Button19.Visible = False
                    PCCharge.ShowDialog()

                ElseIf CCProcessing = "ChargeItPro" Then

                    ChargeItPro.Button19.Visible = False
                    ChargeItPro.Button20.Visible = False
                    ChargeItPro.Button5.Visible = False
                    ChargeItPro.ShowDialog()

                ElseIf CCProcessing = "Mercury" Then

                    MercuryPay.Button19.Visible = False
                    MercuryPay.Button9.Visible = False
                    MercuryPay.Button20.Visible = False
                    MercuryPay.Button7.Visible = False
                    MercuryPay.ShowDialog()

                ElseIf CCProcessing = "Mercury2" Then

                    MercuryPay2.Button19.Visible = False
                    MercuryPay2.Button9.Visible = False
                    MercuryPay2.Button7.Visible = False
                    MercuryPay2.ShowDialog()

                Else

                    ChangeProcessor.ShowDialog()

                End If

            ElseIf ImgOpt1.Visible = True Then

                payment = "Cash"

                ' Keeps prompting for the remaining balance until the collected total reaches
                ' Text5 or the user cancels. For example, with a total of 25.00, entering 20
                ' leaves 5.00 to collect, and entering 10 then gives amtcol 30 and ends the loop,
                ' so overpayment is accepted.
                Do While FormatNumber(amtcol, Decimals1) < CDbl(Text5.Text) And CnclChck = False
                    q1 = "Please collect: "
                    q2 = ", and enter the collected amount below :"
                    utf = q1 & FormatNumber(CDbl(Text5.Text) - amtcol, Decimals1) & q2
                    utfcr = FormatNumber(CDbl(Text5.Text) - amtcol, Decimals1)
                    ibv = CashCollectionBox(utf, utfcr)
                    ' A non-numeric entry is re-asked without being added. A cancel ends both
                    ' loops through CnclChck.
                    Do While Not IsNumeric(ibv) And CnclChck = False
                        utfcr = q1 & FormatNumber(CDbl(Text5.Text) - amtcol, Decimals1) & q2
                        utf = FormatNumber(CDbl(Text5.Text) - amtcol, Decimals1)
                        ibv = CashCollectionBox(utfcr, utf)
                    Loop
                    If CnclChck = False Then amtcol = amtcol + ibv
                Loop

                ' After a cancel, CnclChck is reset so the next transaction does not start out
                ' cancelled.
                If CnclChck = False Then

                    CustomerInfo()

                Else

                    MsgBox("Transaction Canceled!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Transaction Canceled!")
                    CnclChck = False

                End If

            ElseIf ImgOpt3.Visible = True Then
                q1 = "Please input the check number used in this purchase: "
                cknum = inputbox1(q1, "")
                If CnclChck = False Then
                    payment = "CHK: " & cknum
                    ' A check is taken as paying the full total, so amtcol is set straight from
                    ' Text5.
                    amtcol = Text5.Text
                    MsgBox("Transaction done!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Thank you!")
                    CustomerInfo()

                Else

                    MsgBox("Transaction Canceled!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Transaction Canceled!")
                    CnclChck = False

                End If

            Else

                payment = "Multiple: "
                ' Label8 gets the total prepended to whatever it already holds, so each call adds
                ' another prefix.
                Form50.Label6.Text = Text5.Text
                Form50.Label8.Text = Form50.Label6.Text & " " & Form50.Label8.Text
                Form50.TopMost = True
                Form50.Show()
                Form50.Activate()

            End If 'ImgOpt2.Visible

        Else

            MsgBox("The sales ticket is empty, there are no products/services entered!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            Text1.Focus()

	End If

    ' Trimmed, case-insensitive "none" means no pole display. Otherwise the display is cleared and
    ' re-centred after every branch, including an empty ticket.
    If LCase(Trim(PolePORT)) = "none" Then

    Else
        Pole_Clear_1()
        Pole_Clear_2()
        Pole_Center_1()
        Pole_Center_2()
    End If

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        ' Moves the button down one pixel for 0.04 s as visual press feedback.
        Button12.Top = Button12.Top + 1
        Pause(0.04)
        Button12.Top = Button12.Top - 1

        ' Both tip-receipt flags are set for the printing below. Only TipReceiptHeader is cleared
        ' at the end, so TipReceiptFooterVar stays True.
        TipReceiptHeader = True
        TipReceiptFooterVar = True

        Dim iu As Single
        Dim ix As Single
        Dim iz As String
        Dim in1 As Short
        Dim in2 As Short
        Dim in3 As Short
        Dim in4 As String
        Dim in5 As Single
        Dim in6 As Single
        Dim in7 As Single
        Dim in8 As Single
        Dim tpadjcol As String

        If DataGridView1.RowCount > 0 Then
            gt = 0
            tx = 0
            tx2 = 0
            in3 = 1

            ReceiptPrintSet()

            ' Both the screen height test and the printer's scale width and height must pass for
            ' the Form6 page layout. If either fails, the receipt goes through PrintDocument3
            ' instead.
            If VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15 >= 975 Then 'CHECK IF LEGAL SIZE
                If SharePrinter.Printer.ScaleWidth >= 11000 And SharePrinter.Printer.ScaleHeight >= 14625 Then 'CHECK IF LEGAL SIZE
                    printing = True
                Else
                    printing = False
                End If
            Else
                printing = False
            End If

            If printing = True Then

                ReceiptPrintSet()

                in2 = DataGridView1.RowCount
                Form6.List1.BeginUpdate()
                Form6.List2.BeginUpdate()
                Form6.List3.BeginUpdate()
                Form6.List7.BeginUpdate()
                Form6.List8.BeginUpdate()
                Dim i As Integer

                i = 0
                QtyTotal = 0
                ' tx, tx2 and gt are recomputed from Text2, Text8 and Text5 on every row, although
                ' their values do not depend on the row.
                Do While i <= DataGridView1.RowCount - 1
                    in1 = CType(DataGridView1.Rows(i).Cells("itemno").Value, Short)
                    in5 = CType(DataGridView1.Rows(i).Cells("price").Value, Single)
                    in6 = CType(DataGridView1.Rows(i).Cells("qty").Value, Single)
                    in4 = CType(DataGridView1.Rows(i).Cells("itemid").Value, String)
                    iz = CType(DataGridView1.Rows(i).Cells("description").Value, String)
                    in7 = CType(DataGridView1.Rows(i).Cells("tax").Value, Single)
                    in8 = CType(DataGridView1.Rows(i).Cells("tax2").Value, Single)

                    i = i + 1
                    tx = FormatNumber(CType(Text2.Text, Single), Decimals1)
                    tx2 = FormatNumber(CType(Text8.Text, Single), Decimals1)
                    gt = FormatNumber(CType(Text5.Text, Single), Decimals1)

                    ' A page holds 21 lines. The 22nd row prints and ends the current page, clears
                    ' the lists, numbers the next page and starts it with that row. For example,
                    ' 45 rows give pages of 21, 21 and 3 lines, with in3 ending at 3.
                    If Form6.List1.Items.Count < 21 Then
                        Form6.List1.Items.Add(CStr(in1))
                        Form6.List2.Items.Add(iz)
                        Form6.List3.Items.Add(in4)
                        Form6.List7.Items.Add(CStr(in6))
                        Form6.List8.Items.Add(FormatNumber(in5, Decimals1))
                    Else
                        in3 = in3 + 1
                        Form6.PrintForm6()
                        SharePrinter.Printer.EndDoc()
                        Form6.List1.Items.Clear()
                        Form6.List2.Items.Clear()
                        Form6.List3.Items.Clear()
                        Form6.List7.Items.Clear()
                        Form6.List8.Items.Clear()
                        ' Only page 2 onward gets a page label here.
                        Form6.Label7.Text = "Page # " & in3
                        Form6.List1.Items.Add(CStr(in1))
                        Form6.List2.Items.Add(iz)
                        Form6.List3.Items.Add(in4)
                        Form6.List7.Items.Add(CStr(in6))
                        Form6.List8.Items.Add(FormatNumber(in5, Decimals1))
                    End If
                Loop

                Form6.List1.EndUpdate()
                Form6.List2.EndUpdate()
                Form6.List3.EndUpdate()
                Form6.List7.EndUpdate()
                Form6.List8.EndUpdate()

                Form6.Label10.Visible = True
                Form6.Label11.Visible = True

                ' The second tax line appears only when a second tax name is configured, meaning
                ' it is not "none".
                If Trim(taxname2) <> "none" Then
                    Form6.Label12.Visible = True
                    Form6.Label12.Text = taxname2 & ": " & sign & " " & FormatNumber(tx2, Decimals1)
                End If

                Form6.Label11.Text = taxname1 & ": " & sign & " " & FormatNumber(tx, Decimals1)
                Form6.Label10.Text = "TOTAL: " & sign & " " & FormatNumber(gt, Decimals1)

                Form6.Label13.Text = "X____________________________"

                Form6.PrintForm6()
                SharePrinter.Printer.EndDoc()
                Form6.Close()

            Else

                ' A numeric ReceiptPrinterData selects an installed printer by index. Anything
                ' else leaves PrintDocument3 on its current printer.
                If IsNumeric(ReceiptPrinterData) Then PrintDocument3.PrinterSettings.PrinterName = PrinterSettings.InstalledPrinters(Val(ReceiptPrinterData))

                Dim pagesetup As New PageSettings
                With pagesetup
                    .Margins.Left = 0
                    .Margins.Right = 0
                    .Margins.Top = 0
                    .Margins.Bottom = 0
                    .Landscape = False
                End With
                PrintDocument3.DefaultPageSettings = pagesetup
                PrintDocument3.Print()

            End If

            tpadjcol = inputbox1("Please enter the TIP amount:", "0.00")

            ' A non-numeric tip entry counts as 0, so no tip item is added.
            If IsNumeric(tpadjcol) Then Tip = CSng(tpadjcol) Else Tip = 0

            If CnclChck = False And Tip > 0 Then

                AddTipInInvoiceAsItem(Tip)

            Else
                ' When no tip is added under MerchantWARE, the user is pointed to
                ' pre-authorization instead.
                If CCProcessing = "MerchantWARE" Then
                    MsgBox("This option is for adding the TIP before charging the card. If you wish to add a TIP later (after charging the customer's card), simply use the function/button 'Pre-Authorization' when charging the card. Later, the tip can be added at any time by using 'Manager's Menu' > 'Post-Authorization'.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Wish to add the TIP later ?")
                End If

            End If

        Else

            MsgBox("The sales ticket is empty, there are no products/services entered!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
            Text1.Focus()

        End If

        TipReceiptHeader = False

    End Sub

    ''' <summary>
    ''' Briefly swaps in the pressed image, then puts LblCom5's caption into Text1 and calls the
    ''' Enter-key path of Text1_KeyPress, so the quick button acts like typing the code and pressing
    ''' Enter. AutoComplete is off during the entry, and it is restored only when
    ''' AutoCompleteSetting is on. The handlers below do the same for their own label.
    ''' </summary>
    Private Sub ImgCom5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom5.Click
        ImgCom5.Visible = False
        ClkImgCom5.Visible = True
        Pause(0.04)
        ImgCom5.Visible = True
        ClkImgCom5.Visible = False
        AutoComplete = False

        Text1.Text = LblCom5.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom6.
    ''' </summary>
    Private Sub ImgCom6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom6.Click
        ImgCom6.Visible = False
        ClkImgCom6.Visible = True
        Pause(0.04)
        ImgCom6.Visible = True
        ClkImgCom6.Visible = False
        AutoComplete = False

        Text1.Text = LblCom6.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom7.
    ''' </summary>
    Private Sub ImgCom7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom7.Click
        ImgCom7.Visible = False
        ClkImgCom7.Visible = True
        Pause(0.04)
        ImgCom7.Visible = True
        ClkImgCom7.Visible = False
        AutoComplete = False

        Text1.Text = LblCom7.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom8.
    ''' </summary>
    Private Sub ImgCom8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom8.Click
        ImgCom8.Visible = False
        ClkImgCom8.Visible = True
        Pause(0.04)
        ImgCom8.Visible = True
        ClkImgCom8.Visible = False
        AutoComplete = False

        Text1.Text = LblCom8.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom10.
    ''' </summary>
    Private Sub ImgCom10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom10.Click
        ImgCom10.Visible = False
        ClkImgCom10.Visible = True
        Pause(0.04)
        ImgCom10.Visible = True
        ClkImgCom10.Visible = False
        AutoComplete = False

        Text1.Text = LblCom10.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom11.
    ''' </summary>
    Private Sub ImgCom11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom11.Click
        ImgCom11.Visible = False
        ClkImgCom11.Visible = True
        Pause(0.04)
        ImgCom11.Visible = True
        ClkImgCom11.Visible = False
        AutoComplete = False

        Text1.Text = LblCom11.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom12.
    ''' </summary>
    Private Sub ImgCom12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom12.Click
        ImgCom12.Visible = False
        ClkImgCom12.Visible = True
        Pause(0.04)
        ImgCom12.Visible = True
        ClkImgCom12.Visible = False
        AutoComplete = False

        Text1.Text = LblCom12.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom14.
    ''' </summary>
    Private Sub ImgCom14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom14.Click
        ImgCom14.Visible = False
        ClkImgCom14.Visible = True
        Pause(0.04)
        ImgCom14.Visible = True
        ClkImgCom14.Visible = False
        AutoComplete = False

        Text1.Text = LblCom14.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom15.
    ''' </summary>
    Private Sub ImgCom15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom15.Click
        ImgCom15.Visible = False
        ClkImgCom15.Visible = True
        Pause(0.04)
        ImgCom15.Visible = True
        ClkImgCom15.Visible = False
        AutoComplete = False

        Text1.Text = LblCom15.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom16.
    ''' </summary>
    Private Sub ImgCom16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom16.Click
        ImgCom16.Visible = False
        ClkImgCom16.Visible = True
        Pause(0.04)
        ImgCom16.Visible = True
        ClkImgCom16.Visible = False
        AutoComplete = False

        Text1.Text = LblCom16.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Same as ImgCom5_Click, using LblCom17.
    ''' </summary>
    Private Sub ImgCom17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgCom17.Click
        ImgCom17.Visible = False
        ClkImgCom17.Visible = True
        Pause(0.04)
        ImgCom17.Visible = True
        ClkImgCom17.Visible = False
        AutoComplete = False

        Text1.Text = LblCom17.Text
        Text1.Focus()
        Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(Microsoft.VisualBasic.ChrW(13)))
        If AutoCompleteSetting = True Then AutoComplete = True
    End Sub

    ''' <summary>
    ''' Access is granted for an Employee row matching LogIn with pass11 true, or when LogIn equals
    ''' the setup row's managerpass; on success Form12 is shown. result is cleared first because it
    ''' is shared with the other handlers.
    ''' </summary>
    Public Sub btr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btr.Click
        OpenEmployee()
        result = False

        Dim cnsqlemp As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmdemp As SQLiteCommand = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", cnsqlemp)
        cmdemp.Parameters.AddWithValue("@LogIn", LogIn)
        cmdemp.Parameters.AddWithValue("@pass", True)
        cnsqlemp.Open()
        Dim readeremp As SQLiteDataReader = cmdemp.ExecuteReader()
        Dim dtemp As DataTable = New DataTable(TableString)
        dtemp.Load(readeremp)
        BindingSource1.DataSource = dtemp
        Dim lCurrentRowemp As DataRowView = BindingSource1.Current

        If BindingSource1.Count > 0 Then
            result = True
        End If

        readeremp.Close()
        cnsqlemp.Close()

        OpenSetupNT()

        cnsqlemp = New SQLiteConnection(SQLConnectionString)
        cmdemp = New SQLiteCommand(SqlCommandString, cnsqlemp)
        cnsqlemp.Open()
        readeremp = cmdemp.ExecuteReader()
        dtemp = New DataTable(TableString)
        dtemp.Load(readeremp)
        BindingSource1.DataSource = dtemp
        lCurrentRowemp = BindingSource1.Current
        ' The setup query must return a row; otherwise Current is Nothing and this read fails.
        If lCurrentRowemp.Row("managerpass") = LogIn Then
            result = True
        End If


        readeremp.Close()
        cnsqlemp.Close()

        If result = True Then

            Form12.Show()
            Form12.Activate()

        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")

        End If

    End Sub

    ''' <summary>
    ''' Opens Form21 without any permission check.
    ''' </summary>
    Public Sub ci_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ci.Click
        Form21.Show()
        Form21.Activate()
    End Sub

    ''' <summary>
    ''' A sub-menu button is shown only when its caption is not "none"; Button17 goes through
    ''' ClickSubMenuButton17. Button15 and Button16 appear only when at least one option is shown.
    ''' </summary>
    Private Sub ShowSubMenuButtons()
        Dim HaveOption As Boolean

        If Button17.Text <> "none" Then
            ClickSubMenuButton17()
            HaveOption = True
        End If

        If Button18.Text <> "none" Then
            ShowSubMenuButton18()
            HaveOption = True
        End If

        If Button19.Text <> "none" Then
            ShowSubMenuButton19()
            HaveOption = True
        End If

        If Button20.Text <> "none" Then
            ShowSubMenuButton20()
            HaveOption = True
        End If

        If Button21.Text <> "none" Then
            ShowSubMenuButton21()
            HaveOption = True
        End If

        If Button22.Text <> "none" Then
            ShowSubMenuButton22()
            HaveOption = True
        End If

        If Button23.Text <> "none" Then
            ShowSubMenuButton23()
            HaveOption = True
        End If

        If Button24.Text <> "none" Then
            ShowSubMenuButton24()
            HaveOption = True
        End If

        If HaveOption = True Then
            Button16.Visible = True
            Button15.Visible = True
        End If

    End Sub


End Class
