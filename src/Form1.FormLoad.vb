Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Data.OleDb
Imports System.Net.Mail
Imports Word = Microsoft.Office.Interop.Word
Imports System.IO
Imports System.Management
Imports System.Drawing.Text
Imports Newtonsoft
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "Form Load"
    Private Sub Form1_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        ' KeyPreview makes the form's own key events fire before those of the focused control, so
        ' keys typed into the grid or the text boxes reach the form first.
        Me.KeyPreview = True
        ' Label7 works as a progress indicator for the whole load: it is shown here, gets one more
        ' dot after each major stage, and is hidden again at the very end of this sub.
        Label7.Visible = True

#Region "Variables declaration" 'use this space to declare all of your variables

        ' Ver is the program version as a string. It is written into every Setup row below and,
        ' after the upgrades, converted with CDbl and compared with SetupNT.ver to warn about
        ' installs on mismatched versions.
        Ver = "2.41"

        ' Each pair of flags belongs to one upgrade step. The first flag is set when SetupNT's
        ' dbver is below the step's threshold. The second, local flag is set when Setup's dbver is
        ' below it and the database folder is not the startup folder. Some names differ from the
        ' thresholds actually tested: ver235 tests 2.352, ver2352 tests 2.356, ver2353 tests 2.357
        ' and ver2358 tests 2.3581.
        Dim ver2333, verlocal2333 As Boolean
        Dim ver2335, verlocal2335 As Boolean
        Dim ver2336, verlocal2336 As Boolean
        Dim ver2337, verlocal2337 As Boolean
        Dim ver2338, verlocal2338 As Boolean
        Dim ver2341, verlocal2341 As Boolean
        Dim ver2342, verlocal2342 As Boolean
        Dim ver2344, verlocal2344 As Boolean
        Dim ver2347, verlocal2347 As Boolean
        Dim ver23481, verlocal23481 As Boolean
        Dim ver23483, verlocal23483 As Boolean
        Dim ver2349, verlocal2349 As Boolean
        Dim ver235, verlocal235 As Boolean
        Dim ver2352, verlocal2352 As Boolean
        Dim ver2353, verlocal2353 As Boolean
        Dim ver2358, verlocal2358 As Boolean

        'Description: All variables used in this section will be used only in this sub and only locally. They are not shared by any other part of this sub or by any other sub in the whole form or entire project.

        Dim conn As SQLite.SQLiteConnection
        Dim cmd As SQLite.SQLiteCommand
        Dim rdr As SQLite.SQLiteDataReader
        Dim Table As DataTable
        Dim splashscreen As Form40 = Form40
        Dim conn4 As SQLite.SQLiteConnection
        Dim cmd4 As SQLite.SQLiteCommand
        Dim rdr4 As SQLite.SQLiteDataReader
        Dim row As System.Data.DataRowView
        Dim cmd8 As SQLite.SQLiteCommand
        ' i and j are reused further down as the character index and the c1 slot index while the
        ' cash drawer string is split. j is cleared only once, a little further down, before that
        ' parsing.
        Dim i, j As Short
        ' opendbver receives SetupNT's dbver and opendbver2 (declared further down) receives
        ' Setup's dbver. Both are strings, which VB converts to numbers when they are compared
        ' with the numeric thresholds.
        Dim opendbver As String

