' Handles a few small form events, sets the look of sub-menu buttons and quick-button groups, and
' drives two serial devices: a weight scale on SerialPort2 and a pole display on SerialPort1. The
' Set_ methods only store the port name and line settings. Each read or write method sets or uses
' those settings, opens its port, does one exchange and closes it again. The pole text methods pad
' or cut their strings to PoleChars before writing, and each one begins with the same bytes as one
' of the two clear methods. In the methods that have an On Error handler, a serial failure shows a
' message, sets that device's choice on Form54 to "none", runs Form54.Button18_Click and ends the
' program.
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlTypes
Imports Excel = Microsoft.Office.Interop.Excel
Imports cipeinet
Imports System.ComponentModel
Imports System.Math
Imports System.Drawing
Imports System.Windows.Forms
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.SqlClient.SqlConnection
Imports System.Data.SqlClient.SqlCommand
Imports System.Data.SqlClient.SqlDataReader
Imports System.Data.DataTable
Imports RM.Database
Imports System.Net.Mail
Imports System.Drawing.Printing
Imports System.Data.SQLite
Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "small ids"
    ''' <summary>
    ''' Double-clicking Text7 fills it with a scale reading, but only when ScalePORT, trimmed and
    ''' lower-cased, is not "none".
    ''' </summary>
    Private Sub Text7_DoubleClick(sender As Object, e As EventArgs) Handles Text7.DoubleClick
        If LCase(Trim(ScalePORT)) <> "none" Then
            Call Scale_Read_Weight()
        End If
    End Sub
    ''' <summary>
    ''' Opens the cash drawer for an allowed user. LogIn passes if it matches EmpPass on an Employee
    ''' row whose pass9 is True, or if it equals managerpass in the first setup row. Either check
    ''' alone sets result. result is not declared in this handler, so its value stays visible after
    ''' the handler returns.
    ''' </summary>
    Sub tor_Click(sender As Object, e As EventArgs) Handles tor.Click
        OpenEmployee()
        ' result is cleared first, so a pass from an earlier call cannot carry over into this one.
        result = False
        Dim connection = New SQLiteConnection(SQLConnectionString)
        ' Both values go in as parameters. pass9 is compared with True, so only employees with
        ' that flag set can pass this check.
        Dim command = New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass9 = @pass", connection)
        command.Parameters.AddWithValue("@LogIn", LogIn)
        command.Parameters.AddWithValue("@pass", True)
        Dim reader As SQLiteDataReader

        connection.Open()
        reader = command.ExecuteReader()

        Dim dat = New DataTable(TableString)
        dat.Load(reader)

        BindingSource1.DataSource = dat
        Dim drv As DataRowView = BindingSource1.Current
        ' Any number of matching rows counts as a pass. Zero rows leaves result False for the
        ' manager check below.
        If BindingSource1.Count > 0 Then
            result = True
        End If
        reader.Close()
        connection.Close()

        ' The setup query below uses the connection string and SqlCommandString as they stand
        ' after OpenSetupNT, so this call must come before the new command is built.
        OpenSetupNT()
        connection = New SQLiteConnection(SQLConnectionString)
        command = New SQLiteCommand(SqlCommandString, connection)


        connection.Open()
        reader = command.ExecuteReader()

        dat = New DataTable(TableString)
        dat.Load(reader)

        BindingSource1.DataSource = dat
        drv = BindingSource1.Current
        ' After binding, Current is the first setup row, so only that row's managerpass is
        ' compared. A match grants access even when the employee check failed.
        If drv.Row("managerpass") = LogIn Then
            result = True
        End If
        reader.Close()
        connection.Close()
        ' The drawer is kicked only when the drawer setting is not exactly "none". A user who
        ' passes while no drawer is set up sees no message at all.
        If result = True Then
            If drawer <> "none" Then
                KickDrawer()
            End If
        Else
            MsgBox("Access Denied!", vbCritical, "Error")
        End If
    End Sub
    ''' <summary>
    ''' Show opens Form63 if it is hidden, and Activate brings it to the front when it is already
    ''' open.
    ''' </summary>
    Sub wwl_Click(sender As Object, e As EventArgs) Handles wwl.Click
        With Form63
            .Show()
            .Activate()
        End With
    End Sub


    ''' <summary>
    ''' Marks a sub-menu button as the selected one, with WhiteSmoke text on PictureBox2's image,
    ''' and records its caption in MainSubMenu. The other ClickSubMenuButton methods do the same for
    ''' their own buttons.
    ''' </summary>
    Private Sub ClickSubMenuButton17()
        Button17.Visible = True
        Button17.ForeColor = Color.WhiteSmoke
        Button17.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button17.Text
    End Sub
    Private Sub ClickSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.WhiteSmoke
        Button24.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button24.Text
    End Sub
    Private Sub ClickSubMenuButton18()
        Button18.Visible = True
        Button18.ForeColor = Color.WhiteSmoke
        Button18.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button18.Text
    End Sub
    Private Sub ClickSubMenuButton20()
        Button20.Visible = True
        Button20.ForeColor = Color.WhiteSmoke
        Button20.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button20.Text
    End Sub
    Private Sub ClickSubMenuButton19()
        Button19.Visible = True
        Button19.ForeColor = Color.WhiteSmoke
        Button19.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button19.Text
    End Sub
    Private Sub ClickSubMenuButton21()
        Button21.Visible = True
        Button21.ForeColor = Color.WhiteSmoke
        Button21.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button21.Text
    End Sub
    Private Sub ClickSubMenuButton22()
        Button22.Visible = True
        Button22.ForeColor = Color.WhiteSmoke
        Button22.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button22.Text
    End Sub
    Private Sub ClickSubMenuButton23()
        Button23.Visible = True
        Button23.ForeColor = Color.WhiteSmoke
        Button23.BackgroundImage = PictureBox2.Image
        MainSubMenu = Button23.Text
    End Sub
    ''' <summary>
    ''' Hides all four controls of quick button 5. The numbered Hide methods below differ only in
    ''' which controls they touch.
    ''' </summary>
    Private Sub HideQuickButton5()
        ImgCom5.Visible = False
        ClkImgCom5.Visible = False
        LblCom5.Visible = False
        PicCom5.Visible = False
    End Sub
    Private Sub HideQuickButton6()

        ImgCom6.Visible = False
        ClkImgCom6.Visible = False
        LblCom6.Visible = False
        PicCom6.Visible = False

    End Sub
    Private Sub HideQuickButton7()

        ImgCom7.Visible = False
        ClkImgCom7.Visible = False
        LblCom7.Visible = False
        PicCom7.Visible = False

    End Sub
    Private Sub HideQuickButton8()

        ImgCom8.Visible = False
        ClkImgCom8.Visible = False
        LblCom8.Visible = False
        PicCom8.Visible = False
    End Sub
    Private Sub HideQuickButton10()

        ImgCom10.Visible = False
        ClkImgCom10.Visible = False
        LblCom10.Visible = False
        PicCom10.Visible = False
    End Sub
    Private Sub HideQuickbutton11()
        ImgCom11.Visible = False
        ClkImgCom11.Visible = False
        LblCom11.Visible = False
        PicCom11.Visible = False
    End Sub
    Private Sub HideQuickbutton12()
        ImgCom12.Visible = False
        ClkImgCom12.Visible = False
        LblCom12.Visible = False
        PicCom12.Visible = False
    End Sub
    Private Sub HideQuickbutton14()
        ImgCom14.Visible = False
        ClkImgCom14.Visible = False
        LblCom14.Visible = False
        PicCom14.Visible = False
    End Sub
    Private Sub HideQuickbutton15()
        ImgCom15.Visible = False
        ClkImgCom15.Visible = False
        LblCom15.Visible = False
        PicCom15.Visible = False
    End Sub
    Private Sub HideQuickbutton16()
        ImgCom16.Visible = False
        ClkImgCom16.Visible = False
        LblCom16.Visible = False
        PicCom16.Visible = False
    End Sub
    Private Sub HideQuickbutton17()
        ImgCom17.Visible = False
        ClkImgCom17.Visible = False
        LblCom17.Visible = False
        PicCom17.Visible = False
    End Sub
    ''' <summary>
    ''' Puts the button back to White text on PictureBox1's image, hides it and sets its caption to
    ''' "none". ShowSubMenuButton24 restores its visibility and look but not its caption, so the
    ''' caption has to be set separately.
    ''' </summary>
    Private Sub HideSubMenuButton24()
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
        Button24.Visible = False
        Button24.Text = "none"
    End Sub
    Private Sub HideSubMenuButton18()
        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        Button18.Visible = False
        Button18.Text = "none"
    End Sub
    Private Sub HideSubMenuButton17()
        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        Button17.Visible = False
        Button17.Text = "none"
    End Sub

    Private Sub HideSubMenuButton20()
        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image
        Button20.Visible = False
        Button20.Text = "none"
    End Sub
    Private Sub HideSubMenuButton19()
        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image
        Button19.Visible = False
        Button19.Text = "none"
    End Sub
    Private Sub HideSubMenuButton21()
        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image
        Button21.Visible = False
        Button21.Text = "none"
    End Sub
    Private Sub HideSubMenuButton22()
        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image
        Button22.Visible = False
        Button22.Text = "none"
    End Sub
    Private Sub HideSubMenuButton23()
        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image
        Button23.Visible = False
        Button23.Text = "none"
    End Sub
    ''' <summary>
    ''' Shows the image, label and picture of quick button 5 but keeps ClkImgCom5 hidden. The
    ''' numbered Show methods below follow the same pattern.
    ''' </summary>
    Private Sub ShowQuickButton5()
        ImgCom5.Visible = True
        ClkImgCom5.Visible = False
        LblCom5.Visible = True
        PicCom5.Visible = True
    End Sub
    Private Sub ShowQuickButton6()

        ImgCom6.Visible = True
        ClkImgCom6.Visible = False
        LblCom6.Visible = True
        PicCom6.Visible = True

    End Sub
    Private Sub ShowQuickButton7()

        ImgCom7.Visible = True
        ClkImgCom7.Visible = False
        LblCom7.Visible = True
        PicCom7.Visible = True

    End Sub
    Private Sub ShowQuickButton8()

        ImgCom8.Visible = True
        ClkImgCom8.Visible = False
        LblCom8.Visible = True
        PicCom8.Visible = True
    End Sub
    Private Sub ShowQuickButton10()

        ImgCom10.Visible = True
        ClkImgCom10.Visible = False
        LblCom10.Visible = True
        PicCom10.Visible = True
    End Sub
    Private Sub ShowQuickButton11()
        ImgCom11.Visible = True
        ClkImgCom11.Visible = False
        LblCom11.Visible = True
        PicCom11.Visible = True
    End Sub
    Private Sub ShowQuickButton12()
        ImgCom12.Visible = True
        ClkImgCom12.Visible = False
        LblCom12.Visible = True
        PicCom12.Visible = True
    End Sub
    Private Sub ShowQuickButton14()
        ImgCom14.Visible = True
        ClkImgCom14.Visible = False
        LblCom14.Visible = True
        PicCom14.Visible = True
    End Sub
    Private Sub ShowQuickButton15()
        ImgCom15.Visible = True
        ClkImgCom15.Visible = False
        LblCom15.Visible = True
        PicCom15.Visible = True
    End Sub
    Private Sub ShowQuickButton16()
        ImgCom16.Visible = True
        ClkImgCom16.Visible = False
        LblCom16.Visible = True
        PicCom16.Visible = True
    End Sub
    Private Sub ShowQuickButton17()
        ImgCom17.Visible = True
        ClkImgCom17.Visible = False
        LblCom17.Visible = True
        PicCom17.Visible = True
    End Sub
    ''' <summary>
    ''' Shows the button in its plain look and returns focus to Text1. The caption and MainSubMenu
    ''' are left unchanged.
    ''' </summary>
    Private Sub ShowSubMenuButton24()
        Button24.Visible = True
        Button24.ForeColor = Color.White
        Button24.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub

    Private Sub ShowSubMenuButton18()
        Button18.Visible = True

        Button18.ForeColor = Color.White
        Button18.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton17()
        Button17.Visible = True

        Button17.ForeColor = Color.White
        Button17.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton20()
        Button20.Visible = True

        Button20.ForeColor = Color.White
        Button20.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton19()
        Button19.Visible = True

        Button19.ForeColor = Color.White
        Button19.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton21()
        Button21.Visible = True

        Button21.ForeColor = Color.White
        Button21.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton22()
        Button22.Visible = True

        Button22.ForeColor = Color.White
        Button22.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub
    Private Sub ShowSubMenuButton23()
        Button23.Visible = True

        Button23.ForeColor = Color.White
        Button23.BackgroundImage = PictureBox1.Image
        Text1.Focus()
    End Sub

