Imports System.IO.Ports 'Must be imported to use serial port   
Imports System.Management
Imports System.Data
Imports cipeinet
Imports System.Drawing.Printing
Imports System.Data.SQLite
Imports Newtonsoft.Json
Imports System.Data.SqlServerCe
Imports VB = Microsoft.VisualBasic
Imports System.Xml.XPath
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Partial Friend Class Form54
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each printer-kind choice is drawn as a pair of pictures at the same spot, and whichever of
    ''' the pair is visible shows the state. Clicking the unselected picture for the "No Printer"
    ''' row selects that row and turns off the receipt-printer and invoice/form-printer rows, so
    ''' exactly one of ImgOpt1, ImgOpt2 and ImgOpt7 stays visible. Button18_Click and Form54_Load
    ''' read and set the choice only through these Visible flags.
    ''' </summary>
    Private Sub ImgUnOpt7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt7.Click
        ImgOpt7.Visible = True
        ImgUnOpt7.Visible = False

        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True

        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True

    End Sub

    ''' <summary>
    ''' Selects the "No Cash Drawer" row and deselects "Use a Cash Drawer". It disables every drawer
    ''' input and zeroes the five code boxes, so leftover digits can't be saved with a disabled
    ''' drawer. Form54_Load and Button17_Click call it directly to apply the no-drawer state.
    ''' </summary>
    Private Sub ImgUnOpt22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt22.Click

        ImgOpt22.Visible = True
        ImgUnOpt22.Visible = False

        ImgOpt23.Visible = False
        ImgUnOpt23.Visible = True


        Label19.Enabled = False
        Label23.Enabled = False   'control text box info
        Text20.Enabled = False
        Text21.Enabled = False
        Text22.Enabled = False
        Text23.Enabled = False
        Text24.Enabled = False
        Combo8.Enabled = False

        Text20.Text = "0"
        Text21.Text = "0"
        Text22.Text = "0"
        Text23.Text = "0"
        Text24.Text = "0"

    End Sub

    ''' <summary>
    ''' Selects "Use a Cash Drawer" and enables the drawer printer list and the five code boxes.
    ''' Unlike the no-drawer handler, it keeps whatever digits the boxes already hold, so loaded or
    ''' typed codes survive toggling back.
    ''' </summary>
    Private Sub ImgUnOpt23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt23.Click

        ImgOpt23.Visible = True
        ImgUnOpt23.Visible = False

        ImgOpt22.Visible = False
        ImgUnOpt22.Visible = True


        Label19.Enabled = True
        Label23.Enabled = True   'control text box info
        Text20.Enabled = True
        Text21.Enabled = True
        Text22.Enabled = True
        Text23.Enabled = True
        Text24.Enabled = True
        Combo8.Enabled = True

    End Sub

    ''' <summary>
    ''' Selects the receipt-printer row and clears the other two rows of the same group.
    ''' Button18_Click saves this state as Printer = False and printeroff = False.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False

        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True

        ImgOpt7.Visible = False
        ImgUnOpt7.Visible = True
    End Sub

    ''' <summary>
    ''' Selects the invoice/form-printer row. It is the only state that reaches the final Else in
    ''' Button18_Click, which saves Printer = True and printeroff = False.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click

        ImgOpt2.Visible = True
        ImgUnOpt2.Visible = False

        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True

        ImgOpt7.Visible = False
        ImgUnOpt7.Visible = True
    End Sub

    ''' <summary>
    ''' The one-pixel drop and rise around a short Pause makes the flat image button look pressed.
    ''' This is the same pattern used by the other buttons on this form.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click

        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        ' Nothing is saved here. Leaving through this button drops any unsubmitted changes and
        ' returns to Form1.
        Me.Close()
        Form1.Show()
        Form1.Activate()

    End Sub

    ''' <summary>
    ''' Writes every setting on the screen to the settings table, then restarts the application.
    ''' None of the UPDATE statements has a WHERE clause, so each value goes to every row of
    ''' TableString. The load code reads only the current (first) row back.
    ''' </summary>
    Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Dim errmsg As String = "Select a printer"
        Dim i As Short
        Dim SQLconn As SQLiteConnection
        Dim SQLcmd As SQLiteCommand
        Dim dr As SQLiteDataReader
        Dim dt As DataTable
        Dim rowView As DataRowView


        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1

        ' SQLConnectionString, SqlCommandString and TableString are not set on this form.
        ' OpenSetup is called before they are used, and the same sequence appears in Form54_Load.
        OpenSetup()
        SQLconn = New SQLiteConnection(SQLConnectionString)
        SQLcmd = New SQLiteCommand(SqlCommandString, SQLconn)
        SQLconn.Open()
        dr = SQLcmd.ExecuteReader()
        dt = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        rowView = BindingSource1.Current

        'Receipt Printer
        If Not Combo5.Text = "none" And Not Combo5.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                ' Printers are stored by their position in the Printers collection, not by name.
                ' The combo lists are sorted and come from InstalledPrinters, so a combo index is
                ' not used; the name is matched instead. If no DeviceName matches, including an
                ' empty combo, no UPDATE runs and the old stored value stays. Errors for a single
                ' index are swallowed and the loop moves on.
                Try
                    If Printers.Item(i).DeviceName = Combo5.Text Then
                        Dim cmd8 As New SQLiteCommand("UPDATE " & TableString & " SET ReceiptPrinter = @ReceiptPrinter", SQLconn)
                        cmd8.Parameters.AddWithValue("@ReceiptPrinter", i)
                        cmd8.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
        Else
            ' "Select a printer" is handled like "none", so the restore-defaults text clears this
            ' printer to the string "none".
            Dim cmd8 As New SQLiteCommand("UPDATE " & TableString & " SET ReceiptPrinter = @ReceiptPrinter", SQLconn)
            cmd8.Parameters.AddWithValue("@ReceiptPrinter", "none")
            cmd8.ExecuteNonQuery()
        End If

        'Reports Printer
        If Not Combo4.Text = "none" And Not Combo4.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                Try
                    If Printers.Item(i).DeviceName = Combo4.Text Then
                        Dim cmd10 As New SQLiteCommand("UPDATE " & TableString & " SET ReportsPrinter = @ReportsPrinter", SQLconn)
                        cmd10.Parameters.AddWithValue("@ReportsPrinter", i)
                        cmd10.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
        Else
            Dim cmd10 As New SQLiteCommand("UPDATE " & TableString & " SET ReportsPrinter = @ReportsPrinter", SQLconn)
            cmd10.Parameters.AddWithValue("@ReportsPrinter", "none")
            cmd10.ExecuteNonQuery()

        End If

        'Barcodes Printer
        If Not Combo3.Text = "none" And Not Combo3.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                Try
                    If Printers.Item(i).DeviceName = Combo3.Text Then
                        Dim cmd11 As New SQLiteCommand("UPDATE " & TableString & " SET BarcodePrinter = @BarcodePrinter", SQLconn)
                        cmd11.Parameters.AddWithValue("@BarcodePrinter", i)
                        cmd11.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
        Else
            Dim cmd11 As New SQLiteCommand("UPDATE " & TableString & " SET BarcodePrinter = @BarcodePrinter", SQLconn)
            cmd11.Parameters.AddWithValue("@BarcodePrinter", "none")
            cmd11.ExecuteNonQuery()
        End If

        'Bar Printer
        If Not Combo7.Text = "none" And Not Combo7.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                Try
                    If Printers.Item(i).DeviceName = Combo7.Text Then
                        Dim cmd12 As New SQLiteCommand("UPDATE " & TableString & " SET BarPrinter = @BarPrinter", SQLconn)
                        cmd12.Parameters.AddWithValue("@BarPrinter", i)
                        cmd12.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
        Else
            Dim cmd12 As New SQLiteCommand("UPDATE " & TableString & " SET BarPrinter = @BarPrinter", SQLconn)
            cmd12.Parameters.AddWithValue("@BarPrinter", "none")
            cmd12.ExecuteNonQuery()

        End If


        'Kitchen Printer         
        If Not Combo6.Text = "none" And Not Combo6.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                Try
                    If Printers.Item(i).DeviceName = Combo6.Text Then
                        Dim cmd13 As New SQLiteCommand("UPDATE " & TableString & " SET KitchenPrinter = @KitchenPrinter", SQLconn)
                        cmd13.Parameters.AddWithValue("@KitchenPrinter", i)
                        cmd13.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
        Else
            Dim cmd13 As New SQLiteCommand("UPDATE " & TableString & " SET KitchenPrinter = @KitchenPrinter", SQLconn)
            cmd13.Parameters.AddWithValue("@KitchenPrinter", "none")
            cmd13.ExecuteNonQuery()

        End If

        ' The drawer printer is stored by its DeviceName rather than by index. Form54_Load puts
        ' the stored Drawer value straight back into Combo8.Text.
        If Not Combo8.Text = "none" And Not Combo8.Text = "Select a printer" Then
            'see if printer exists (if we pick it from the combo list, it will just get picked up below
            For i = 0 To Printers.Count - 1
                Try
                    If Printers.Item(i).DeviceName = Combo8.Text Then
                        Dim cmd15 As New SQLiteCommand("UPDATE " & TableString & " SET Drawer = @Drawer", SQLconn)
                        cmd15.Parameters.AddWithValue("@Drawer", Printers.Item(i).DeviceName)
                        cmd15.ExecuteNonQuery()
                        Exit For
                    End If
                Catch ex As Exception
                End Try
            Next i
            ' Any code box that is not numeric after trimming is reset to "0" before saving. The
            ' box itself also shows the reset value.
            If Not (IsNumeric(Trim(Text20.Text))) Then
                Text20.Text = "0"
            End If

            If Not (IsNumeric(Trim(Text21.Text))) Then
                Text21.Text = "0"
            End If


            If Not (IsNumeric(Trim(Text22.Text))) Then
                Text22.Text = "0"
            End If

            If Not (IsNumeric(Trim(Text23.Text))) Then
                Text23.Text = "0"
            End If

            If Not (IsNumeric(Trim(Text24.Text))) Then
                Text24.Text = "0"
            End If

            ' The code is saved as "dec" followed by the five trimmed box values joined with ";".
            ' For example, boxes 1, 2, 3, 4, 5 give "dec1;2;3;4;5", which is the form Form54_Load
            ' splits back apart. The code is written whenever a drawer printer is chosen, even if
            ' the no-drawer option is selected below.
            Dim cmd16 As New SQLiteCommand("UPDATE " & TableString & " SET cashdrawerstring = @cashdrawerstring", SQLconn)
            cmd16.Parameters.AddWithValue("@cashdrawerstring", "dec" & Trim(Text20.Text) & ";" & Trim(Text21.Text) & ";" & Trim(Text22.Text) & ";" & Trim(Text23.Text) & ";" & Trim(Text24.Text))
            cmd16.ExecuteNonQuery()

        Else
            'option is for cash drawer, but no drawer combo choosen
            Dim cmd15 As New SQLiteCommand("UPDATE " & TableString & " SET Drawer = @Drawer", SQLconn)
            ' Drawer becomes "none", but cashdrawerstring is left as it was.
            cmd15.Parameters.AddWithValue("@Drawer", "none")
            cmd15.ExecuteNonQuery()

        End If

        ' This runs after the Combo8 block on purpose. When the no-drawer option is selected,
        ' Drawer ends up "none" even if a drawer printer was matched and written just above.
        If ImgOpt22.Visible = True Then
            'no cash drawer
            Dim cmd15 As New SQLiteCommand("UPDATE " & TableString & " SET Drawer = @Drawer", SQLconn)
            cmd15.Parameters.AddWithValue("@Drawer", "none")
            cmd15.ExecuteNonQuery()
        End If

        ' The three printer-kind options map to two flags. No printer sets only printeroff = True
        ' and leaves Printer unchanged. Receipt sets Printer = False, invoice/form sets Printer =
        ' True, and both of these set printeroff = False. Form54_Load reverses this mapping by
        ' checking printeroff first, then Printer.
        If ImgOpt7.Visible = True Then
            'no printer
            Dim cmd14 As New SQLiteCommand("UPDATE " & TableString & " SET printeroff = @printeroff", SQLconn)
            cmd14.Parameters.AddWithValue("@printeroff", True)
            cmd14.ExecuteNonQuery()
        ElseIf ImgOpt1.Visible = True Then
            Dim cmd14 As New SQLiteCommand("UPDATE " & TableString & " SET Printer = @Printer, printeroff = @printeroff", SQLconn)
            cmd14.Parameters.AddWithValue("@Printer", False)
            cmd14.Parameters.AddWithValue("@printeroff", False)
            cmd14.ExecuteNonQuery()
        Else
            Dim cmd14 As New SQLiteCommand("UPDATE " & TableString & " SET Printer = @Printer, printeroff = @printeroff", SQLconn)
            cmd14.Parameters.AddWithValue("@Printer", True)
            cmd14.Parameters.AddWithValue("@printeroff", False)
            cmd14.ExecuteNonQuery()
        End If

        ' The trimmed text is saved as it is typed, so "0" and any other number pass. If the value
        ' is not numeric, the stored barcode length stays unchanged, and the message is the only
        ' effect.
        If IsNumeric(Trim(Text1.Text)) Then
            Dim cmd17 As New SQLiteCommand("UPDATE " & TableString & " SET barcode = @barcode", SQLconn)
            cmd17.Parameters.AddWithValue("@barcode", Trim(Text1.Text))
            cmd17.ExecuteNonQuery()
        Else
            MsgBox("Barcode Length info not updated, please next time make sure you enter a numeric value.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Critical, "Error")
        End If

        ' A blank or "none" port, in any letter case, is stored as "none". Any other port is
        ' upper-cased and trimmed, then written both to the table and to the shared PolePORT
        ' variable.
        If Not LCase(Trim(Combo2.Text)) = "none" And Not Trim(Combo2.Text) = "" Then


            Dim cmd23 As New SQLiteCommand("UPDATE " & TableString & " SET PolePORT = @PolePORT", SQLconn)


            cmd23.Parameters.AddWithValue("@PolePORT", UCase(Trim(Combo2.Text)))
            cmd23.ExecuteNonQuery()
            PolePORT = UCase(Trim(Combo2.Text))
        Else
            Dim cmd23 As New SQLiteCommand("UPDATE " & TableString & " SET PolePORT = @PolePORT", SQLconn)
            cmd23.Parameters.AddWithValue("@PolePORT", "none")
            cmd23.ExecuteNonQuery()
            PolePORT = "none"
        End If
        ' The characters-per-line value is saved exactly as typed and copied to PoleChars. It is
        ' saved even when the pole display port is "none".
        Dim cmd22 As New SQLiteCommand("UPDATE " & TableString & " SET PoleChars = @PoleChars", SQLconn)
        cmd22.Parameters.AddWithValue("@PoleChars", Text13.Text)
        cmd22.ExecuteNonQuery()
        PoleChars = Text13.Text

        ' The scale port follows the same rules as the pole display port: "none" or blank becomes
        ' "none", otherwise the value is upper-cased and trimmed. It also updates the shared
        ' ScalePORT variable.
        If Not LCase(Trim(Combo1.Text)) = "none" And Not Trim(Combo1.Text) = "" Then


            Dim cmd21 As New SQLiteCommand("UPDATE " & TableString & " SET ScalePORT = @ScalePORT", SQLconn)


            cmd21.Parameters.AddWithValue("@ScalePORT", UCase(Trim(Combo1.Text)))
            cmd21.ExecuteNonQuery()
            ScalePORT = UCase(Trim(Combo1.Text))
        Else
            Dim cmd21 As New SQLiteCommand("UPDATE " & TableString & " SET ScalePORT = @ScalePORT", SQLconn)
            cmd21.Parameters.AddWithValue("@ScalePORT", "none")
            cmd21.ExecuteNonQuery()
            ScalePORT = "none"
        End If
        dr.Close()
        SQLconn.Close()
        ' Form1.Button7_Click runs after the message and before the restart. Application.Restart
        ' then relaunches the program, and the new settings take effect when it reads the table
        ' again.
        MsgBox("Info updated succesfully!" & vbLf & "The software will restart now, in order for this change(s) to take effect.", MsgBoxStyle.OkOnly Or MsgBoxStyle.Information, "Information")
        Form1.Button7_Click(Nothing, New System.EventArgs)
        Application.Restart()
    End Sub


    ''' <summary>
    ''' Only resets the controls on screen. Nothing is written until Submit Changes is pressed, so
    ''' leaving through Main Menu keeps the stored settings.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1

        ImgUnOpt22_Click(ImgUnOpt22, New EventArgs())
        Label19.Enabled = False
        Label23.Enabled = False   'control text box info
        Text20.Enabled = False
        Text21.Enabled = False
        Text22.Enabled = False
        Text23.Enabled = False
        Text24.Enabled = False
        Combo8.Enabled = False

        ' Defaults are the receipt-printer option and no cash drawer. ImgUnOpt22_Click also zeroes
        ' the drawer code boxes.
        ImgUnOpt1_Click(ImgUnOpt1, New EventArgs())
        ImgUnOpt22_Click(ImgUnOpt22, New EventArgs())

        ' The barcode default here is 13. Form54_Load instead falls back to 12 when the stored
        ' value is not numeric.
        Text1.Text = "13"
        Text20.Text = "0"
        Text21.Text = "0"
        Text22.Text = "0"
        Text23.Text = "0"
        Text24.Text = "0"
        Text13.Text = "20"

        Combo2.Text = "none"
        Combo1.Text = "none"
        ' None of the combo lists holds a "Select a printer" entry. Button18_Click treats this
        ' text like "none" when saving.
        Combo5.Text = "Select a printer"
        Combo4.Text = "Select a printer"
        Combo3.Text = "Select a printer"
        Combo7.Text = "Select a printer"
        Combo6.Text = "Select a printer"
        Combo8.Text = "Select a printer"

    End Sub

    ''' <summary>
    ''' Fills the lists first and then selects stored values, because the selections depend on
    ''' matching list entries. Serial ports feed the scale and pole-display lists. Installed
    ''' printers feed the five task lists and the drawer list. Every list except Combo8 gets a
    ''' leading "none" entry. BeginUpdate and EndUpdate group the additions so each list redraws
    ''' once.
    ''' </summary>
    Private Sub Form54_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SQLconn As SQLiteConnection
        Dim SQLcmd As SQLiteCommand
        Dim dr As SQLiteDataReader
        Dim dt As DataTable
        Dim iForm As Short
        Dim deviceName As String
        Dim rowView As DataRowView
        Dim counter As Short

        CenterForm(Me)
        Dim i As Short = 0
        Dim fieldIndex As Short = 0
        Dim SerialEnd As Short
        Dim x As String
        Dim Arr() As String        'List of used ports by port probing
        Dim myPrinter As String
        SerialEnd = -1
        counter = 0
        Combo1.BeginUpdate()
        Combo2.BeginUpdate()
        Combo3.BeginUpdate()
        Combo4.BeginUpdate()
        Combo5.BeginUpdate()
        Combo6.BeginUpdate()
        Combo7.BeginUpdate()
        Combo8.BeginUpdate()
        Combo1.Items.Add("none")
        Combo2.Items.Add("none")
        Combo3.Items.Add("none")
        Combo4.Items.Add("none")
        Combo5.Items.Add("none")
        Combo6.Items.Add("none")
        Combo7.Items.Add("none")

        Arr = SerialPort.GetPortNames()

        'This code is the code that is used to find what available serial ports exist
        For Each s As String In Arr
            Combo1.Items.Add(s)
            Combo2.Items.Add(s)
        Next s

        For Each myPrinter In System.Drawing.Printing.PrinterSettings.InstalledPrinters
            Combo3.Items.Add(myPrinter)
            Combo4.Items.Add(myPrinter)
            Combo5.Items.Add(myPrinter)
            Combo6.Items.Add(myPrinter)
            Combo7.Items.Add(myPrinter)
            Combo8.Items.Add(myPrinter)
            counter = counter + 1
        Next
        Combo1.EndUpdate()
        Combo2.EndUpdate()
        Combo3.EndUpdate()
        Combo4.EndUpdate()
        Combo5.EndUpdate()
        Combo6.EndUpdate()
        Combo7.EndUpdate()
        Combo8.EndUpdate()

        ' Opens the settings table the same way Button18_Click does. The first row in the
        ' BindingSource supplies every value shown on the form.
        OpenSetup()
        SQLconn = New SQLiteConnection(SQLConnectionString)
        SQLcmd = New SQLiteCommand(SqlCommandString, SQLconn)
        SQLconn.Open()
        dr = SQLcmd.ExecuteReader()
        dt = New DataTable(TableString)
        dt.Load(dr)
        BindingSource1.DataSource = dt
        rowView = BindingSource1.Current

        ' PoleChars is loaded only when a pole display port is set. Otherwise Text13 keeps its
        ' default of 20.
        If Not Trim(LCase(rowView.Row("PolePORT"))) = "none" Then
            Combo2.Text = rowView.Row("PolePORT")
            Text13.Text = rowView.Row("PoleChars")
        End If
        If Not Trim(LCase(rowView.Row("ScalePORT"))) = "none" Then
            Combo1.Text = rowView.Row("ScalePORT")
        End If

        ' Reverses the flag mapping used when saving. printeroff wins, then Printer = True means
        ' invoice/form, and anything else means receipt printer.
        If rowView.Row("printeroff") Then
            'no printer
            ImgUnOpt7_Click(ImgUnOpt7, New EventArgs())
        ElseIf rowView.Row("Printer") Then
            ImgUnOpt2_Click(ImgUnOpt2, New EventArgs())
        Else
            ImgUnOpt1_Click(ImgUnOpt1, New EventArgs())
        End If

        ' A Drawer of "none" selects the no-drawer option and clears the codes. Any other value is
        ' shown as the drawer printer name, and its code string is parsed below.
        If rowView.Row("drawer") = "none" Then
            'option is no drawer
            Text20.Text = "0"
            Text21.Text = "0"
            Text22.Text = "0"
            Text23.Text = "0"
            Text24.Text = "0"
            ImgUnOpt22_Click(ImgUnOpt22, New EventArgs())
            Label19.Enabled = False
            Label23.Enabled = False   'control text box info
            Text20.Enabled = False
            Text21.Enabled = False
            Text22.Enabled = False
            Text23.Enabled = False
            Text24.Enabled = False
            Combo8.Enabled = False

        Else
            'option is for cash drawer
            ImgUnOpt23_Click(ImgUnOpt23, New EventArgs())
            Label19.Enabled = True
            Label23.Enabled = True   'control text box info
            Text20.Enabled = True
            Text21.Enabled = True
            Text22.Enabled = True
            Text23.Enabled = True
            Text24.Enabled = True
            Combo8.Enabled = True
            Combo8.Text = rowView.Row("drawer")
            ' Only "none" or a string starting with "dec" changes the boxes. Any other stored
            ' value leaves the boxes with whatever they held before.
            If rowView.Row("cashdrawerstring") = "none" Then
                Text20.Text = "0"
                Text21.Text = "0"
                Text22.Text = "0"
                Text23.Text = "0"
                Text24.Text = "0"
            ElseIf VB.Left(rowView.Row("cashdrawerstring"), 3) = "dec" Then
                c1(0) = ""
                c1(1) = ""
                c1(2) = ""
                c1(3) = ""
                c1(4) = ""

                ' Parsing starts at the fourth character to skip "dec". Each ";" moves to the next
                ' c1 slot, and every other character is appended to the current slot. For example,
                ' "dec1;2;3;4;5" gives c1 values "1" to "5". fieldIndex starts at 0 because it is
                ' a local variable set at the top of this handler.
                For i = 4 To Len(rowView.Row("cashdrawerstring"))
                    If Mid(rowView.Row("cashdrawerstring"), i, 1) = ";" Then
                        fieldIndex = fieldIndex + 1
                    Else
                        c1(fieldIndex) = c1(fieldIndex) & Mid(rowView.Row("cashdrawerstring"), i, 1)
                    End If
                Next i

                Text20.Text = c1(0)
                Text21.Text = c1(1)
                Text22.Text = c1(2)
                Text23.Text = c1(3)
                Text24.Text = c1(4)

            End If

        End If

        ' A non-numeric stored length is replaced only in the in-memory row, so the form shows 12.
        ' The table itself is not changed unless the user submits.
        If Not IsNumeric(Trim(rowView.Row("barcode"))) Then
            rowView.Row("barcode") = "12"
        End If

        Text1.Text = rowView.Row("barcode")
        ' The stored value is a position in the Printers collection. It is turned back into a name
        ' by its index, so it shows the same printer only while the collection order is unchanged.
        ' If the index is beyond Printers.Count - 1, nothing matches and the combo keeps its
        ' initial selection.
        If rowView.Row("ReceiptPrinter") <> "none" Then
            'apply printer
            For iForm = 0 To (Printers.Count - 1)
                If iForm = rowView.Row("ReceiptPrinter") Then
                    Combo5.Text = Printers.Item(iForm).DeviceName
                    Exit For
                End If
            Next iForm
        End If

        If rowView.Row("ReportsPrinter") <> "none" Then
            'apply printer
            For iForm = 0 To (Printers.Count - 1)
                If iForm = rowView.Row("ReportsPrinter") Then
                    Combo4.Text = Printers.Item(iForm).DeviceName
                    Exit For
                End If
            Next iForm
        End If
        If rowView.Row("BarcodePrinter") <> "none" Then
            'apply printer
            For iForm = 0 To (Printers.Count - 1)
                If iForm = rowView.Row("BarcodePrinter") Then
                    Combo3.Text = Printers.Item(iForm).DeviceName
                    Exit For
                End If
            Next iForm
        End If

        If rowView.Row("BarPrinter") <> "none" Then
            'apply printer
            For iForm = 0 To (Printers.Count - 1)
                If iForm = rowView.Row("BarPrinter") Then
                    Combo7.Text = Printers.Item(iForm).DeviceName
                    Exit For
                End If
            Next iForm
        End If

        If rowView.Row("KitchenPrinter") <> "none" Then
            'apply printer
            For iForm = 0 To (Printers.Count - 1)
                If iForm = rowView.Row("KitchenPrinter") Then
                    Combo6.Text = Printers.Item(iForm).DeviceName
                    Exit For
                End If
            Next iForm
        End If
        dr.Close()
        SQLconn.Close()
    End Sub

    ''' <summary>
    ''' Process.Start with a web address opens it in the default browser.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        Process.Start("https://vendor.example/pos-hardware")
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        System.Diagnostics.Process.Start("https://vendor.example/cash-drawer-codes")
    End Sub

    ''' <summary>
    ''' Only shows a message. The printer lists are filled from the printers Windows reports, so a
    ''' printer missing from Windows cannot be chosen here.
    ''' </summary>
    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        MsgBox("Our software is a 100% Windows software. It only works with properly installed Windows compatible devices. If your printer doesn't show up on the drop-down menu of available printers, this means Windows does not recognize/see this printer and that means the Windows drivers have not been installed for this printer. You need to install the printer in Windows with its original and recommended manufacturer's Windows drivers and then the printer will show up in the drop-down menu for printer choices in our software.", MsgBoxStyle.Information, "Printer not on the list")
    End Sub
End Class