#End Region

        With splashscreen
            .Show()
            .Activate()
        End With

        ' The splash form stays up during Pause(3) and is closed before any layout or database
        ' work. It is therefore gone before the resolution, DPI or path dialogs can appear.
        Pause(3)
        splashscreen.Close()

        MainMenu1.ForeColor = Color.Black
        MainMenu1.BackColor = Color.Gray
        ' These sizes are in twips. At 15 twips per pixel (96 DPI), 11075 by 15360 is about 738 by
        ' 1024 pixels, the design size that the fixed offsets below assume.
        Me.Height = VB6.TwipsToPixelsY(11075)
        Me.Width = VB6.TwipsToPixelsX(15360)

        ' All six icons share one top edge. By the Left values below, Image1 and Image4, Image2
        ' and Image5, and Image3 and Image6 are placed at the same spots.
        Image1.Top = 2
        Image2.Top = 2
        Image3.Top = 2
        Image4.Top = 2
        Image5.Top = 2
        Image6.Top = 2

        ' When the form is not maximized, the icons take fixed twip positions. When it is
        ' maximized, each icon moves right by the form's width in excess of 15354 twips. For
        ' example, a form 1296 pixels wide is 19440 twips, so each icon shifts 4086 twips, about
        ' 272 pixels.
        If Me.WindowState <> FormWindowState.Maximized Then
            Image1.Left = VB6.TwipsToPixelsX(14419)
            Image2.Left = VB6.TwipsToPixelsX(14719)
            Image3.Left = VB6.TwipsToPixelsX(15019)
            Image4.Left = VB6.TwipsToPixelsX(14419)
            Image5.Left = VB6.TwipsToPixelsX(14719)
            Image6.Left = VB6.TwipsToPixelsX(15019)
        Else

            Image1.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image1.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))
            Image2.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image2.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))
            Image3.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image3.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))
            Image4.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image4.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))
            Image5.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image5.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))
            Image6.Left = VB6.TwipsToPixelsX(VB6.PixelsToTwipsX(Image6.Left) + (VB6.PixelsToTwipsX(Me.Width) - 15354))

        End If

        ' PixelsToTwips divided by 15 turns the primary screen size back into pixels at 96 DPI. If
        ' the screen is no larger than 1024 by 768, the form is pinned to the origin and the
        ' resolution is checked. Larger screens are centred by CenterForm instead. A 1024 by 600
        ' screen triggers no warning, because the tests below are strictly less-than.
        If (Not ((VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 15) > 1024)) And (Not ((VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) > 768)) Then
            Me.Top = 0
            Me.Left = 0

            ' When both dimensions are too small, one combined message is shown. Otherwise each
            ' short dimension gets its own message. An 800 by 480 screen shows only the combined
            ' box. An 800 by 768 screen shows only the horizontal one.
            If (VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 15) < 1024 And (VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) < 600 Then
                MsgBox("The software has detected that you are using a resolution lower than 1024 x 600" & _
                       vbCrLf & "You will not be able to see the entire screen of the software at your resolution settings." & _
                       vbCrLf & "Please increase your resolution settings to 1024 x 600 or higher.", MsgBoxStyle.Exclamation, "Attention!")
            Else
                If (VB6.PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 15) < 1024 Then
                    MsgBox("The software has detected that you are using a horizontal resolution lower than 1024 pixels" & _
                           vbCrLf & "You will not be able to see the entire screen of the software at your resolution settings." & _
                           vbCrLf & "Please increase your resolution settings to at least 1024 x 600 or higher.", MsgBoxStyle.Exclamation, "Attention!")
                End If
                If (VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) < 600 Then
                    MsgBox("The software has detected that you are using a vertical resolution lower than 600 pixels" & _
                           vbCrLf & "You will not be able to see the entire screen of the software at your resolution settings." & _
                           vbCrLf & "Please increase your resolution settings to at least 1024 x 600 or higher.", MsgBoxStyle.Exclamation, "Attention!")
                End If
            End If
        Else
            CenterForm(Me)
        End If

        'check for magnification setting, if magnification settings are enabled, warn the user that our software does not recognize the new display settings and DPIs well
        'and see if it would work better if the user changed the settings back to normal nonmagnification settings. Also recommend the user changes his
        'resolution to 1024x768 from 1024x600 or so to adjust for the larger letters needed for the eyes of the user comfortably.

        Using az = CreateGraphics()
            ' A DpiX above 96 means display scaling is on, for example 120 at 125 percent. The
            ' user only gets a warning here; none of the layout code below adapts to the scale.
            If CInt(az.DpiX) > 96 Then
                MsgBox("Our software has detected that you are using magnified display settings. " _
                & "While this magnified display setting, which enlarges text on your screen, " _
                & "may help you see better, comparing to the normal or standard display setting, it is not well supported in our software and it will cause " _
                & "odd placement of text and letter run-off in certain buttons." _
                & vbCrLf & vbCrLf _
                & "In order to see our software as it was intended and designed by our developers, without any graphical anomalies, please change your " _
                & "display settings back to ""Normal"" or 100% viewing size and avoid the magnified or 125% or 150% viewing sizes." _
                & vbCrLf & vbCrLf _
                & "TIP: In order to achieve an enlarged or magnified viewing image and be compliant with our software's capabilities, " _
                & "simply scale down your resolution to 1024x768 or something in between what you have now and 1024x768.", MsgBoxStyle.Exclamation, "Attention!")

            End If
        End Using
        ' Only screen heights of exactly 720 or 600 pixels set SmallScreen. Any other height
        ' leaves SmallScreen as it was, so the designed layout stays unchanged.
        If (VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) = 720 Then
            SmallScreen = 720
        ElseIf (VB6.PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) = 600 Then
            SmallScreen = 600
        End If

        ' For a 720-pixel screen, the grid is shortened by 48 pixels and the controls below it
        ' move up by the same amount, which keeps the bottom rows on screen. Button11 moves only
        ' 16 pixels and Button26 to Button35 move only 5, so they move apart from the rest.
        If SmallScreen = 720 Then

            DataGridView1.Height = DataGridView1.Height - 48
            Button1.Top = Button1.Top - 48
            Button2.Top = Button2.Top - 48
            Button3.Top = Button3.Top - 48
            Button4.Top = Button4.Top - 48
            Button5.Top = Button5.Top - 48
            Button6.Top = Button6.Top - 48
            Button7.Top = Button7.Top - 48
            Button8.Top = Button8.Top - 48
            Button9.Top = Button9.Top - 48
            Button10.Top = Button10.Top - 48
            Button11.Top = Button11.Top - 16
            Button12.Top = Button12.Top - 48
            Button25.Top = Button25.Top - 48
            Button26.Top = Button26.Top - 5
            Button27.Top = Button27.Top - 5
            Button28.Top = Button28.Top - 5
            Button29.Top = Button29.Top - 5
            Button30.Top = Button30.Top - 5
            Button31.Top = Button31.Top - 5
            Button32.Top = Button32.Top - 5
            Button33.Top = Button33.Top - 5
            Button34.Top = Button34.Top - 5
            Button35.Top = Button35.Top - 5
            Text1.Top = Text1.Top - 48
            Text2.Top = Text2.Top - 48
            Text3.Top = Text3.Top - 48
            Text4.Top = Text4.Top - 48
            Text5.Top = Text5.Top - 48
            Text6.Top = Text6.Top - 48
            Text7.Top = Text7.Top - 48
            Text8.Top = Text8.Top - 48
            Label2.Top = Label2.Top - 48
            Label3.Top = Label3.Top - 48
            Label4.Top = Label4.Top - 48
            Label5.Top = Label5.Top - 48
            Label6.Top = Label6.Top - 48
            Label8.Top = Label8.Top - 48
            Label23.Top = Label23.Top - 48
            Label9.Top = Label9.Top - 48
            Label15.Top = Label15.Top - 48
            Label16.Top = Label16.Top - 48
            Label17.Top = Label17.Top - 48
            Label18.Top = Label18.Top - 48
            Label19.Top = Label19.Top - 48
            Label20.Top = Label20.Top - 48

            ImgChk3.Top = ImgChk3.Top - 48
            ImgOpt1.Top = ImgOpt1.Top - 48
            ImgOpt2.Top = ImgOpt2.Top - 48
            ImgOpt3.Top = ImgOpt3.Top - 48
            ImgOpt4.Top = ImgOpt4.Top - 48
            Image8.Top = Image8.Top - 48
            ImgUnChk3.Top = ImgUnChk3.Top - 48
            ImgUnOpt1.Top = ImgUnOpt1.Top - 48
            ImgUnOpt2.Top = ImgUnOpt2.Top - 48
            ImgUnOpt3.Top = ImgUnOpt3.Top - 48
            ImgUnOpt4.Top = ImgUnOpt4.Top - 48

            ' The totals labels move by the same amount as Text1 to Text8, so each label stays
            ' level with its box.
            Label10.Top = Label10.Top - 48
            Label11.Top = Label11.Top - 48
            Label12.Top = Label12.Top - 48
            Label13.Top = Label13.Top - 48
            Label14.Top = Label14.Top - 48

            Button12.Left = 736 'set this only for scale
        ElseIf SmallScreen = 600 Then

            ' The 600-pixel case uses 168 pixels. That is 120 more than the 720 case, matching the
            ' 120-pixel difference in screen height.
            DataGridView1.Height = DataGridView1.Height - 168
            Button1.Top = Button1.Top - 168
            Button2.Top = Button2.Top - 168
            Button3.Top = Button3.Top - 168
            Button4.Top = Button4.Top - 168
            Button5.Top = Button5.Top - 168
            Button6.Top = Button6.Top - 168
            Button7.Top = Button7.Top - 168
            Button8.Top = Button8.Top - 168
            Button9.Top = Button9.Top - 168
            Button10.Top = Button10.Top - 168
            Button11.Top = Button11.Top - 15
            Button12.Top = Button12.Top - 168
            Button25.Top = Button25.Top - 168
            Button26.Top = Button26.Top - 5
            Button27.Top = Button27.Top - 5
            Button28.Top = Button28.Top - 5
            Button29.Top = Button29.Top - 5
            Button30.Top = Button30.Top - 5
            Button31.Top = Button31.Top - 5
            Button32.Top = Button32.Top - 5
            Button33.Top = Button33.Top - 5
            Button34.Top = Button34.Top - 5
            Button35.Top = Button35.Top - 5
            Text1.Top = Text1.Top - 168
            Text2.Top = Text2.Top - 168
            Text3.Top = Text3.Top - 168
            Text4.Top = Text4.Top - 168
            Text5.Top = Text5.Top - 168
            Text6.Top = Text6.Top - 168
            Text7.Top = Text7.Top - 168
            Text8.Top = Text8.Top - 168
            Label2.Top = Label2.Top - 168
            Label3.Top = Label3.Top - 168
            Label4.Top = Label4.Top - 168
            Label5.Top = Label5.Top - 168
            Label6.Top = Label6.Top - 168
            Label8.Top = Label8.Top - 168
            Label23.Top = Label23.Top - 168
            Label9.Top = Label9.Top - 168
            Label15.Top = Label15.Top - 168
            Label16.Top = Label16.Top - 168
            Label17.Top = Label17.Top - 168
            Label18.Top = Label18.Top - 168
            Label19.Top = Label19.Top - 168
            Label20.Top = Label20.Top - 168

            ImgChk3.Top = ImgChk3.Top - 168
            ImgOpt1.Top = ImgOpt1.Top - 168
            ImgOpt2.Top = ImgOpt2.Top - 168
            ImgOpt3.Top = ImgOpt3.Top - 168
            ImgOpt4.Top = ImgOpt4.Top - 168
            Image8.Top = Image8.Top - 168
            ImgUnChk3.Top = ImgUnChk3.Top - 168
            ImgUnOpt1.Top = ImgUnOpt1.Top - 168
            ImgUnOpt2.Top = ImgUnOpt2.Top - 168
            ImgUnOpt3.Top = ImgUnOpt3.Top - 168
            ImgUnOpt4.Top = ImgUnOpt4.Top - 168

            Label10.Top = Label10.Top - 168
            Label11.Top = Label11.Top - 168
            Label12.Top = Label12.Top - 168
            Label13.Top = Label13.Top - 168
            Label14.Top = Label14.Top - 168

            ' At 600 pixels, Button10 takes Button11's size, font, picture and column and is lined
            ' up with Text5. Because this runs after the shift above, it replaces Button10's
            ' earlier 168-pixel move.
            Button10.Size = Button11.Size
            Button10.Font = Button11.Font
            Button10.BackgroundImage = Button11.BackgroundImage
            Button10.Left = Button11.Left
            Button10.Top = Text5.Top

            ' The amount boxes are narrowed by 15 pixels, and Text8 with them, in the 600-pixel
            ' layout only.
            Text2.Width = Text2.Width - 15
            Text3.Width = Text3.Width - 15
            Text4.Width = Text4.Width - 15
            Text5.Width = Text5.Width - 15
            Text8.Width = Text8.Width - 15

            Button12.Left = 736 'set this only for scale

        End If

        Label7.Text = Label7.Text & "."
        If AutoCompleteSetting = True Then AutoComplete = True
        ' i and j are cleared here, before the cash drawer parser, because that parser counts
        ' semicolons in j without resetting it itself.
        i = 0
        j = 0
        creprint = False

        ' The discount button starts in its plain state: zero discount, the "Discount" caption,
        ' white text and PictureBox3's picture as background.
        dscnt = 0
        Button11.Text = "Discount"
        Button11.ForeColor = Color.White
        Button11.BackgroundImage = PictureBox3.Image

        ' Show and Activate put the form on screen before the slow database stage, so the progress
        ' dots in Label7 can be seen while it runs.
        Show()
        Activate()

        ' Each sale starts as Cash with quantity 1. k = 0 remains the item number whenever
        ' SalesGrid turns out to be empty.
        payment = "Cash"
        Text7.Text = "1"
        k = 0