#End Region

#Region "Scale"
    ''' <summary>
    ''' Stores ScalePORT, 9600 baud, no parity, 8 data bits and one stop bit on SerialPort2 without
    ''' opening the port. Scale_Read_Weight opens the port with whatever settings it holds at that
    ''' time.
    ''' </summary>
    Public Sub Scale_Set_NCI_ECR_Mode()
        On Error GoTo Handler
        With SerialPort2
            .PortName = ScalePORT
            .BaudRate = 9600
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .StopBits = IO.Ports.StopBits.One
        End With
        Exit Sub
Handler:
        ' Err.Number is compared with the string "8002", which VB converts for the comparison.
        ' That number gets the port-not-available text, and every other error gets the general
        ' text with Err.Description.
        If Err.Number = "8002" Then
            MsgBox("The Weight Scale Port, that you've selected is not available on your PC!" & vbNewLine & "This Port will be reset to 'none' and the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem.", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("There was an error in trying to communicate with your Weight Scale!" & vbNewLine & "Our Software's Settings for Weight Scale will be reset to 'none' and" & vbNewLine & "the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error")
        End If
        ' After either message, the scale choice on Form54 becomes "none" and
        ' Form54.Button18_Click runs. End then stops the whole application, so nothing after the
        ' failing call runs.
        With Form54
            .Combo1.Text = "none"
            .Button18_Click(Nothing, New System.EventArgs())
            End
        End With
    End Sub
    ''' <summary>
    ''' Sends "W" plus a carriage return, waits Pause(0.3), then reads once. Only the bytes that
    ''' have arrived by then are used; a reply that comes later is not read here.
    ''' </summary>
    Public Sub Scale_Read_Weight()
        On Error GoTo Handler
        Dim response_String As String, response_String1 As String, NoOfChar As Integer
        Dim responseData() As Byte, Chars As Integer, charact As Byte
        With SerialPort2
            .Open()
            .Write("W" & vbCr)
            Pause(0.3)
            Chars = .BytesToRead
            ' VB array bounds are inclusive, so ReDim to Chars - 1 sizes the buffer to exactly the
            ' number of waiting bytes.
            ReDim responseData(Chars - 1)
            NoOfChar = .Read(responseData, 0, Chars)
            For Each charact In responseData
                response_String = response_String & Chr(charact)
                ' Hex gives one digit for values below 16, so PadLeft makes every byte two
                ' characters. For example, 10 becomes "0A".
                response_String1 = response_String1 & Hex(charact).PadLeft(2, "0")
            Next
            ' Replies of 7 characters or fewer are ignored. A longer reply loses its first
            ' character and keeps the next seven: "A0012.50B" gives "0012.50", CDbl turns it into
            ' 12.5, and "12.5" goes into Text7.
            If Len(response_String) > 7 Then
                response_String = Strings.Right(response_String, Len(response_String) - 1)
                response_String = Strings.Left(response_String, 7)
                ' Assigning the Double back to the String stores its plain form without leading
                ' zeros. A slice that is not a number raises an error that jumps to Handler, which
                ' ends the program.
                response_String = CDbl(response_String)
                ' A reading of zero or less leaves Text7 as it was.
                If response_String > 0 Then
                    Text7.Text = response_String
                End If
            End If
            .Close()
        End With
        Exit Sub
Handler:
        If Err.Number = "8002" Then
            MsgBox("The Weight Scale Port, that you've selected is not available on your PC!" & vbNewLine & "This Port will be reset to 'none' and the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem.", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("There was an error in trying to communicate with your Weight Scale!" & vbNewLine & "Our Software's Settings for Weight Scale will be reset to 'none' and" & vbNewLine & "the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error")
        End If
        With Form54
            .Combo1.Text = "none"
            .Button18_Click(Nothing, New System.EventArgs())
            End
        End With
    End Sub
#End Region

#Region "Pole"
    ''' <summary>
    ''' Applies the same line settings as the scale, but to SerialPort1 with PolePORT. The port is
    ''' not opened here.
    ''' </summary>
    Public Sub Pole_Set_Epson_Mode()
        On Error GoTo Handler
        With SerialPort1
            .PortName = PolePORT
            .BaudRate = 9600
            .Parity = IO.Ports.Parity.None
            .DataBits = 8
            .StopBits = IO.Ports.StopBits.One
        End With
        Exit Sub
Handler:
        If Err.Number = "8002" Then
            MsgBox("The Pole Display Port, that you've selected is not available on your PC!" & vbNewLine & "This Port will be reset to 'none' and the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem.", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("There was an error in trying to communicate with your Pole Display!" & vbNewLine & "Our Software's Settings for Pole Display will be reset to 'none' and" & vbNewLine & "the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error")
        End If
        With Form54
            .Combo2.Text = "none"
            .Button18_Click(Nothing, New System.EventArgs())
            End
        End With
    End Sub
    ''' <summary>
    ''' Writes one fixed control byte. Every pole method sets PortName again before opening, so a
    ''' change to PolePORT takes effect on the next write.
    ''' </summary>
    Public Sub Pole_Clear_All()
        With SerialPort1
            .PortName = PolePORT
            .Open()
            .Write(Chr(12))
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Writes the two-character sequence that also begins every write in Pole_Item_Price_1 and
    ''' Pole_Center_1.
    ''' </summary>
    Public Sub Pole_Clear_1()
        On Error GoTo Handler
        With SerialPort1
            .PortName = PolePORT
            .Open()
            .Write(Chr(11) & Chr(24))
            .Close()
        End With
        Exit Sub
Handler:
        If Err.Number = "8002" Then
            MsgBox("The Pole Display Port, that you've selected is not available on your PC!" & vbNewLine & "This Port will be reset to 'none' and the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem.", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("There was an error in trying to communicate with your Pole Display!" & vbNewLine & "Our Software's Settings for Pole Display will be reset to 'none' and" & vbNewLine & "the software will exit now." & vbNewLine & "You can run the software again, after this, without a problem." & vbNewLine & "Error Details: " & Err.Description, MsgBoxStyle.Critical, "Error")
        End If
        With Form54
            .Combo2.Text = "none"
            .Button18_Click(Nothing, New System.EventArgs())
            End
        End With
    End Sub
    ''' <summary>
    ''' Writes the four-character sequence that also begins every write in Pole_Total_2 and
    ''' Pole_Center_2.
    ''' </summary>
    Public Sub Pole_Clear_2()
        With SerialPort1
            .PortName = PolePORT
            .Open()
            .Write(Chr(31) & Chr(66) & Chr(24) & vbCr)
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Fits DescText and PriceText into one line PoleChars wide, with the price at the right end.
    ''' Lengths are measured on the trimmed text.
    ''' </summary>
    Public Sub Pole_Item_Price_1()
        Dim Item_Price_String3 As String, a As Int16
        With SerialPort1
            .PortName = PolePORT
            .Open()
            ' Too long: the trimmed description is cut so that description, one space and price
            ' fill PoleChars exactly. For example, with PoleChars 20 and price "4.50", a
            ' 19-character description is cut to 15 characters.
            If (Len(Trim(DescText)) + Len(Trim(PriceText)) + 1) > PoleChars Then
                .Write(Chr(11) & Chr(24) & Strings.Left(Trim(DescText), PoleChars - Len(Trim(PriceText)) - 1) & " " & PriceText)
            ElseIf (Len(Trim(DescText)) + Len(Trim(PriceText)) + 1) < PoleChars Then
                For a = 1 To PoleChars - Len(Trim(DescText)) - Len(Trim(PriceText))
                    Item_Price_String3 = Item_Price_String3 + " "
                Next a
                .Write(Chr(11) & Chr(24) & DescText & Item_Price_String3 & PriceText)
            Else
                .Write(Chr(11) & Chr(24) & DescText & " " & PriceText)
            End If
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Uses the same fitting as Pole_Item_Price_1, for TotalText and TotPriceText, written after
    ''' Pole_Clear_2's prefix.
    ''' </summary>
    Public Sub Pole_Total_2()
        Dim Total_String As String, a As Int16
        With SerialPort1
            .PortName = PolePORT
            .Open()
            If (Len(Trim(TotalText)) + Len(Trim(TotPriceText)) + 1) > PoleChars Then
                .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & Strings.Left(Trim(TotalText), PoleChars - Len(Trim(TotPriceText)) - 1) & " " & TotPriceText)
            ElseIf (Len(Trim(TotalText)) + Len(Trim(TotPriceText)) + 1) < PoleChars Then
                For a = 1 To PoleChars - Len(Trim(TotalText)) - Len(Trim(TotPriceText))
                    Total_String = Total_String + " "
                Next a
                .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & TotalText & Total_String & TotPriceText)
            Else
                .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & TotalText & " " & TotPriceText)
            End If
            .Close()
        End With
    End Sub
    ''' <summary>
    ''' Writes the fixed text "Welcome to:", but only when label1 holds non-blank text. With a blank
    ''' label, neither centre method writes to the display.
    ''' </summary>
    Public Sub Pole_Center_1()
        Dim Center_String As String, Center_String1 As String, a As Int16
        If Trim(label1.Text) <> "" Then
            Center_String = ("Welcome to:")
            With SerialPort1
                .PortName = PolePORT
                .Open()
                If Len(Trim(Center_String)) > PoleChars Then
                    .Write(Chr(11) & Chr(24) & Strings.Left(Trim(Center_String), PoleChars))
                ElseIf Len(Trim(Center_String)) < PoleChars Then
                    ' The leading spaces are half the free width, and Math.Round rounds a .5 tie
                    ' to the nearest even number. For example, with PoleChars 20 the 11-character
                    ' text gives (20 - 11) / 2 = 4.5, rounded to 4. Nothing is added after the
                    ' text.
                    For a = 1 To Math.Round((PoleChars - Len(Trim(Center_String))) / 2)
                        Center_String1 = Center_String1 + " "
                    Next a
                    .Write(Chr(11) & Chr(24) & Center_String1 & Center_String)
                Else
                    .Write(Chr(11) & Chr(24) & Center_String)
                End If
                .Close()
            End With
        End If
    End Sub
    ''' <summary>
    ''' Centres label1's own text the same way: a 13-character label on a 20-character display gives
    ''' 3.5, which rounds to 4 leading spaces. A label longer than PoleChars is cut to its first
    ''' PoleChars trimmed characters.
    ''' </summary>
    Public Sub Pole_Center_2()
        Dim Center_String1 As String, a As Int16
        If Trim(label1.Text) <> "" Then
            With SerialPort1
                .PortName = PolePORT
                .Open()
                If Len(Trim(label1.Text)) > PoleChars Then
                    .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & Strings.Left(Trim(label1.Text), PoleChars))
                ElseIf Len(Trim(label1.Text)) < PoleChars Then
                    For a = 1 To Math.Round((PoleChars - Len(Trim(label1.Text))) / 2)
                        Center_String1 = Center_String1 + " "
                    Next a
                    .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & Center_String1 & label1.Text)
                Else
                    .Write(Chr(31) & Chr(66) & Chr(24) & vbCr & label1.Text)
                End If
                .Close()
            End With
        End If
    End Sub
#End Region

End Class