#Region "set up retrievals"
        'This section will retrieve all of the data needed for the software from setup tables, do the proper checkups and prepare all the retrieved data for use in the software.

        OpenSetup()
        ' OpenSetup supplies the connection string and the query used here. If Open or the first
        ' read fails with Err.Number 5, the last 14 characters are cut off the string, the database is opened
        ' without them, and ChangePassword sets a fixed password. The string then gets back a
        ' 14-character password clause and the connection reopens. SQLConnectionString is global,
        ' so every later open uses the rewritten string.
        conn = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
        Try
            conn.Open()
            cmd.ExecuteScalar() ' a wrong key shows only at the first read
        Catch ex As Exception
            If Err.Number = 5 Then
                SQLConnectionString = Microsoft.VisualBasic.Left(SQLConnectionString, Len(SQLConnectionString) - 14)
                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                conn.Open()
                conn.ChangePassword("rm321")
                conn.Close()
                SQLConnectionString = SQLConnectionString & "Password=rm321"
                conn = New SQLite.SQLiteConnection(SQLConnectionString)
                cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
                conn.Open()
            Else
                Throw
            End If
        End Try
        rdr = cmd.ExecuteReader 'save the data read stream from the database in the memory data reader variable for access by the program code
        'now load the data that was read above into a datatable in memory
        Table = New DataTable(TableString)
        ' Table.Load pulls the whole Setup result into memory. Only its first row is used, through
        ' BindingSource1.
        Table.Load(rdr)

        BindingSource1.DataSource = Table 'link in memory data table to binding source1 which will help us navigate through the various records within the database/datatable
        BindingSource1.MoveFirst()
        ' row is the first Setup row, and all settings read below come from it. Any additional
        ' Setup rows are ignored.
        row = BindingSource1.Current

        ' The UPDATE has no WHERE clause, so every Setup row is stamped with the running version
        ' Ver.
        cmd8 = New SQLite.SQLiteCommand("UPDATE Setup SET  Ver = @Ver", conn)
        cmd8.Parameters.AddWithValue("@Ver", Ver)
        cmd8.ExecuteNonQuery()

        ' The port test trims and lower-cases the value, so " None " also counts as none. A real
        ' port is stored trimmed and upper-cased, for example " com3 " becomes "COM3". PoleChars
        ' is read only when a port is set.
        If LCase(Trim(row.Row.Item("PolePORT"))) <> "none" Then
            PolePORT = UCase(Trim(row.Row.Item("PolePORT")))
            PoleChars = row.Row.Item("PoleChars")

        Else
            PolePORT = "none"

        End If

        If LCase(Trim(row.Row.Item("ScalePORT"))) <> "none" Then
            ScalePORT = UCase(Trim(row.Row.Item("ScalePORT")))

        Else
            ScalePORT = "none"

        End If

        ' AutoCompleteSetting keeps the stored preference, and AutoComplete is the working flag.
        ' Both start from the same column.
        AutoCompleteSetting = row.Row.Item("AutoComplete")
        AutoComplete = row.Row.Item("AutoComplete")


        DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
        DataGridView1.Font = New Font("tahoma", 11, FontStyle.Bold)

        ' These four values are copied exactly as stored. The logo path is checked for "none" and
        ' for an existing file only at the end of this sub.
        drawer = row.Row.Item("drawer")
        register = row.Row.Item("register")
        location1 = row.Row.Item("location")
        logo = row.Row.Item("logo")

        Label7.Text = Label7.Text & "."

        ' The stored path is used only if it ends in ".db3" and the file exists. Otherwise dbpath
        ' falls back to RM.db3 in the startup folder. A stored "none" is replaced by that default
        ' without asking. Any other unusable path is put into DBPathString, DbPathError is shown,
        ' and dbpath is written back only when ChangeDBpath is True afterwards.
        If Microsoft.VisualBasic.Right(Trim(row.Row.Item("databasepath")), 4) = ".db3" And FExists(row.Row.Item("databasepath")) Then
            dbpath = row.Row.Item("databasepath")
        Else
            dbpath = Application.StartupPath & "\RM.db3"

            If row.Row.Item("databasepath") = "none" Then
                Dim cmd12 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("UPDATE Setup SET  databasepath = @dbpath", conn)
                cmd12.Parameters.AddWithValue("@dbpath", dbpath)
                cmd12.ExecuteNonQuery()
            Else
                DBPathString = row.Row.Item("databasepath")
                DbPathError.ShowDialog()
                If ChangeDBpath = True Then
                    Dim cmd12 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("UPDATE Setup SET  databasepath = @dbpath", conn)
                    cmd12.Parameters.AddWithValue("@dbpath", dbpath)
                    cmd12.ExecuteNonQuery()
                End If
            End If
        End If


        Hpm = row.Row.Item("horizontalreceiptmargin")

        ' The cash drawer string is parsed only when both the drawer and the string are set. Its
        ' first three characters choose the mode. For "dec" and "hex", the characters from
        ' position 4 on are split at semicolons into c1, so "dec1;2;3" gives c1(0)="1", c1(1)="2",
        ' c1(2)="3". The five slots are cleared first so that no older text is left in them. Any
        ' other prefix leaves Output1 and c1 unchanged.
        If row.Row.Item("drawer") <> "none" Then
            If row.Row.Item("cashdrawerstring") <> "none" Then
                If Microsoft.VisualBasic.Left(row.Row.Item("cashdrawerstring"), 3) = "dec" Then
                    Output1 = "dec"
                    c1(0) = ""
                    c1(1) = ""
                    c1(2) = ""
                    c1(3) = ""
                    c1(4) = ""
                    ' The slot counter j starts from the zero set earlier in this sub. The "dec"
                    ' and "hex" branches are identical apart from the value given to Output1.
                    For i = 4 To Len(row.Row.Item("cashdrawerstring"))
                        If Mid(row.Row.Item("cashdrawerstring"), i, 1) = ";" Then
                            j = j + 1
                        Else
                            c1(j) = c1(j) & Mid(row.Row.Item("cashdrawerstring"), i, 1)
                        End If
                    Next
                ElseIf Microsoft.VisualBasic.Left(row.Row.Item("cashdrawerstring"), 3) = "hex" Then
                    Output1 = "hex"
                    c1(0) = ""
                    c1(1) = ""
                    c1(2) = ""
                    c1(3) = ""
                    c1(4) = ""
                    For i = 4 To Len(row.Row.Item("cashdrawerstring"))
                        If Mid(row.Row.Item("cashdrawerstring"), i, 1) = ";" Then
                            j = j + 1
                        Else
                            c1(j) = c1(j) & Mid(row.Row.Item("cashdrawerstring"), i, 1)
                        End If
                    Next
                ElseIf Microsoft.VisualBasic.Left(row.Row.Item("cashdrawerstring"), 3) = "con" Then
                    Output1 = "con"
                    ' For "con", the whole trimmed string after its three-letter prefix goes into
                    ' c1(0) without any splitting.
                    c1(0) = Microsoft.VisualBasic.Right((Trim(row.Row.Item("cashdrawerstring"))), Len((Trim(row.Row.Item("cashdrawerstring")))) - 3)
                End If

            End If
        End If

        ' The modem settings are read only from a Setup row whose dbver is at least 2.335, and
        ' only when a port is set. Otherwise ModemPort keeps whatever it held before, and the
        ' startup code at the end of this sub checks that value.
        If row.Row.Item("dbver") >= 2.335 Then
            If Trim(LCase(row.Row.Item("ModemPort"))) <> "none" Then
                ModemPort = row.Row.Item("ModemPort")
                ModemATCommand1 = row.Row.Item("ModemATCommand1")
                ModemATCommand2 = row.Row.Item("ModemATCommand2")
            End If
        End If

        printeroffData = row.Row.Item("printeroff")
        PrinterData = row.Row.Item("Printer")

        ' The printeroff column takes priority, and when it is True, printing is not touched. Only
        ' when it is False does the Printer column set printing to True or False.
        If printeroffData = True Then
            printeroff = True
        ElseIf PrinterData Then
            printing = True
        Else
            printing = False
        End If

        ' A non-numeric ReceiptPrinter value forces printeroff even when the flags above enabled
        ' printing. Non-numeric kitchen or bar values become "none".
        If IsNumeric(row.Row.Item("ReceiptPrinter")) Then
            ReceiptPrinterData = row.Row.Item("ReceiptPrinter")
        Else
            printeroff = True
        End If

        If IsNumeric(row.Row.Item("KitchenPrinter")) Then
            KitchenPrinterData = row.Row.Item("KitchenPrinter")
        Else
            KitchenPrinterData = "none"
        End If

        If IsNumeric(row.Row.Item("BarPrinter")) Then
            BarPrinterData = row.Row.Item("BarPrinter")
        Else
            BarPrinterData = "none"
        End If

        rdr.Close()
        conn.Close()

        'Retrieve receipt options from Setup6

        OpenSetup6()
        ' OpenSetup6 replaces the global connection string and query. Only the first Setup6 row
        ' supplies the receipt options.
        conn = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)

        conn.Open()
        rdr = cmd.ExecuteReader
        Table = New DataTable("Setup6")
        Table.Load(rdr)

        BindingSource1.DataSource = Table
        BindingSource1.MoveFirst()
        row = BindingSource1.Current

        PostTaxInsertion = row.Row.Item("PostTaxInsertion")
        ReceiptFontName = row.Row.Item("ReceiptFontName")
        ReceiptFontSize = row.Row.Item("ReceiptFontSize")

        ' Each stored option is compared with True explicitly, so each receipt flag ends up as
        ' exactly True or False.
        If row.Row.Item("ReceiptLogo") = True Then ReceiptLogo = True Else ReceiptLogo = False
        If row.Row.Item("ReceiptBarcode") = True Then BarcodeReceipt = True Else BarcodeReceipt = False
        If row.Row.Item("ReceiptCustomerName") = True Then CustomerName = True Else CustomerName = False
        If row.Row.Item("ReceiptCustomerAddress") = True Then CustomerAddress = True Else CustomerAddress = False
        If row.Row.Item("ReceiptCustomerPhone") = True Then CustomerPhone = True Else CustomerPhone = False

        rdr.Close()
        conn.Close()

        'Retrieve itemnumber

        cmd = New SQLite.SQLiteCommand("SELECT * FROM SalesGrid", conn)

        conn.Open()
        rdr = cmd.ExecuteReader
        Table = New DataTable("SalesGrid")
        Table.Load(rdr)

        BindingSource1.DataSource = Table
        If BindingSource1.Count > 0 Then
            BindingSource1.MoveLast()
            row = BindingSource1.Current

            k = row.Row.Item("itemno")
        End If

        rdr.Close()
        conn.Close()

        'Run this section only once - when the form is first being loaded. This should include things like
        'setting variables from table details, connecting to printers, creating additional objects that will be needed
        'or things that need to happen once and from one location like opening forms, etc.
        'This is the right place to put things that are to be added to the system from updates before making that update
        'DoMaintenance will force personal/QB databases to also get the new things added to their databases as well.

        OpenSetupNT()
        ' This is the same password fallback as for Setup, but for the string from OpenSetupNT.
        ' That string is also rewritten globally.
        conn4 = New SQLite.SQLiteConnection(SQLConnectionString)
        Try
            conn4.Open()
            cmd4 = New SQLite.SQLiteCommand(SqlCommandString, conn4) : cmd4.ExecuteScalar() ' a wrong key shows only at the first read
        Catch ex As Exception
            If Err.Number = 5 Then
                SQLConnectionString = Microsoft.VisualBasic.Left(SQLConnectionString, Len(SQLConnectionString) - 14)
                conn4 = New SQLite.SQLiteConnection(SQLConnectionString)
                cmd = New SQLite.SQLiteCommand(SqlCommandString, conn4)
                conn4.Open()
                conn4.ChangePassword("rm321")
                conn4.Close()
                SQLConnectionString = SQLConnectionString & "Password=rm321"
                conn4 = New SQLite.SQLiteConnection(SQLConnectionString)
                conn4.Open()
            Else
                Throw
            End If
        End Try

        cmd4 = New SQLite.SQLiteCommand(SqlCommandString, conn4)
        rdr4 = cmd4.ExecuteReader
        ' Every SetupNT row is read, and each row overwrites the same globals, so the values of
        ' the last row are the ones kept.
        Do While rdr4.Read
            opendbver = (rdr4.Item("dbver")).ToString
            If rdr4.Item("TaxCodependent") = True Then
                TaxCodependent = True
            Else
                TaxCodependent = False
            End If

            CCProcessing = rdr4.Item("CCProcessing")

            Decimals1 = rdr4.Item("decimals")
            ' With three decimals, the five amount boxes start as "0.000". Any other setting
            ' leaves their design-time text.
            If Decimals1 = 3 Then
                Text2.Text = "0.000"
                Text3.Text = "0.000"
                Text4.Text = "0.000"
                Text5.Text = "0.000"
                Text8.Text = "0.000"
            End If

            bDayNote = rdr4.Item("bDayNote")
            bDayNoteDays = rdr4.Item("bDayNoteDays")

            ' Curency must contain at least two dashes. The third dash-separated part, trimmed,
            ' becomes sign, so "A - B - C" gives "C". currency1 keeps the whole string.
            Dim splstr() As String = rdr4.Item("Curency").Split("-")
            sign = Trim(splstr(2))
            currency1 = rdr4.Item("Curency")

            ' When tax2 is "none", only the first tax label is filled, and the second tax box and
            ' its labels are hidden.
            If rdr4.Item("tax2") = "none" Then
                Label3.Text = rdr4.Item("tax1")
                Text8.Visible = False
                Label15.Visible = False
                Label12.Visible = False
            Else 'if more than one tax exists, display the tax amount text boxes and tax rate labels.
                Label3.Text = rdr4.Item("tax1")
                Label15.Text = rdr4.Item("tax2")
                Text8.Visible = True
                Label15.Visible = True
                Label12.Visible = True
            End If

            ' CompanyName1 set here is what the demo check below tests against its placeholder
            ' text.
            label1.Text = rdr4.Item("CompanyName")
            tax1Data = rdr4.Item("tax1")
            tax2Data = rdr4.Item("tax2")
            taxname1 = tax1Data
            taxname2 = tax2Data
            endmsgData = rdr4.Item("endmsg")
            endmsg2Data = rdr4.Item("endmsg2")
            endmsg3Data = rdr4.Item("endmsg3")
            endmsg = endmsgData
            endmsg2 = endmsg2Data
            endmsg3 = endmsg3Data
            CompanyName1 = rdr4.Item("CompanyName")
            CompanyAddress = rdr4.Item("companyaddress")
            CompanyPhone = rdr4.Item("companyphone")
            CompanyLocation = rdr4.Item("location")
        Loop
        rdr4.Close()
        conn4.Close()

        Dim opendbver2 As String
        ' The barcode font names are tried in order, and the first one installed wins. ChrW(160)
        ' is a non-breaking space inside the name. If none of the fonts is installed, BarcodeFont1
        ' keeps its earlier value.
        If IsFontInstalled("IDAutomationHC39M") Then
            BarcodeFont1 = "IDAutomationHC39M"
        ElseIf IsFontInstalled("IDAutomationHC39M Free Version") Then
            BarcodeFont1 = "IDAutomationHC39M Free Version"
        ElseIf IsFontInstalled("IDAutomationHC39M Regular") Then
            BarcodeFont1 = "IDAutomationHC39M Regular"
        ElseIf IsFontInstalled("IDAHC39M" & ChrW(160) & "Code 39" & ChrW(160) & "Barcode" & ChrW(160) & "Regular") Then
            BarcodeFont1 = "IDAHC39M" & ChrW(160) & "Code 39" & ChrW(160) & "Barcode" & ChrW(160) & "Regular"
        ElseIf IsFontInstalled("IDAHC39M" & ChrW(160) & "Code 39" & ChrW(160) & "Barcode") Then
            BarcodeFont1 = "IDAHC39M" & ChrW(160) & "Code 39" & ChrW(160) & "Barcode"
        End If


        Label7.Text = Label7.Text & "."

        ' Setup is read again, this time for its own dbver (opendbver2) and for which printers are
        ' configured. The presence flags are only ever set to True here, never cleared.
        OpenSetup()
        conn4 = New SQLite.SQLiteConnection(SQLConnectionString)
        conn4.Open()
        cmd4 = New SQLite.SQLiteCommand(SqlCommandString, conn4)
        rdr4 = cmd4.ExecuteReader
        Do While rdr4.Read
            opendbver2 = (rdr4.Item("dbver")).ToString
            If IsNumeric((rdr4.Item("ReceiptPrinter")).ToString) Then
                ReceiptPrinterPresent = True
            End If

            If IsNumeric((rdr4.Item("KitchenPrinter")).ToString) Then
                KitchenPrinterPresent = True
            End If

            If IsNumeric((rdr4.Item("BarPrinter")).ToString) Then
                BarPrinterPresent = True
            End If

        Loop
        rdr4.Close()
        conn4.Close()

        ' The upgrade steps run in ascending order, and each one tests its own threshold against
        ' the version values read once above. A database several versions behind therefore runs
        ' every later step in turn. For example, opendbver "2.34" skips the steps through 2.338
        ' and runs 2.341 and every step after it.
        If opendbver < 2.333 Then
            ver2333 = True
        End If
        'the 2333 naming conventiona represents the version of each database, ie version 2.333 of the database
        If opendbver2 < 2.333 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2333 = True
        End If
        If ver2333 = True Then
            ExecuteUpgradeDB2333()
        End If
        If verlocal2333 = True Then
            ExecuteUpgradeDB2333Local()
        End If

        If opendbver < 2.335 Then
            ver2335 = True
        End If
        'the 2335 naming conventiona represents the version of each database, ie version 2.335 of the database
        If opendbver2 < 2.335 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2335 = True
        End If
        If ver2335 = True Then
            ExecuteUpgradeDB2335()
        End If
        If verlocal2335 = True Then
            ExecuteUpgradeDB2335Local()
        End If

        If opendbver < 2.336 Then
            ver2336 = True
        End If
        'the 2336 naming conventiona represents the version of each database, ie version 2.336 of the database.
        If opendbver2 < 2.336 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2336 = True
        End If
        If ver2336 = True Then
            ExecuteUpgradeDB2336()
        End If
        If verlocal2336 = True Then
            ExecuteUpgradeDB2336Local()
        End If

        If opendbver < 2.337 Then
            ver2337 = True
        End If
        'the 2337 naming conventiona represents the version of each database, ie version 2.337 of the database.
        If opendbver2 < 2.337 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2337 = True
        End If
        If ver2337 = True Then
            ExecuteUpgradeDB2337()
        End If
        If verlocal2337 = True Then
            ExecuteUpgradeDB2337Local()
        End If

        If opendbver < 2.338 Then
            ver2338 = True
        End If
        'the 2338 naming conventiona represents the version of each database, ie version 2.338 of the database.
        If opendbver2 < 2.338 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2338 = True
        End If
        If ver2338 = True Then
            ExecuteUpgradeDB2338()
        End If
        If verlocal2338 = True Then
            ExecuteUpgradeDB2338Local()
        End If

        If opendbver < 2.341 Then
            ver2341 = True
        End If
        'the 2341 naming conventiona represents the version of each database, ie version 2.341 of the database.
        If opendbver2 < 2.341 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2341 = True
        End If
        If ver2341 = True Then
            ExecuteUpgradeDB2341()
        End If
        If verlocal2341 = True Then
            ExecuteUpgradeDB2341Local()
        End If

        If opendbver < 2.342 Then
            ver2342 = True
        End If
        'the 2342 naming conventiona represents the version of each database, ie version 2.342 of the database.
        If opendbver2 < 2.342 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2342 = True
        End If
        If ver2342 = True Then
            ExecuteUpgradeDB2342()
        End If
        If verlocal2342 = True Then
            ExecuteUpgradeDB2342Local()
        End If

        If opendbver < 2.344 Then
            ver2344 = True
        End If
        'the 2344 naming conventiona represents the version of each database, ie version 2.344 of the database.
        If opendbver2 < 2.344 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2344 = True
        End If
        If ver2344 = True Then
            ExecuteUpgradeDB2344()
        End If
        If verlocal2344 = True Then
            ExecuteUpgradeDB2344Local()
        End If

        If opendbver < 2.347 Then
            ver2347 = True
        End If
        'the 2347 naming conventiona represents the version of each database, ie version 2.347 of the database.
        If opendbver2 < 2.347 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2347 = True
        End If
        If ver2347 = True Then
            ExecuteUpgradeDB2347()
        End If
        If verlocal2347 = True Then
            ExecuteUpgradeDB2347Local()
        End If

        If opendbver < 2.3481 Then
            ver23481 = True
        End If
        'the 23481 naming conventiona represents the version of each database, ie version 2.3481 of the database.
        If opendbver2 < 2.3481 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal23481 = True
        End If
        If ver23481 = True Then
            ExecuteUpgradeDB23481()
        End If
        If verlocal23481 = True Then
            ExecuteUpgradeDB23481Local()
        End If

        If opendbver < 2.3483 Then
            ver23483 = True
        End If
        'the 23483 naming conventiona represents the version of each database, ie version 2.3483 of the database.
        If opendbver2 < 2.3483 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal23483 = True
        End If
        If ver23483 = True Then
            ExecuteUpgradeDB23483()
        End If
        If verlocal23483 = True Then
            ExecuteUpgradeDB23483Local()
        End If

        If opendbver < 2.349 Then
            ver2349 = True
        End If
        'the 2349 naming conventiona represents the version of each database, ie version 2.349 of the database.
        If opendbver2 < 2.349 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2349 = True
        End If
        If ver2349 = True Then
            ExecuteUpgradeDB2349()
        End If
        If verlocal2349 = True Then
            ExecuteUpgradeDB2349Local()
        End If

        If opendbver < 2.352 Then
            ver235 = True
        End If
        'the 235 naming conventiona represents the version of each database, ie version 2.352 of the database.
        If opendbver2 < 2.352 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal235 = True
        End If
        If ver235 = True Then
            ExecuteUpgradeDB235()
        End If
        If verlocal235 = True Then
            ExecuteUpgradeDB235Local()
        End If

        If opendbver < 2.356 Then
            ver2352 = True
        End If
        If opendbver2 < 2.356 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2352 = True
        End If
        If ver2352 = True Then
            ExecuteUpgradeDB2352()
        End If
        If verlocal2352 = True Then
            ExecuteUpgradeDB2352Local()
        End If

        If opendbver < 2.357 Then
            ver2353 = True
        End If
        If opendbver2 < 2.357 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2353 = True
        End If
        If ver2353 = True Then
            ExecuteUpgradeDB2353()
        End If
        If verlocal2353 = True Then
            ExecuteUpgradeDB2353Local()
        End If

        ' 2.3581 is the highest threshold. A database already at or above it runs no upgrade step
        ' at all.
        If opendbver < 2.3581 Then
            ver2358 = True
        End If
        If opendbver2 < 2.3581 And UCase(Trim(System.Windows.Forms.Application.StartupPath)) <> UCase(Trim(Microsoft.VisualBasic.Left(dbpath, Microsoft.VisualBasic.Len(dbpath) - 7))) Then
            verlocal2358 = True
        End If
        If ver2358 = True Then
            ExecuteUpgradeDB2358()
        End If
        If verlocal2358 = True Then
            ExecuteUpgradeDB2358Local()
        End If


        Label7.Text = Label7.Text & "."

        'The following command gets executed once and only once,
        'even with the upgrades above since the above upgrades
        'do not write to the memory table. This command will
        'repair the databases after each version upgrade.

        RepairDatabase() 'Add a repair database command at every main upgrade. This gets rid of deleted index tables and repairs and rebuilds
        'any tables structure and indexes that they may be pointing to.

        Label7.Text = Label7.Text & "."

        ' Only the first SetupNT row is compared, because Exit Do leaves the loop after it. CDbl
        ' makes the test numeric, so "2.41" and "2.410" count as equal. A mismatch only shows a
        ' warning; loading continues.
        OpenSetupNT()
        conn4 = New SQLite.SQLiteConnection(SQLConnectionString)
        conn4.Open()
        cmd4 = New SQLite.SQLiteCommand(SqlCommandString, conn4)
        rdr4 = cmd4.ExecuteReader
        Do While rdr4.Read
            If CDbl(Ver) <> CDbl((rdr4.Item("ver")).ToString) Then MsgBox("Some of our software's database files, at your location, are upgraded to a newer version and some are of an older version. This mismatch can cause problems in the future. If you are using multiple instances of our software, on multiple networked PCs at your location,it is strongly recommended that you upgrade all of the software instances to the same version number.", MsgBoxStyle.Critical, "Potential Problem Detected")
            Exit Do

        Loop
        rdr4.Close()
        conn4.Close()

#End Region

        ' The demo check is skipped when CheckEnteredPassword returns "Accepted". Otherwise a
        ' blank or placeholder company name means demo mode. With a real name, demo mode applies
        ' unless the entered password matches ThePasswordShouldBe.
        If CheckEnteredPassword() <> "Accepted" Then
            If Trim(CompanyName1) = "Your Company's Name Goes Here" Or Trim(CompanyName1) = "" Then
                'the company name was not entered, therefore the software is running as a demo.
                DEMO = True
            Else
                DEMO = Not (ThePasswordShouldBe() = CheckEnteredPassword())

            End If

            If DEMO = True Then

                ' Form11 opens modally with Button1 and Button2 shown and Button3 and Button8
                ' hidden. ActivateNowQuestion follows, and DEMO is then worked out again, so an
                ' activation made in either dialog takes effect at once.
                With Form11
                    .Button8.Visible = False
                    .Button3.Visible = False
                    .Button1.Visible = True
                    .Button2.Visible = True
                    .ShowDialog()
                End With

                ActivateNowQuestion()

                DEMO = Not (ThePasswordShouldBe() = CheckEnteredPassword())
                If DEMO = True Then
                    ' OpenInvoice runs first, and then the rows of the table named by TableString
                    ' at that point are counted. More than 60 rows closes every form and ends the
                    ' program. From 45 to 60 rows a warning shows the remainder, for example 50
                    ' rows gives "You have 10 sales remaining!". 44 rows or fewer shows nothing.
                    OpenInvoice()
                    conn = New SQLite.SQLiteConnection(SQLConnectionString)
                    cmd4 = New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, conn)
                    conn.Open()
                    Dim counto As Integer
                    counto = cmd4.ExecuteScalar()
                    If counto > 60 Then
                        MsgBox("Your DEMO/TRIAL period has expired!" & vbCrLf & "Do not worry, your data is safe and sound!" & vbCrLf & "To Purchase the software please go to softwarevendor.example" & vbCrLf & "And for being so persistent and for running the DEMO to the very end, here is a 10% OFF Coupon for you - the coupon code to enter at checkout is as follows: 'OhNoMyDemoExpired'", MsgBoxStyle.Critical, "Oh NO!")
                        CloseAllForms()

                        Me.Dispose()
                        End
                    ElseIf counto > 44 Then
                        MsgBox("Your DEMO/TRIAL period is about to expire soon!" & vbCrLf & "Please make arangements to activate your software" & vbCrLf & "to avoid business interuptions!" & vbCrLf & "You have " & (60 - counto) & " sales remaining!", MsgBoxStyle.OkOnly, "You have " & (60 - counto) & " sales remaining!")

                    End If
                    conn.Close()
                End If
            End If
        End If

#Region "Open first invoice"
        ' DoMaintenance is set before Button1_Click, which is called directly with Button1 as
        ' sender. This opens the first invoice by the same path as a click on Button1.
        DoMaintenance = True 'perform upgrades and fixes to computer and verify that software installation is complete.
        Button1_Click(Button1, New System.EventArgs())
        ' The currency sign worked out from Curency is put on the five totals labels.
        Label10.Text = sign
        Label12.Text = sign
        Label11.Text = sign
        Label13.Text = sign
        Label14.Text = sign

        ' The logo is shown only when a path is set and the file exists. Image.FromFile keeps that
        ' file open for as long as the image is in use.
        If (logo <> "none") And (FExists(logo)) Then
            Image8.Visible = True
            Image8.Image = Image.FromFile(logo)
        Else
            Image8.Visible = False
        End If

        ' Prices are refreshed only after the first invoice has been opened above.
        RefreshPrices()

        'opens an invoice or find last invoice that is not on file
        'and which has to be an open invoice.
#End Region

#Region "Refresh submenu buttons"
        'this code makes sure that the buttons ar populated according to availability of data in their data fields and access availability.
        RefreshSubMenuButtons()
        ' The modifiers are refreshed after the submenu buttons, as the last step of the screen
        ' setup.
        RefreshModifiers()
#End Region

#Region "On startup Code, place what you want here"

        ' The pole display is set up only when a port is configured: mode first, then both lines
        ' cleared, then both centred.
        If LCase(Trim(PolePORT)) <> "none" Then
            Pole_Set_Epson_Mode()
            Pole_Clear_1()
            Pole_Clear_2()
            Pole_Center_1()
            Pole_Center_2()
        End If
        ' The scale is put into its mode only when ScalePORT is not "none".
        If LCase(Trim(ScalePORT)) <> "none" Then
            Scale_Set_NCI_ECR_Mode()
        End If
        ' The CallerID form opens minimized only when ModemPort holds a real port, meaning it is
        ' not "none", not the "select a port" placeholder and not Nothing.
        If Trim(LCase(ModemPort)) <> "none" And Trim(LCase(ModemPort)) <> "select a port" And ModemPort <> Nothing Then
            With CallerID
                .Show()
                .Activate()
                .WindowState = FormWindowState.Minimized
            End With
        End If
        Label7.Visible = False

        ' If Windows reports no installed printers, printing is switched off. This runs last, so
        ' it overrides every printer setting read from the database above.
        If Printers.Count = 0 Then
            printeroff = True
        End If


#End Region

    End Sub

#End Region

End Class
