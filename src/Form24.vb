Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Data.SQLite
''' <summary>
''' Label printing form in which picture-box pairs stand in for check and option buttons, so which
''' image is Visible is the state that Button17_Click reads. Text1, Text2 and Text3 serve both as
''' the on-screen preview and as the text of each label printed or written. Text4 through Text8 and
''' Text11 hold the settings that Form24_Load reads and Button18_Click writes back.
''' </summary>
Friend Class Form24
	Inherits System.Windows.Forms.Form
	
    ''' <summary>
    ''' Word instance that ImgUnOpt9_Click creates to read its version; BarcodeMerge replaces it
    ''' with a new instance, which is the one left visible with the merged labels.
    ''' </summary>
    Dim oApp As Microsoft.Office.Interop.Word.Application
    ''' <summary>
    ''' Table of 495 label formats, index 0 to 494, filled only by ImgUnOpt9_Click on Word version
    ''' 12 or later. Each entry is a 10-character ID, then " | ", then the display text. The first
    ''' 13 characters are the prefix stripped for ComboBox1, and the first 10 are the ID that
    ''' BarcodeMerge passes to Word.
    ''' </summary>
    Dim Array1(494) As String
	
	''' <summary>
	''' Appends the Combo1 item and the Text10 quantity as one row to List1 and List2. These two
	''' lists must always grow and shrink together, because later code pairs them by index.
	''' </summary>
	Private Sub Command1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command1.Click
		Dim List1Exist As Boolean
		Dim I As Short
		Dim Invalid As String
        Invalid = "Choose an Item ID"
        ' Duplicate check that trims and ignores case, so an existing "ab12" blocks adding " AB12
        ' " and each item ID appears at most once in the print list.
        For I = 0 To List1.Items.Count - 1
            If Trim(UCase(GetItemString(List1, I))) = Trim(UCase(Combo1.Text)) Then
                List1Exist = True
            End If
        Next I
        ' All four conditions must hold: not a duplicate, not the placeholder prompt (compared
        ' with its exact case), not blank, and a numeric quantity. IsNumeric accepts "2.5", which
        ' the print loops later round with CInt to 2; "0" is accepted but yields no copies.
        If Not List1Exist And Not Trim(Combo1.Text) = Invalid And Not Trim(Combo1.Text) = "" And IsNumeric(Text10.Text) Then
            ' Both values are stored trimmed, so later lookups compare against the cleaned ID.
            List1.Items.Add((Trim(Combo1.Text)))
            List2.Items.Add((Trim(Text10.Text)))
        End If
	End Sub
	
    ''' <summary>
    ''' With no row selected, List1.Text is empty and both lists are wiped. Otherwise only the
    ''' selected row is removed, from both lists at the same index, so IDs and quantities stay
    ''' paired.
    ''' </summary>
    Private Sub Command9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command9.Click
        Dim Index As Short
        If Trim(List1.Text) = "" Then
            List1.Items.Clear()
            List2.Items.Clear()
        Else
            Index = List1.SelectedIndex
            List1.Items.RemoveAt(Index)
            List2.Items.RemoveAt(Index)
        End If
    End Sub
	
	''' <summary>
	''' Collapses the multi-item panel by hiding Frame1 and moving the controls below it up by the
	''' same amount ImgUnChk4_Click moves them down, so the two handlers must keep matching offsets.
	''' List1 and List2 keep their rows, but Button17_Click ignores them while ImgChk4 is hidden.
	''' </summary>
	Private Sub ImgChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk4.Click
		ImgUnChk4.Visible = True
		ImgChk4.Visible = False
		Frame1.Visible = False
		
		' The shift is kept in twips and converted to pixels. At 96 DPI a pixel is 15 twips, so
		' 2375 twips is about 158 pixels, slightly more than Frame1's 153-pixel height.
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) - 2375)
		Text1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text1.Top) - 2375)
		Text2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text2.Top) - 2375)
		Text3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text3.Top) - 2375)
		Label3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Label3.Top) - 2375)
		Button17.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Button17.Top) - 2375)
		Button18.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Button18.Top) - 2375)
		
        ' Recenters the form after the height change, since the height change moves only its
        ' bottom edge.
        Call Module1.CenterForm(Me)
		
		' Emptied here because ImgUnChk4_Click adds every item ID again on each expand; without
		' this, a second expand would list each ID twice.
		Combo1.Items.Clear()
	End Sub
	
	''' <summary>
	''' Expands the multi-item panel, reversing ImgChk4_Click's layout by the same 2375-twip offset,
	''' and fills Combo1 with every itemid returned by the shared inventory query.
	''' </summary>
	Private Sub ImgUnChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk4.Click
		Dim SQLConnection As SQLiteConnection
		Dim SQLDataReader As SQLiteDataReader
		Dim SqlCommand As SQLiteCommand
		
		ImgUnChk4.Visible = False
		ImgChk4.Visible = True
		Frame1.Visible = True
		
		' The form height and the controls below Frame1 move down together. At 96 DPI Text1 goes
		' from y 340 to about 498, clearing Frame1, which sits at y 344.
		Me.Height = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Me.Height) + 2375)
		Text1.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text1.Top) + 2375)
		Text2.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text2.Top) + 2375)
		Text3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Text3.Top) + 2375)
		Label3.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Label3.Top) + 2375)
		Button17.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Button17.Top) + 2375)
		Button18.Top = VB6.TwipsToPixelsY(VB6.PixelsToTwipsY(Button18.Top) + 2375)
        Call Module1.CenterForm(Me)

		' OpenInventory is called before SQLConnectionString and SqlCommandString are read,
		' because the next lines build the connection and the query from those shared values.
		Call OpenInventory()
		SQLConnection = New SQLiteConnection(SQLConnectionString)
		SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
		SQLConnection.Open()
		
		SQLDataReader = SqlCommand.ExecuteReader
		
		' BeginUpdate and EndUpdate hold off repainting while many IDs are added. Combo1 is
		' Sorted, so the IDs show in alphabetical order whatever order the query returns.
		Combo1.BeginUpdate()
		Do While SQLDataReader.Read
			Combo1.Items.Add(SQLDataReader.Item("itemid"))
		Loop 
		Combo1.EndUpdate()
		
		' The reader is closed before its connection.
		SQLDataReader.Close()
		SQLConnection.Close()
	End Sub
	
	''' <summary>
	''' Back button: saves the six label settings when the barcode size is numeric, then closes the
	''' form whether or not it saved.
	''' </summary>
	Private Sub Button18_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button18.Click
		Dim SQLConnection As SQLiteConnection
		Dim SqlCommand As SQLiteCommand
		Dim SqlCommand2 As SQLiteCommand
		
		' Moves the button down one pixel and back after Module1.Pause, giving a pressed look.
		Button18.Top = Button18.Top + 1
        Call Module1.Pause(0.04)
		Button18.Top = Button18.Top - 1

		' Only Text5 is tested, so the other five fields are written as they stand, even if blank
		' or non-numeric. Form24_Load replaces such values with defaults the next time the form
		' opens.
		If IsNumeric((Text5.Text)) Then 
			Call OpenSetup()	
			SQLConnection = New SQLiteConnection(SQLConnectionString)
			SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
			SQLConnection.Open()
			' The UPDATE has no WHERE clause, so every row of the table named by TableString gets
			' the same barcodefont value.
			SqlCommand2 = New SQLiteCommand("UPDATE " + TableString + " SET barcodefont = @barcodefont", SQLConnection)
			' Packs the settings in the order Form24_Load unpacks them: description size, barcode
			' size, price size, quantity, spacing, label format. For example 10, 24, 12, 1, 2 and
			' 5160 give "10/24/12/1/2/5160". Changing the order here means changing the split
			' positions in Form24_Load as well.
			SqlCommand2.Parameters.AddWithValue("@barcodefont", (Trim(Text4.Text) + "/" + Trim(Text5.Text) + "/" + Trim(Text6.Text) + "/" + Trim(Text7.Text) + "/" + Trim(Text8.Text) + "/" + Trim(Text11.Text)))
			SqlCommand2.ExecuteNonQuery()
			SQLConnection.Close()
		End If
		
		' Reached in both cases, so leaving with a non-numeric barcode size discards all setting
		' changes.
		Me.Close()
	End Sub
	
	''' <summary>
	''' Print button with three paths. With the multi-item panel open and rows in List1, each item
	''' is looked up for its description and price, then printed or merged. Otherwise the preview
	''' texts Text1 to Text3 are printed Text7 times, or written Text7 times to the merge file.
	''' Direct printing is chosen when ImgOpt8 is visible, and mail merge when it is not.
	''' </summary>
	Private Sub Button17_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button17.Click
				
		Dim SQLConnection As SQLiteConnection
		Dim SQLDataReader As SQLiteDataReader
		Dim SqlCommand As SQLiteCommand
		Dim SQLConnection2 As SQLiteConnection
		Dim SQLDataReader2 As SQLiteDataReader
		Dim SqlCommand2 As SQLiteCommand
		
		Dim itemclass As String
		Dim itemmarkup, itemprice As Single
		Dim itemtax, itemtax2 As Single
        Dim TempPrice As Single
		Dim Index4 As Short
		Dim Index9 As Short
        Dim Index8 As Short
		Dim Index5 As Short
		Dim Index10 As Short
		Dim Index11 As Short
        Dim Index12 As Short
		
		Button17.Top = Button17.Top + 1
        Call Module1.Pause(0.04)
		Button17.Top = Button17.Top - 1
        Call Module1.BarcodePrintSet()
		
		' The five size, quantity and spacing fields must all be numeric before anything prints.
		' Text9, the merge start position, is checked only inside the merge branches.
		If IsNumeric(Text4.Text) And IsNumeric(Text5.Text) And IsNumeric(Text6.Text) And IsNumeric(Text7.Text) And IsNumeric(Text8.Text) Then
			
			' ImgChk4 is visible only while the multi-item panel is open. With the panel open but
			' List1 empty, control falls through to the single-label branches below.
			If ImgChk4.Visible And List1.Items.Count > 0 Then
				
				' List3 and List4 are hidden lists rebuilt on every print. For row n of List1,
				' List3 holds the description and List4 the formatted price.
				List3.Items.Clear()
				List4.Items.Clear()
				' Repainting of the hidden lists is held off until every item has been looked up.
				List3.BeginUpdate()
				List4.BeginUpdate()
				
				' Each listed item gets one inventory query and one markup query, each on its own
				' connection opened and closed inside the loop.
				For Index4 = 0 To List1.Items.Count - 1
					itemclass = ""
					
					' Called on every pass rather than once before the loop. Module1.OpenMarkup
					' runs between one item query and the next, and both queries build on the same
					' shared SQLConnectionString and TableString.
					Call OpenInventory()
					SQLConnection = New SQLiteConnection(SQLConnectionString)
					' Both sides are upper-cased, so the stored itemid matches regardless of case.
					' The ID is passed as a parameter rather than placed in the SQL text.
					SqlCommand = New SQLiteCommand("SELECT * FROM " + TableString + " WHERE upper(itemid) = @itemid", SQLConnection)
					SqlCommand.Parameters.AddWithValue("@itemid", (Trim(UCase(GetItemString(List1, Index4)))))
					SQLConnection.Open()
					
					SQLDataReader = SqlCommand.ExecuteReader
					
					' Each matching row adds one description. The pairing by index further down
					' holds when each ID matches exactly one row; when several match, the price
					' fields keep the last row's values.
					Do While SQLDataReader.Read
						List3.Items.Add(SQLDataReader.Item("itemdescription"))
                        ' Val of a zero, empty or non-numeric supply price is 0, and that is
                        ' replaced by 0.0001. The resulting price is tiny and formats to 0 at a
                        ' few decimal places.
                        If Val(SQLDataReader.Item("supplyprice")) <> 0 Then
                            itemprice = SQLDataReader.Item("supplyprice")
                        Else
                            itemprice = 0.0001
                        End If
                        itemmarkup = SQLDataReader.Item("markup")
                        ' The item's class is the key into the markup table for its two tax rates.
                        itemclass = SQLDataReader.Item("Class")
                    Loop
                    SQLDataReader.Close()
                    SQLConnection.Close()
                    Call Module1.OpenMarkup()
                    SQLConnection2 = New SQLiteConnection(SQLConnectionString)
                    ' The class is compared upper-cased on both sides, as with the item ID above.
                    SqlCommand2 = New SQLiteCommand("SELECT * FROM " + TableString + " WHERE upper(class) = @class", SQLConnection2)
                    SqlCommand2.Parameters.AddWithValue("@class", (Trim(UCase(itemclass))))
                    SQLConnection2.Open()

                    SQLDataReader2 = SqlCommand2.ExecuteReader

                    Do While SQLDataReader2.Read
                        itemtax = SQLDataReader2.Item("tax")
                        itemtax2 = SQLDataReader2.Item("tax2")
                        ' Markup is a percentage of the supply price: supply 10 with markup 50
                        ' gives 10 + 10 * 50 / 100 = 15.
                        TempPrice = itemprice + (itemprice * itemmarkup) / 100
                        ' PostTaxInsertion decides whether the label shows the marked-up price
                        ' before tax or with both taxes added.
                        If PostTaxInsertion Then
                            List4.Items.Add(sign + " " + FormatNumber(TempPrice, Decimals1))
                        Else
                            ' Both tax rates are percentages of the marked-up price and are added,
                            ' not compounded. For example, 15 with tax 5 and tax2 8 gives 15 +
                            ' 0.75 + 1.2 = 16.95, formatted to Decimals1 places after the sign
                            ' prefix.
                            List4.Items.Add(sign + " " + FormatNumber(TempPrice + (TempPrice * itemtax) / 100 + (TempPrice * itemtax2) / 100, Decimals1))
                        End If
                    Loop
                    SQLDataReader2.Close()
                    SQLConnection2.Close()
                    ' Keeps List3 and List4 level with List1 when no row was found.
                    If List3.Items.Count <= Index4 Then List3.Items.Add("")
                    If List4.Items.Count <= Index4 Then List4.Items.Add("")
                Next Index4
                List3.EndUpdate()
                List4.EndUpdate()
                ' Direct printing makes one pass over the list. Each row's barcode, description
                ' and price go into the preview text boxes before being printed from them.
                If ImgOpt8.Visible Then
                    For Index9 = 0 To List1.Items.Count - 1
                        ' The item ID is wrapped in asterisks here. In the single-label branch,
                        ' Text1 is printed as the user left it, with no asterisks added.
                        Text1.Text = "*" + GetItemString(List1, Index9) + "*"
                        ' Overwrites the quantity field with each row's quantity. After the run
                        ' Text7 shows the last row's value, and that is the value Button18_Click
                        ' would save.
                        Text7.Text = GetItemString(List2, Index9)
                        Text2.Text = GetItemString(List3, Index9)
                        Text3.Text = GetItemString(List4, Index9)

                        ' CInt rounds a fractional quantity to even ("2.5" becomes 2, "3.5"
                        ' becomes 4). Zero or a negative number prints nothing for that row.
                        For Index8 = 1 To CInt(Text7.Text) 'MAKE N COPIES FOR EACH BARCODE LABEL
                            ' Each label prints three lines: the barcode in BarcodeFont1 at the
                            ' Text5 size, then the description and price in Arial at the Text4 and
                            ' Text6 sizes. Each Print call moves CurrentY down to the next line.
                            SharePrinter.Printer.FontName = BarcodeFont1
                            SharePrinter.Printer.FontSize = CSng(Text5.Text)
                            ' Adds Text8 times 10 printer units above each label, so a spacing of
                            ' 2 adds 20 units before the barcode line.
                            SharePrinter.Printer.CurrentY = SharePrinter.Printer.CurrentY + CDbl(Text8.Text) * 10
                            ' Centers the line inside a width reduced by Hpm percent of ScaleWidth
                            ' and a further 86 units. With ScaleWidth 4000, Hpm 10 and a text
                            ' width of 1000: (4000 - 400 - 86 - 1000) / 2 = 1257. TextWidth
                            ' measures in the current font, so the font must be set before this
                            ' line.
                            SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text1.Text)) / 2
                            SharePrinter.Printer.Print(Text1.Text)
                            SharePrinter.Printer.FontName = "Arial"
                            SharePrinter.Printer.FontSize = CSng(Text4.Text)
                            SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text2.Text)) / 2
                            SharePrinter.Printer.Print(Text2.Text)
                            ' The price line keeps the Arial face set for the description and
                            ' changes only the size.
                            SharePrinter.Printer.FontSize = CSng(Text6.Text)
                            SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text3.Text)) / 2
                            SharePrinter.Printer.Print(Text3.Text)
                        Next Index8
                    Next Index9
                    ' After the last label the printer object is left at size 10 in Helv rather
                    ' than in the barcode settings. EndDoc then sends everything printed in the
                    ' loops as one job.
                    SharePrinter.Printer.FontSize = 10
                    SharePrinter.Printer.FontName = "Helv"
                    SharePrinter.Printer.EndDoc()
                Else
                    ' The mail merge branch needs a numeric start position before the data file is
                    ' written.
                    If IsNumeric(Text9.Text) Then
                        ' Opening for Append and closing at once creates BCMM.txt in the program
                        ' folder if it is absent. The Output open that follows truncates it, so
                        ' every run starts from an empty file.
                        FileOpen(1, Application.StartupPath + "\BCMM.txt", OpenMode.Append, OpenAccess.Default)
                        FileClose(1)
                        FileOpen(1, Application.StartupPath + "\BCMM.txt", OpenMode.Output, OpenAccess.Default)
                        Try
                        ' Tab-separated header row whose three names are the merge field names
                        ' that BarcodeMerge inserts. Renaming a column here means renaming the
                        ' field there too.
                        PrintLine(1, "Barcode" + Chr(9) + "Description" + Chr(9) + "Price")

                        ' Writes Text9 minus 1 blank records so the first real label lands at the
                        ' chosen position on a part-used sheet. A start position of 3 writes two
                        ' blank rows, and a start of 1 writes none.
                        For Index5 = 2 To CInt(Text9.Text)
                            ' Print does not end the line itself, so the CR LF is written
                            ' separately to finish each record.
                            Print(1, " " + Chr(9) + " " + Chr(9) + " ")
                            Print(1, Chr(13) & Chr(10))
                        Next Index5
                        ' Uses the same row pairing as the direct print loop, writing one data
                        ' record per copy.
                        For Index10 = 0 To List1.Items.Count - 1
                            Text1.Text = "*" + GetItemString(List1, Index10) + "*"
                            Text7.Text = GetItemString(List2, Index10)
                            Text2.Text = GetItemString(List3, Index10)
                            Text3.Text = GetItemString(List4, Index10)

                            For Index11 = 1 To CInt(Text7.Text)
                                Print(1, Text1.Text + Chr(9) + Text2.Text + Chr(9) + Text3.Text)
                                Print(1, Chr(13) & Chr(10))
                            Next Index11
                        Next Index10

                        Finally
                            FileClose(1)
                        End Try
                        ' Called only after FileClose, because Word then opens BCMM.txt as its
                        ' data source.
                        Call BarcodeMerge()
                    Else
                        ' Reached when Text9 is not numeric; no data file is written and Word is
                        ' not started.
                        MsgBox("Please enter a number in the following field!", MsgBoxStyle.Critical, "Error")
                    End If
                End If
            ElseIf ImgOpt8.Visible Then
                ' Single label: prints whatever Text1, Text2 and Text3 hold, Text7 times, with the
                ' same spacing, fonts and centering as the multi-item loop.
                For Index12 = 1 To CInt(Text7.Text)
                    SharePrinter.Printer.FontName = BarcodeFont1
                    SharePrinter.Printer.FontSize = CSng(Text5.Text)
                    SharePrinter.Printer.CurrentY = SharePrinter.Printer.CurrentY + CDbl(Text8.Text) * 10
                    SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text1.Text)) / 2
                    SharePrinter.Printer.Print(Text1.Text)
                    SharePrinter.Printer.FontName = "Arial"
                    SharePrinter.Printer.FontSize = CSng(Text4.Text)
                    SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text2.Text)) / 2
                    SharePrinter.Printer.Print(Text2.Text)
                    SharePrinter.Printer.FontSize = CSng(Text6.Text)
                    SharePrinter.Printer.CurrentX = (SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86 - SharePrinter.Printer.TextWidth(Text3.Text)) / 2
                    SharePrinter.Printer.Print(Text3.Text)
                Next Index12
                SharePrinter.Printer.FontSize = 10
                SharePrinter.Printer.FontName = "Helv"
                SharePrinter.Printer.EndDoc()
            Else
                ' The single-label merge writes the same file layout as the multi-item merge.
                If IsNumeric(Text9.Text) Then
                    FileOpen(1, Application.StartupPath + "\BCMM.txt", OpenMode.Append, OpenAccess.Default)
                    FileClose(1)
                    FileOpen(1, Application.StartupPath + "\BCMM.txt", OpenMode.Output, OpenAccess.Default)
                    PrintLine(1, "Barcode" + Chr(9) + "Description" + Chr(9) + "Price")

                    For Index5 = 2 To CInt(Text9.Text)
                        Print(1, " " + Chr(9) + " " + Chr(9) + " ")
                        Print(1, Chr(13) & Chr(10))
                    Next Index5
                    ' Writes one data line per copy of the single label, with Text1 as typed.
                    For Index11 = 1 To CInt(Text7.Text)
                        Print(1, Text1.Text + Chr(9) + Text2.Text + Chr(9) + Text3.Text)
                        Print(1, Chr(13) & Chr(10))
                    Next Index11
                    FileClose(1)
                    ' As in the multi-item branch, the file is closed before Word reads it.
                    Call BarcodeMerge()
                Else
                    MsgBox("Please enter a number in the following field!", MsgBoxStyle.Critical, "Error")
                End If
            End If
        Else
            ' Shown when any of Text4 to Text8 is not numeric; nothing is printed or written.
            MsgBox("Please enter a number in the fields for font size and column(s) number.", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Loads the saved settings string, splits it into the six fields, and replaces blank or
    ''' non-numeric values with defaults before the form is shown.
    ''' </summary>
    Private Sub Form24_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim SQLConnection As SQLiteConnection
        Dim SQLDataReader As SQLiteDataReader
        Dim SqlCommand As SQLiteCommand
        Dim BarcodeSize() As String
        Dim releasenotes As String

        ' OpenSetup is called before SQLConnectionString and SqlCommandString are read, as in
        ' Button18_Click, which writes the same column.
        Call OpenSetup()

        SQLConnection = New SQLiteConnection(SQLConnectionString)
        SqlCommand = New SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()

        SQLDataReader = SqlCommand.ExecuteReader

        ' Each row read replaces the array, so with several rows the last row's barcodefont wins.
        ' Button18_Click writes the same value to every row, so the rows agree after any save.
        Do While SQLDataReader.Read
            BarcodeSize = SQLDataReader.Item("barcodefont").split("/")
        Loop

        SQLDataReader.Close()
        SQLConnection.Close()

        ' Field positions follow the order Button18_Click joins them in. For "10/24/12/1/2/5160",
        ' Text5 gets 24 and Text11 gets 5160.
        Text4.Text = BarcodeSize(0)
        Text5.Text = BarcodeSize(1)
        Text6.Text = BarcodeSize(2)
        Text7.Text = BarcodeSize(3)
        Text8.Text = BarcodeSize(4)
        Text11.Text = BarcodeSize(5)

        ' Blank or non-numeric font sizes fall back to 10, and quantity and spacing fall back to
        ' 1.
        If Trim(Text4.Text) = "" Or Not IsNumeric(Trim(Text4.Text)) Then
            Text4.Text = "10"
        End If
        If Trim(Text5.Text) = "" Or Not IsNumeric(Trim(Text5.Text)) Then
            Text5.Text = "10"
        End If
        If Trim(Text6.Text) = "" Or Not IsNumeric(Trim(Text6.Text)) Then
            Text6.Text = "10"
        End If
        If Trim(Text7.Text) = "" Or Not IsNumeric(Trim(Text7.Text)) Then
            Text7.Text = "1"
        End If
        If Trim(Text8.Text) = "" Or Not IsNumeric(Trim(Text8.Text)) Then
            Text8.Text = "1"
        End If

        ' Text11 is only checked for blank, not for a number, since on older Word it holds a typed
        ' label format name.
        If Trim(Text11.Text) = "" Then
            Text11.Text = "5160"
        End If
        ' Sets the preview box to the barcode font and size, so it shows roughly how the barcode
        ' line will print. Text5_TextChanged keeps the size in step afterwards.
        Text1.Font = VB6.FontChangeName(Text1.Font, BarcodeFont1)
        Text1.Font = VB6.FontChangeSize(Text1.Font, CDec(Text5.Text))
        ' Warns when Form1.IsFontInstalled reports BarcodeFont1 missing, but the form still opens.
        If Not Form1.IsFontInstalled(BarcodeFont1) Then
            releasenotes = "If you need barcodes on your label(s), you shoould know that your PC is missing the required barcode font. You can find the solution by watching our video tutorial on barcode label printing or read the knowledge base on the same subject."
            MsgBox(releasenotes, MsgBoxStyle.Information, "Information")
        End If
    End Sub
	
	''' <summary>
	''' Selects direct printing. It swaps the option images and hides the label format picker, so
	''' Button17_Click takes its direct-print branches.
	''' </summary>
	Private Sub ImgUnOpt8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt8.Click
		
		ImgOpt8.Visible = True
		ImgUnOpt8.Visible = False
		ImgOpt9.Visible = False
		ImgUnOpt9.Visible = True
		ComboBox1.Visible = False
		Label5.Visible = False
	End Sub
	
	''' <summary>
	''' Selects mail merge: swaps the option images, starts Word to read its version, and fills the
	''' label format picker. On Word 12 or later the picker lists Array1's entries; on older
	''' versions the free-text Text11 is shown instead. These match the two ways BarcodeMerge
	''' creates the label document.
	''' </summary>
	Private Sub ImgUnOpt9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt9.Click
		Dim I As Integer

		ImgOpt9.Visible = True
		ImgUnOpt9.Visible = False
		ImgOpt8.Visible = False
		ImgUnOpt8.Visible = True
		' Cleared first so that choosing this option again does not duplicate the list.
		ComboBox1.Items.Clear()
		
        oApp = CreateObject("Word.Application")
		
		' Version is a string, and CDbl turns "12.0" into 12 for the comparison. This test must
		' agree with the same one in BarcodeMerge, which reads Array1 only on the 12-or-later
		' path.
		If CDbl(oApp.Version) >= 12 Then
            ' Each entry is a 10-character ID, then " | ", then the name shown in ComboBox1. The
            ' ID must stay exactly 10 characters and the separator exactly 3, since both are cut
            ' at fixed positions.
            Array1(0) = "1359804544 | Avery 2160 Mini-Sheet Mailing Label"
            Array1(1) = "1359804546 | Avery 2162 Mini-Sheet Mailing Label"
            Array1(2) = "1359804548 | Avery 2163 Mini-Sheet Shipping Label"
            Array1(3) = "1359804550 | Avery 2180 Filing Label"
            Array1(4) = "1359804552 | Avery 2181 Filing Label"
            Array1(5) = "1359804554 | Avery 2186 3-1/2 Diskette Label"
            Array1(6) = "1359804614 | Avery 4013 Pin Fed Mailing Label"
            Array1(7) = "1359804615 | Avery 4014 Pin Fed Mailing Label"
            Array1(8) = "1359804616 | Avery 4015 Pin Fed Mailing Label"
            Array1(9) = "1359804617 | Avery 4018 Pin Fed Mailing Label"
            Array1(10) = "1359804618 | Avery 4019 Pin Fed Mailing Label"
            Array1(11) = "1359804619 | Avery 4020 Pin Fed Mailing Label"
            Array1(12) = "1359804620 | Avery 4021 Pin Fed Mailing Label"
            Array1(13) = "1359804621 | Avery 4022 Pin Fed Mailing Label"
            Array1(14) = "1359804622 | Avery 4027 Pin Fed Filing Label"
            Array1(15) = "1359804623 | Avery 4029 Pin Fed Mailing Label"
            Array1(16) = "1359804624 | Avery 4030 Pin Fed Mailing Label"
            Array1(17) = "1359804625 | Avery 4031 Pin Fed Mailing Label"
            Array1(18) = "1359804626 | Avery 4032 Pin Fed Mailing Label"
            Array1(19) = "1359804627 | Avery 4033 Pin Fed Mailing Label"
            Array1(20) = "1359804628 | Avery 4035 Pin Fed Mailing Label"
            Array1(21) = "1359804629 | Avery 4037 Pin Fed Mailing Label"
            Array1(22) = "1359804631 | Avery 4060 Pin Fed Mailing Label"
            Array1(23) = "1359804632 | Avery 4062 Pin Fed Mailing Label"
            Array1(24) = "1359804633 | Avery 4065 Pin Fed Mailing Label"
            Array1(25) = "1359804634 | Avery 4067 Pin Fed Mailing Label"
            Array1(26) = "1359804635 | Avery 4076 Pin Fed Mailing Label"
            Array1(27) = "1359804636 | Avery 4088 Pin Fed Mailing Label"
            Array1(28) = "1359804637 | Avery 4109 Pin Fed Mailing Label"
            Array1(29) = "1359804638 | Avery 4143 Pin Fed Mailing Label"
            Array1(30) = "1359804639 | Avery 4144 Pin Fed Mailing Label"
            Array1(31) = "1359804640 | Avery 4145 Pin Fed Mailing Label"
            Array1(32) = "1359804641 | Avery 4146 Pin Fed Mailing Label"
            Array1(33) = "1359804642 | Avery 4150 PLP Mailing Label"
            Array1(34) = "1359804643 | Avery 4151 PLP Mailing Label"
            Array1(35) = "1359804644 | Avery 4153 PLP Shipping Label"
            Array1(36) = "1359804646 | Avery 4161 Pin Fed Shipping Label"
            Array1(37) = "1359804647 | Avery 4163 Pin Fed Mailing Label"
            Array1(38) = "1359804648 | Avery 4207 Pin Fed Mailing Label"
            Array1(39) = "1359804651 | Avery 5026 Extra Large Filing Label"
            Array1(40) = "1359804652 | Avery 5027 Extra Large Filing Label"
            Array1(41) = "1359804653 | Avery 5029 Clear Filing Label"
            Array1(42) = "1359804654 | Avery 5066 Filing Label"
            Array1(43) = "1359804655 | Avery 5068 Audio Tape Label"
            Array1(44) = "1359804656 | Avery 5069 Video Tape Label"
            Array1(45) = "1359804660 | Avery 5105 Print or Write Multi-Use Label"
            Array1(46) = "1359804661 | Avery 5109 Print or Write Multi-Use Label"
            Array1(47) = "1359804662 | Avery 5112 Print or Write Color Coding Label"
            Array1(48) = "1359804663 | Avery 5124 Print or Write Multi-Use Label"
            Array1(49) = "1359804664 | Avery 5125 Print or Write Multi-Use Label"
            Array1(50) = "1359804671 | Avery 5160 Easy Peel Address Label"
            Array1(51) = "1359804672 | Avery 5161 Easy Peel Address Label"
            Array1(52) = "1359804673 | Avery 5162 Easy Peel Address Label"
            Array1(53) = "1359804674 | Avery 5163 Shipping Label"
            Array1(54) = "1359804675 | Avery 5164 Shipping Label"
            Array1(55) = "1359804676 | Avery 5165 Full-Sheet Shipping Label"
            Array1(56) = "1359804677 | Avery 5166 Filing Label"
            Array1(57) = "1359804678 | Avery 5167 Easy Peel Return Address Label"
            Array1(58) = "1359804679 | Avery 5168 Shipping Label"
            Array1(59) = "1359804682 | Avery 5196 3-1/2 Diskette Label"
            Array1(60) = "1359804684 | Avery 5198 Audio Tape Label"
            Array1(61) = "1359804685 | Avery 5199 Video Tape Label"
            Array1(62) = "1359804686 | Avery 5200 Print or Write Filing Label"
            Array1(63) = "1359804687 | Avery 5201 Print or Write Filing Label"
            Array1(64) = "1359804688 | Avery 5202 Print or Write Filing Label"
            Array1(65) = "1359804689 | Avery 5203 Print or Write Filing Label"
            Array1(66) = "1359804690 | Avery 5204 Print or Write Filing Label"
            Array1(67) = "1359804691 | Avery 5205 Print or Write Filing Label"
            Array1(68) = "1359804692 | Avery 5206 Print or Write Filing Label"
            Array1(69) = "1359804693 | Avery 5209 Print or Write Filing Label"
            Array1(70) = "1359804694 | Avery 5211 Print or Write Filing Label"
            Array1(71) = "1359804695 | Avery 5215 Print or Write Filing Label"
            Array1(72) = "1359804699 | Avery 5260 Easy Peel Address Label"
            Array1(73) = "1359804700 | Avery 5261 Easy Peel Address Label"
            Array1(74) = "1359804701 | Avery 5262 Easy Peel Address Label"
            Array1(75) = "1359804702 | Avery 5263 Shipping Label"
            Array1(76) = "1359804703 | Avery 5264 Shipping Label"
            Array1(77) = "1359804704 | Avery 5265 Full-Sheet Shipping Label"
            Array1(78) = "1359804705 | Avery 5266 Filing Label"
            Array1(79) = "1359804706 | Avery 5267 Easy Peel Return Address Label"
            Array1(80) = "1359804707 | Avery 5268 Filing Label"
            Array1(81) = "1359804710 | Avery 5293 High Visibility Round Label"
            Array1(82) = "1359804711 | Avery 5294 High Visibility Round Label"
            Array1(83) = "1359804720 | Avery 5366 Filing Label"
            Array1(84) = "1359804721 | Avery 5368 Filing Label"
            Array1(85) = "1359804725 | Avery 5378 Filing Label"
            Array1(86) = "1359804735 | Avery 5408 Print or Write Multi-Use Label"
            Array1(87) = "1359804736 | Avery 5410 Print or Write Multi-Use Label"
            Array1(88) = "1359804737 | Avery 5418 Print or Write Multi-Use Label"
            Array1(89) = "1359804738 | Avery 5422 Print or Write Multi-Use Label"
            Array1(90) = "1359804739 | Avery 5428 Print or Write Multi-Use Label"
            Array1(91) = "1359804740 | Avery 5430 Print or Write Multi-Use Label"
            Array1(92) = "1359804741 | Avery 5434 Print or Write Multi-Use Label"
            Array1(93) = "1359804742 | Avery 5436 Print or Write Multi-Use Label"
            Array1(94) = "1359804743 | Avery 5440 Print or Write Multi-Use Label"
            Array1(95) = "1359804744 | Avery 5444 Print or Write Multi-Use Label"
            Array1(96) = "1359804745 | Avery 5450 Print or Write Multi-Use Label"
            Array1(97) = "1359804746 | Avery 5452 Print or Write Multi-Use Label"
            Array1(98) = "1359804747 | Avery 5453 Print or Write Multi-Use Label"
            Array1(99) = "1359804748 | Avery 5454 Print or Write Multi-Use Label"
            Array1(100) = "1359804749 | Avery 5461 Print or Write Color Coding Label"
            Array1(101) = "1359804750 | Avery 5462 Print or Write Color Coding Label"
            Array1(102) = "1359804751 | Avery 5463 Print or Write Color Coding Label"
            Array1(103) = "1359804752 | Avery 5465 Print or Write Color Coding Label"
            Array1(104) = "1359804753 | Avery 5466 Print or Write Color Coding Label"
            Array1(105) = "1359804754 | Avery 5467 Print or Write Color Coding Label"
            Array1(106) = "1359804755 | Avery 5468 Print or Write Color Coding Label"
            Array1(107) = "1359804756 | Avery 5469 Print or Write Color Coding Label"
            Array1(108) = "1359804757 | Avery 5470 Print or Write Color Coding Label"
            Array1(109) = "1359804758 | Avery 5471 Print or Write Color Coding Label"
            Array1(110) = "1359804759 | Avery 5472 Print or Write Color Coding Label"
            Array1(111) = "1359804760 | Avery 5474 Print or Write Color Coding Label"
            Array1(112) = "1359804761 | Avery 5476 Print or Write Color Coding Label"
            Array1(113) = "1359804762 | Avery 5477 Print or Write Color Coding Label"
            Array1(114) = "1359804763 | Avery 5481 Print or Write Color Coding Label"
            Array1(115) = "1359804764 | Avery 5489 Print or Write Color Coding Label"
            Array1(116) = "1359804765 | Avery 5490 Print or Write Color Coding Label"
            Array1(117) = "1359804766 | Avery 5493 Print or Write Color Coding Label"
            Array1(118) = "1359804767 | Avery 5494 Print or Write Color Coding Label"
            Array1(119) = "1359804768 | Avery 5496 Print or Write Color Coding Label"
            Array1(120) = "1359804769 | Avery 5497 Print or Write Color Coding Label"
            Array1(121) = "1359804770 | Avery 5498 Print or Write Color Coding Label"
            Array1(122) = "1359804771 | Avery 5499 Print or Write Color Coding Label"
            Array1(123) = "1359804772 | Avery 5520 WeatherProof Mailing Label"
            Array1(124) = "1359804773 | Avery 5522 WeatherProof Mailing Label"
            Array1(125) = "1359804774 | Avery 5523 WeatherProof Mailing Label"
            Array1(126) = "1359804775 | Avery 5524 WeatherProof Mailing Label"
            Array1(127) = "1359804776 | Avery 5526 WeatherProof Mailing Label"
            Array1(128) = "1359804778 | Avery 5630 Easy Peel Address Label"
            Array1(129) = "1359804779 | Avery 5660 Easy Peel Address Label"
            Array1(130) = "1359804780 | Avery 5661 Easy Peel Address Label"
            Array1(131) = "1359804781 | Avery 5662 Easy Peel Address Label"
            Array1(132) = "1359804782 | Avery 5663 Easy Peel Shipping Label"
            Array1(133) = "1359804783 | Avery 5664 Easy Peel Shipping Label"
            Array1(134) = "1359804784 | Avery 5666 Filing Label"
            Array1(135) = "1359804785 | Avery 5667 Easy Peel Return Address Label"
            Array1(136) = "1359804786 | Avery 5692 CD Label"
            Array1(137) = "1359804788 | Avery 5694 Clear CD Label"
            Array1(138) = "1359804791 | Avery 5697 CD Label"
            Array1(139) = "1359804792 | Avery 5698 CD Label"
            Array1(140) = "1359804793 | Avery 5732 Mailing Seals Brochure Label"
            Array1(141) = "1359804794 | Avery 5733 Mailing Seals Brochure Label"
            Array1(142) = "1359804795 | Avery 5734 Seal & Address Brochure Label"
            Array1(143) = "1359804796 | Avery 5735 Send & Reply Piggyback Mailing Label"
            Array1(144) = "1359804797 | Avery 5766 Filing Label"
            Array1(145) = "1359804798 | Avery 5810 Address Label"
            Array1(146) = "1359804799 | Avery 5866 Filing Label"
            Array1(147) = "1359804800 | Avery 5868 Notarial Seal"
            Array1(148) = "1359804817 | Avery 5931 Removable CD Label"
            Array1(149) = "1359804818 | Avery 5960 Easy Peel Address Label"
            Array1(150) = "1359804819 | Avery 5961 Easy Peel Address Label"
            Array1(151) = "1359804820 | Avery 5962 Easy Peel Address Label"
            Array1(152) = "1359804821 | Avery 5963 Shipping Label"
            Array1(153) = "1359804822 | Avery 5966 Filing Label"
            Array1(154) = "1359804823 | Avery 5970 High Visibility Label"
            Array1(155) = "1359804824 | Avery 5971 High Visibility Label"
            Array1(156) = "1359804825 | Avery 5972 High Visibility Label"
            Array1(157) = "1359804826 | Avery 5975 High Visibility Label"
            Array1(158) = "1359804827 | Avery 5978 High Visibility Label"
            Array1(159) = "1359804828 | Avery 5979 High Visibility Label"
            Array1(160) = "1359804829 | Avery 5980 High Visibility Label"
            Array1(161) = "1359804830 | Avery 5994 High Visibility Burst Label"
            Array1(162) = "1359804831 | Avery 5995 High Visibility Burst Label"
            Array1(163) = "1359804832 | Avery 5996 3-1/2 Diskette Label"
            Array1(164) = "1359804833 | Avery 5997 Video Tape Label"
            Array1(165) = "1359804834 | Avery 5998 Audio Tape Label"
            Array1(166) = "1359804835 | Avery 6460 Removable ID Label"
            Array1(167) = "1359804836 | Avery 6461 Removable ID Label"
            Array1(168) = "1359804837 | Avery 6462 Removable ID Label"
            Array1(169) = "1359804838 | Avery 6464 Removable ID Label"
            Array1(170) = "1359804839 | Avery 6465 Removable Full Sheet Label"
            Array1(171) = "1359804840 | Avery 6466 Removable Filing Label"
            Array1(172) = "1359804841 | Avery 6467 Removable ID Label"
            Array1(173) = "1359804842 | Avery 6490 Removable 3-1/2 Diskette Label"
            Array1(174) = "1359804843 | Avery 6570 Permanent ID Label"
            Array1(175) = "1359804844 | Avery 6571 Permanent ID Label"
            Array1(176) = "1359804845 | Avery 6572 Permanent ID Label"
            Array1(177) = "1359804846 | Avery 6573 Permanent ID Label"
            Array1(178) = "1359804847 | Avery 6575 Durable ID Label"
            Array1(179) = "1359804848 | Avery 6576 Durable ID Label"
            Array1(180) = "1359804849 | Avery 6577 Durable ID Label"
            Array1(181) = "1359804850 | Avery 6578 Durable ID Label"
            Array1(182) = "1359804851 | Avery 6579 Durable ID Label"
            Array1(183) = "1359804852 | Avery 6692 Color Laser CD Label"
            Array1(184) = "1359804856 | Avery 6870 Print to the Edge Mailing Label"
            Array1(185) = "1359804857 | Avery 6871 Print to the Edge Mailing Label"
            Array1(186) = "1359804858 | Avery 6873 Print to the Edge Mailing Label"
            Array1(187) = "1359804859 | Avery 6874 Print to the Edge Mailing Label"
            Array1(188) = "1359804860 | Avery 6875 Mailing Label"
            Array1(189) = "1359804861 | Avery 6876 Print to the Edge Mailing Label"
            Array1(190) = "1359804862 | Avery 6878 Print to the Edge Mailing Label"
            Array1(191) = "1359804863 | Avery 6879 Mailing Label"
            Array1(192) = "1359804864 | Avery 6970 Mailing Label"
            Array1(193) = "1359804865 | Avery 7225 Writable CD Label"
            Array1(194) = "1359804867 | Avery 8066 Removable Filing Label"
            Array1(195) = "1359804868 | Avery 8160 Easy Peel Address Label"
            Array1(196) = "1359804869 | Avery 8161 Easy Peel Address Label"
            Array1(197) = "1359804870 | Avery 8162 Easy Peel Address Label"
            Array1(198) = "1359804871 | Avery 8163 Shipping Label"
            Array1(199) = "1359804872 | Avery 8164 Shipping Label"
            Array1(200) = "1359804873 | Avery 8165 Full-Sheet Shipping Label"
            Array1(201) = "1359804874 | Avery 8167 Easy Peel Return Address Label"
            Array1(202) = "1359804875 | Avery 8196 3-1/2 Diskette Label"
            Array1(203) = "1359804876 | Avery 8250 Mailing Label"
            Array1(204) = "1359804877 | Avery 8252 Mailing Label"
            Array1(205) = "1359804878 | Avery 8253 Mailing Label"
            Array1(206) = "1359804879 | Avery 8254 Mailing Label"
            Array1(207) = "1359804880 | Avery 8255 Full-Sheet Shipping Label"
            Array1(208) = "1359804881 | Avery 8257 Mailing Label"
            Array1(209) = "1359804883 | Avery 8283 High Visibility Burst Label"
            Array1(210) = "1359804884 | Avery 8284 High Visibility Burst Label"
            Array1(211) = "1359804885 | Avery 8293 High Visibility Round Label"
            Array1(212) = "1359804894 | Avery 8366 Filing Label"
            Array1(213) = "1359804913 | Avery 8460 Easy Peel Address Label"
            Array1(214) = "1359804914 | Avery 8461 Easy Peel Address Label"
            Array1(215) = "1359804915 | Avery 8462 Easy Peel Address Label"
            Array1(216) = "1359804916 | Avery 8463 Shipping Label"
            Array1(217) = "1359804917 | Avery 8464 Shipping Label"
            Array1(218) = "1359804918 | Avery 8465 Full-Sheet Shipping Label"
            Array1(219) = "1359804921 | Avery 8478 Filing Label"
            Array1(220) = "1359804922 | Avery 8660 Easy Peel Address Label"
            Array1(221) = "1359804923 | Avery 8662 Easy Peel Address Label"
            Array1(222) = "1359804924 | Avery 8663 Easy Peel Shipping Label"
            Array1(223) = "1359804925 | Avery 8665 Full-Sheet Shipping Label"
            Array1(224) = "1359804926 | Avery 8667 Easy Peel Return Address Label"
            Array1(225) = "1359804927 | Avery 8691 CD Label"
            Array1(226) = "1359804928 | Avery 8692 CD Label"
            Array1(227) = "1359804930 | Avery 8694 Clear Glossy CD Label"
            Array1(228) = "1359804933 | Avery 8699 CD Label"
            Array1(229) = "1359804934 | Avery 8810 Easy Peel Address Label"
            Array1(230) = "1359804947 | Avery 8942 Glossy CD Label"
            Array1(231) = "1359804949 | Avery 8944 Full-Face CD Label"
            Array1(232) = "1359804952 | Avery 8954 Jewel Case Insert"
            Array1(233) = "1359804954 | Avery 8955 Jewel Case Insert"
            Array1(234) = "1359804955 | Avery 8960 Glossy Full-Face CD Label"
            Array1(235) = "1359804957 | Avery 8985 Foil Mailing Label"
            Array1(236) = "1359804958 | Avery 8986 Foil Mailing Label"
            Array1(237) = "1359804959 | Avery 8987 Foil Mailing Label"
            Array1(238) = "1359804960 | Avery 9170 PLP Multi-Purpose Label"
            Array1(239) = "1359804961 | Avery 9173 PLP Multi-Purpose Label"
            Array1(240) = "1359804962 | Avery 9176 PLP Multi-Purpose Label"
            Array1(241) = "1359804963 | Avery 9177 PLP Multi-Purpose Label"
            Array1(242) = "1359805212 | Avery 15160 Address Label"
            Array1(243) = "1359805214 | Avery 15163 Shipping Label"
            Array1(244) = "1359805215 | Avery 15267 Return Address Label"
            Array1(245) = "1359805216 | Avery 15510 WeatherProof Mailing Label"
            Array1(246) = "1359805217 | Avery 15513 WeatherProof Mailing Label"
            Array1(247) = "1359805218 | Avery 15516 WeatherProof Mailing Label"
            Array1(248) = "1359805219 | Avery 15660 Easy Peel Address Label"
            Array1(249) = "1359805220 | Avery 15662 Easy Peel Address Label"
            Array1(250) = "1359805241 | Avery 18160 Address Label"
            Array1(251) = "1359805242 | Avery 18162 Address Label"
            Array1(252) = "1359805243 | Avery 18163 Shipping Label"
            Array1(253) = "1359805244 | Avery 18167 Return Address Label"
            Array1(254) = "1359805245 | Avery 18660 Easy Peel Address Label"
            Array1(255) = "1359805246 | Avery 18662 Easy Peel Address Label"
            Array1(256) = "1359805251 | Avery 25456 Print or Write Multi-Use Label"
            Array1(257) = "1359805301 | Avery 5693 Jewel Case Insert"
            Array1(258) = "1359805302 | Avery 5695 CD/DVD Labeling System - Slim Line Jewel Case"
            Array1(259) = "1359805303 | Avery 6693 Color Laser Jewel Case Insert"
            Array1(260) = "1359805304 | Avery 8693 Jewel Case Insert"
            Array1(261) = "1359805305 | Avery 8943 Glossy Jewel Case Insert"
            Array1(262) = "1359805306 | Avery 6695 Color Laser CD/DVD Labeling System - Slim Line Jewel Case"
            Array1(263) = "1359805308 | Avery 8945 CD/DVD Labeling System - Slim Line Jewel Case"
            Array1(264) = "1359805309 | Avery 8965 CD/DVD Labeling System - Slim Line Jewel Case"
            Array1(265) = "1359805315 | Avery 4321 Print or Write Durable Label"
            Array1(266) = "1359805316 | Avery 44321 Print or Write Durable Label"
            Array1(267) = "1359805317 | Avery 4323 Print or Write Durable ID Label"
            Array1(268) = "1359805318 | Avery 44323 Print or Write Durable ID Label"
            Array1(269) = "1359805319 | Avery 5126 Internet Shipping Label"
            Array1(270) = "1359805320 | Avery 8126 Internet Shipping Label"
            Array1(271) = "1359805342 | Avery 4320 Print or Write Durable Label"
            Array1(272) = "1359805343 | Avery 4322 Print or Write Durable Label"
            Array1(273) = "1359805346 | Avery 5159 Mailing Label"
            Array1(274) = "1359805348 | Avery 8962 DVD Label"
            Array1(275) = "1359805354 | Avery 5214 Print or Write Multi-Use Label"
            Array1(276) = "1359805355 | Avery 44320 Print or Write Durable Label"
            Array1(277) = "1359805356 | Avery 44322 Print or Write Durable Label"
            Array1(278) = "1359805363 | Avery 8891 DVD Case Inser"
            Array1(279) = "1359805374 | Avery 5310 Mailing Label"
            Array1(280) = "1359805375 | Avery 5311 Mailing Label"
            Array1(281) = "1359805376 | Avery 5314 Mailing Label"
            Array1(282) = "1359805377 | Avery 5321 Mailing Label"
            Array1(283) = "1359805378 | Avery 5332 Mailing Label"
            Array1(284) = "1359805379 | Avery 5334 Mailing Label"
            Array1(285) = "1359805380 | Avery 5351 Mailing Label"
            Array1(286) = "1359805381 | Avery 5352 Mailing Label"
            Array1(287) = "1359805382 | Avery 5354 Mailing Label"
            Array1(288) = "1359805383 | Avery 5360 Mailing Label"
            Array1(289) = "1359805384 | Avery 18126 Shipping Label"
            Array1(290) = "1359805385 | Avery 18667 Easy Peel Return Address Label"
            Array1(291) = "1359805496 | Avery 8927 Easy Peel Return Address Label"
            Array1(292) = "1359805498 | Avery 8867 Return Address Label"
            Array1(293) = "1359805587 | Avery 5195 Easy Peel Return Address Label"
            Array1(294) = "1359805588 | Avery 8195 Easy Peel Return Address Label"
            Array1(295) = "1359805589 | Avery 5353 Full-Sheet Shipping Label"
            Array1(296) = "1359805590 | Avery 18665 Full-Sheet Shipping Label"
            Array1(297) = "1359805591 | Avery 28660 Easy Peel Address Label"
            Array1(298) = "1359805592 | Avery 18257 Mailing Label"
            Array1(299) = "1359805653 | Avery 2222 Print or Write Multi-Use Label"
            Array1(300) = "1359805657 | Avery 5363 Mailing Label"
            Array1(301) = "1359805685 | Avery 5155 Easy Peel Return Address Label"
            Array1(302) = "1359805686 | Avery 18695 Easy Peel Return Address Label"
            Array1(303) = "1359805687 | Avery 15695 Easy Peel Return Address Label"
            Array1(304) = "1359805689 | Avery 18661 Easy Peel Address Label"
            Array1(305) = "1359805690 | Avery 48467 EcoFriendly Return Address Label"
            Array1(306) = "1359805691 | Avery 48460 EcoFriendly Address Label"
            Array1(307) = "1359805692 | Avery 48160 EcoFriendly Address Label"
            Array1(308) = "1359805693 | Avery 48960 EcoFriendly Address Label"
            Array1(309) = "1359805694 | Avery 48462 EcoFriendly Address Label"
            Array1(310) = "1359805695 | Avery 48163 EcoFriendly Shipping Label"
            Array1(311) = "1359805696 | Avery 48464 EcoFriendly Shipping Label"
            Array1(312) = "1359805697 | Avery 45366 EcoFriendly Filing Label"
            Array1(313) = "1359805699 | Avery 55160 Easy Peel Repositionable Address Label"
            Array1(314) = "1359805700 | Avery 55163 Repositionable Shipping Label"
            Array1(315) = "1359805701 | Avery 55164 Repositionable Shipping Label"
            Array1(316) = "1359805702 | Avery 58160 Easy Peel Repositionable Address Label"
            Array1(317) = "1359805703 | Avery 58163 Repositionable Shipping Label"
            Array1(318) = "1359805704 | Avery 58164 Repositionable Shipping Label"
            Array1(319) = "1359805705 | Avery 18663 Easy Peel Shipping Label"
            Array1(320) = "1359805707 | Avery 18664 Easy Peel Shipping Label"
            Array1(321) = "1359805711 | Avery 8920 Mailing Label"
            Array1(322) = "1359805725 | Avery 6582 Clear Permanent Multipurpose Label"
            Array1(323) = "1359805739 | Avery 6581 Clear Permanent Multipurpose Label"
            Array1(324) = "1359805747 | Avery 18195 Return Address Label"
            Array1(325) = "1359805748 | Avery 8931 CD Label"
            Array1(326) = "1359805760 | Avery 6560 Clear Permanent Multipurpose Label"
            Array1(327) = "1359805783 | Avery 5783 Internet Shipping Label"
            Array1(328) = "1359805784 | Avery 85726 Internet Shipping Label"
            Array1(329) = "1359805785 | Avery 8168 Shipping Label"
            Array1(330) = "1359805786 | Avery 8363 Shipping Label"
            Array1(331) = "1359805787 | Avery 8563 Shipping Label"
            Array1(332) = "1359805788 | Avery 15563 Shipping Label"
            Array1(333) = "1359805789 | Avery 8564 Shipping Label"
            Array1(334) = "1359805790 | Avery 85783 Internet Shipping Label"
            Array1(335) = "1359805791 | Avery 5127 Shipping Label & Paper Receipt"
            Array1(336) = "1359805792 | Avery 8127 Shipping Label & Paper Receipt"
            Array1(337) = "1359805793 | Avery 88127 Shipping Label & Paper Receipt"
            Array1(338) = "1359805794 | Avery 5327 Shipping Label & Paper Receipt"
            Array1(339) = "1359805795 | Avery 28663 Easy Peel Shipping Label"
            Array1(340) = "1359805797 | Avery 28667 Easy Peel Return Address Label"
            Array1(341) = "1359805799 | Avery 15661 Easy Peel Address Label"
            Array1(342) = "1359805801 | Avery 15663 Easy Peel Shipping Label"
            Array1(343) = "1359805803 | Avery 15664 Easy Peel Shipping Label"
            Array1(344) = "1359805805 | Avery 15667 Easy Peel Return Address Label"
            Array1(345) = "1359805808 | Avery 42895 EcoFriendly Return Address Label"
            Array1(346) = "1359805809 | Avery 48260 EcoFriendly Address Label"
            Array1(347) = "1359805810 | Avery 48263 EcoFriendly Shipping Label"
            Array1(348) = "1359805811 | Avery 48266 EcoFriendly Filing Label"
            Array1(349) = "1359805812 | Avery 48267 EcoFriendly Return Address Label"
            Array1(350) = "1359805813 | Avery 48366 EcoFriendly Filing Label"
            Array1(351) = "1359805815 | Avery 48860 EcoFriendly Address Label"
            Array1(352) = "1359805816 | Avery 48863 EcoFriendly Shipping Label"
            Array1(353) = "1359805817 | Avery 55260 Easy Peel Address Label"
            Array1(354) = "1359805819 | Avery 55263 Shipping Label"
            Array1(355) = "1359805820 | Avery 55264 Shipping Label"
            Array1(356) = "1359805821 | Avery 55360 Easy Peel Address Label"
            Array1(357) = "1359805823 | Avery 55363 Shipping Label"
            Array1(358) = "1359805824 | Avery 55364 Shipping Label"
            Array1(359) = "1359805825 | Avery 58260 Easy Peel Address Label"
            Array1(360) = "1359805827 | Avery 58263 Shipping Label"
            Array1(361) = "1359805828 | Avery 58264 Shipping Label"
            Array1(362) = "1392520280 | Dymo 11352 Return Address Label"
            Array1(363) = "1392520284 | Dymo 11356 White Name Badge"
            Array1(364) = "1392539180 | Dymo 30252, 30320 Address"
            Array1(365) = "1392539184 | Dymo 30256 Shipping"
            Array1(366) = "1392539186 | Dymo 30258 Diskette"
            Array1(367) = "1392539249 | Dymo 30321 Large Address"
            Array1(368) = "1392539252 | Dymo 30324 Diskette"
            Array1(369) = "1392539255 | Dymo 30327 File Folder"
            Array1(370) = "1392539258 | Dymo 30330 Return Address"
            Array1(371) = "1392539304 | Dymo 30376 Hanging File Insert"
            Array1(372) = "1392539784 | Dymo 30856 White Name"
            Array1(373) = "1392607938 | Dymo 99010 Standard Address Label"
            Array1(374) = "1392607940 | Dymo 99012 Large Address Label"
            Array1(375) = "1392607942 | Dymo 99014 Name Badge Label"
            Array1(376) = "1392607943 | Dymo 99015 Diskette Label"
            Array1(377) = "1392607945 | Dymo 99017 Suspension File Label"
            Array1(378) = "1394253835 | Dymo 1744907 Extra Large Shipping Label"
            Array1(379) = "1711426279 | Office Depot Multi-purpose Flag 150-247"
            Array1(380) = "1711426378 | Office Depot Inkjet Plastic ID Cards 150-346"
            Array1(381) = "1711496224 | Office Depot Laser Shipping 220-192"
            Array1(382) = "1711496456 | Office Depot Duoprint File Folder 220-424"
            Array1(383) = "1711496496 | Office Depot Duoprint File Folder 220-464"
            Array1(384) = "1711496504 | Office Depot Duoprint File Folder 220-472"
            Array1(385) = "1711496512 | Office Depot Laser Address 220-480"
            Array1(386) = "1711496520 | Office Depot Laser Address 220-488"
            Array1(387) = "1711496528 | Office Depot Laser Shipping 220-496"
            Array1(388) = "1711584896 | Office Depot Inkjet Shipping 308-864"
            Array1(389) = "1711584920 | Office Depot Laser Shipping 308-888"
            Array1(390) = "1711887473 | Office Depot File Folder 611-441"
            Array1(391) = "1711888043 | Office Depot Address 612-011"
            Array1(392) = "1711888063 | Office Depot Address 612-031"
            Array1(393) = "1711888073 | Office Depot Address 612-041"
            Array1(394) = "1711888083 | Office Depot Shipping 612-051"
            Array1(395) = "1711888093 | Office Depot Shipping 612-061"
            Array1(396) = "1711888103 | Office Depot Full Sheet 612-071"
            Array1(397) = "1711888113 | Office Depot Return Address 612-081"
            Array1(398) = "1711888143 | Office Depot Address 612-111"
            Array1(399) = "1711888163 | Office Depot Clear Address 612-131"
            Array1(400) = "1711888223 | Office Depot Inkjet Return Address 612-191"
            Array1(401) = "1711888243 | Office Depot Laser File Folder 612-211"
            Array1(402) = "1711888253 | Office Depot Inkjet Address 612-221"
            Array1(403) = "1711888263 | Office Depot Inkjet Address 612-231"
            Array1(404) = "1711888283 | Office Depot Inkjet Address 612-251"
            Array1(405) = "1711888303 | Office Depot Inkjet Shipping 612-271"
            Array1(406) = "1711888313 | Office Depot Inkjet Shipping 612-281"
            Array1(407) = "1711888323 | Office Depot Inkjet Full Sheet 612-291"
            Array1(408) = "1711888333 | Office Depot Inkjet Address 612-301"
            Array1(409) = "1711888363 | Office Depot Inkjet Shipping 612-331"
            Array1(410) = "1711888413 | Office Depot Copier Address 612-381"
            Array1(411) = "1711888613 | Office Depot Inkjet File Folder 612-581"
            Array1(412) = "1711888633 | Office Depot Inkjet File Folder 612-601"
            Array1(413) = "1711993663 | Office Depot Business Cards – Matte White 717-631"
            Array1(414) = "1712030493 | Office Depot Multi-purpose Name Badge 754-461"
            Array1(415) = "1712075800 | Office Depot Multi-purpose Return Address 799-768"
            Array1(416) = "1712077060 | Office Depot Multi-purpose Address 801-028"
            Array1(417) = "1712192125 | Office Depot Tent Cards – Large – Multi – White 916-093"
            Array1(418) = "1712192602 | Office Depot Tent Cards – Medium – Multi – White 916-570"
            Array1(419) = "1712198843 | Office Depot Bumper Stickers – Matte White 922-811"
            Array1(420) = "1744833392 | 3100-B   3M  Address  1 x 2 5/8"
            Array1(421) = "1744833393 | 3100-A   3M  Address  1 x 2 5/8"
            Array1(422) = "1744833394 | 3100-C   3M  Address  1 x 2 5/8"
            Array1(423) = "1744833395 | 3100-D   3M  Address  1 x 4"
            Array1(424) = "1744833396 | 3100-E   3M  Address  1 x 4"
            Array1(425) = "1744833397 | 3100-F   3M  Address  1 1/3 x 4"
            Array1(426) = "1744833398 | 3100-L   3M  Full Sheet  8 1/2 x 11"
            Array1(427) = "1744833401 | 3100-M   3M  Full Sheet  8 1/2 x 11"
            Array1(428) = "1744833403 | 3100-P   3M  Return Address  2/3 x 1 3/4"
            Array1(429) = "1744833404 | 3100-Q   3M  Return Address  1/2 x 1 3/4"
            Array1(430) = "1744833405 | 3100-R   3M  Return Address  1/2 x 1 3/4"
            Array1(431) = "1744833406 | 3100-S   3M  Shipping 2 x 4"
            Array1(432) = "1744833407 | 3100-T   3M  Shipping 2 x 4"
            Array1(433) = "1744833408 | 3100-U   3M  Shipping 2 x 4"
            Array1(434) = "1744833409 | 3100-V   3M  Shipping 3 1/3 x 4"
            Array1(435) = "1744833410 | 3100-W   3M  Shipping 3 1/2 x 5"
            Array1(436) = "1744833411 | 3100-X   3M  Shipping 3 1/3 x 4"
            Array1(437) = "1744833415 | 3200-A   3M  Address  1 x 2 5/8"
            Array1(438) = "1744833416 | 3200-B   3M  Address  1 x 2 5/8"
            Array1(439) = "1744833417 | 3200-C   3M  Address  1 x 4"
            Array1(440) = "1744833418 | 3200-D   3M  Address  1 1/3 x 4"
            Array1(441) = "1744833419 | 3200-L   3M  Full Sheet  8 1/2 x 11"
            Array1(442) = "1744833420 | 3200-Q   3M  Return Address  2/3 x 1 3/4"
            Array1(443) = "1744833421 | 3200-R   3M  Return Address  1/2 x 1 3/4"
            Array1(444) = "1744833422 | 3200-S   3M  Shipping 2 x 4"
            Array1(445) = "1744833423 | 3200-T   3M  Shipping 2 x 4"
            Array1(446) = "1744833424 | 3200-U   3M  Shipping 3 1/3 x 4"
            Array1(447) = "1744833426 | 3200-V   3M  Shipping 5 1/2 x 8 1/2"
            Array1(448) = "1744833429 | 3300-F   3M  File Folder  2/3 x 3 7/16"
            Array1(449) = "1744833430 | 2100-F   Post-it®  File Folder  2/3 x 3 7/16"
            Array1(450) = "1744833431 | 2100-G   Post-it®  File Folder  2/3 x 3 7/16"
            Array1(451) = "1744833432 | 2100-H   Post-it®  File Folder  2/3 x 3 7/16"
            Array1(452) = "1744833433 | 2100-J   Post-it®  File Folder  15/16 x 3 7/16"
            Array1(453) = "1744833434 | 2800-M   Post-it®  Name Badge  2 1/3 x 3 3/8"
            Array1(454) = "1744833435 | 2800-N   Post-it®  Name Badge  2 1/3 x 3 3/8"
            Array1(455) = "1744833436 | 2800-O   Post-it®  Name Badge  2 1/3 x 3 3/8"
            Array1(456) = "1744833438 | 3300-G   3M  File Folder  2/3 x 3 7/16"
            Array1(457) = "1744833439 | 3300-H   3M  File Folder  2/3 x 3 7/16"
            Array1(458) = "1744833440 | 3400-A   3M  Address  1 x 2 5/8"
            Array1(459) = "1744833441 | 3400-B   3M  Address  1 x 2 5/8"
            Array1(460) = "1744833442 | 3400-C   3M  Address  1 x 2 5/8"
            Array1(461) = "1744833443 | 3400-D   3M  Address  1 1/3 x 4"
            Array1(462) = "1744833444 | 2500-H   Post-it®  Identification  3 1/3 x 4"
            Array1(463) = "1744833445 | 2500-I   Post-it®  Identification  1 x 2 5/8"
            Array1(464) = "1744833446 | 2500-J   Post-it®  Identification  3 1/3 x 4"
            Array1(465) = "1744833448 | 2500-L   Post-it®  Full Sheet  8 1/2 x 11"
            Array1(466) = "1744833449 | 2500-M   Post-it®  Identification  1 diameter"
            Array1(467) = "1744833450 | 2500-N   Post-it®  Identification  2 x 4"
            Array1(468) = "1744833451 | 3400-R   3M  Return Address  1/2 x 1 3/4"
            Array1(469) = "1744833452 | 3500-A   3M  Address  1 x 2 5/8"
            Array1(470) = "1744833453 | 2700-N   Post-it®  Color Coding  3/4 diameter"
            Array1(471) = "1744833454 | 2700-O   Post-it®  Color Coding  3/4 diameter"
            Array1(472) = "1744833455 | 2700-P   Post-it®  Color Coding  1 x 2 5/8"
            Array1(473) = "1744833456 | 2700-W   Post-it®  Color Coding  2 x 4"
            Array1(474) = "1744833457 | 3500-B   3M  Address  1 x 2 5/8"
            Array1(475) = "1744833458 | 3500-C   3M  Address  1 1/3 x 4"
            Array1(476) = "1744833459 | 3500-L   3M  Full Sheet  8 1/2 x 11"
            Array1(477) = "1744833460 | 3500-M   3M  Full Sheet  8 1/2 x 11"
            Array1(478) = "1744833461 | 3500-R   3M  Return Address  1/2 x 1 3/4"
            Array1(479) = "1744833462 | 3500-S   3M  Shipping 2 x 4"
            Array1(480) = "1744833463 | 3500-T   3M  Shipping 2 x 4"
            Array1(481) = "1744833464 | 3600-H   3M  High Visibility  2 x 4"
            Array1(482) = "1744833465 | 3600-I   3M  High Visibility  1 x 2 5/8"
            Array1(483) = "1744833466 | 3700-A   3M  Address  1 x 2 5/8"
            Array1(484) = "1744833467 | 3700-R   3M  Return Address  2/3 x 1 3/4"
            Array1(485) = "1744833504 | 2100-I   Post-it®  File Folder  15/16 x 3 7/16"
            Array1(486) = "1828727457 | Staples 1134 - 1 1/3 x 4 Inch Label"
            Array1(487) = "1828727458 | Staples 1258 - 1 x 2 5/8 Inch Label"
            Array1(488) = "1828727460 | Staples 1275 - 1/2 x 1 3/4 Inch Label"
            Array1(489) = "1828727462 | Staples 1140 - 1 x 4 Inch Label"
            Array1(490) = "1828727464 | Staples 2040 - 2 x 4 Inch Label"
            Array1(491) = "1828727465 | Staples 3134 - 3 1/3 x 4 Inch Label"
            Array1(492) = "1828727466 | Staples 8011 - 8 1/2 x 11 Inch Label"
            Array1(493) = "1828727478 | Staples 3125 - 3 1/2 x 5 Inch Label"
            ' The last index, 494, is also the upper bound of Array1 and of the loops here and in
            ' BarcodeMerge, so adding entries means changing all three.
            Array1(494) = "1828727482 | Staples 1275 - 1 x 2 3/4 Inch Label"
            ComboBox1.BeginUpdate()
            For I = 0 To 494
                ' Drops the first 13 characters; for a 20-character entry, Right keeps the last 7.
                ' ComboBox1 is Sorted, so its order differs from Array1, and BarcodeMerge finds
                ' the entry again by this text, not by index.
                ComboBox1.Items.Add(VB.Right(Array1(I), Len(Array1(I)) - 13))
            Next I
            ComboBox1.EndUpdate()
            ComboBox1.Visible = True
            Label5.Visible = True
            ' Moves Label5 from x 198 to x 24. ComboBox1 starts at x 137 and the label's designer
            ' position ran to x 303; at x 24 the label ends at 129, left of the box.
            Label5.Location = New System.Drawing.Point(24, 132)
        Else
            ' On older Word the label keeps its designer position beside Text11, where the user
            ' types the label format name passed to Word.
            Label5.Visible = True
            Text11.Visible = True
        End If
        DirectCast(oApp, Microsoft.Office.Interop.Word._Application).Quit(False)
	End Sub

	''' <summary>
	''' Copies the scroll position across, so each quantity in List2 stays level with its item ID in
	''' List1.
	''' </summary>
	Private Sub List2_Scroll()
        List1.TopIndex = List2.TopIndex
	End Sub

	''' <summary>
	''' Mirrors List2_Scroll in the other direction, so scrolling either list keeps the rows level.
	''' </summary>
	Private Sub List1_Scroll()
        List2.TopIndex = List1.TopIndex
	End Sub
	
    ''' <summary>
    ''' Keeps the description preview in Text2 at the entered size. Non-numeric text is ignored, so
    ''' a partly typed value does not throw.
    ''' </summary>
    Private Sub Text4_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text4.TextChanged
        If IsNumeric(Text4.Text) Then
            Text2.Font = VB6.FontChangeSize(Text2.Font, CDec(Text4.Text))
        End If
    End Sub

    ''' <summary>
    ''' Keeps the price preview in Text3 at the entered size, skipping non-numeric text in the same
    ''' way.
    ''' </summary>
    Private Sub Text6_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text6.TextChanged
        If IsNumeric(Text6.Text) Then
            Text3.Font = VB6.FontChangeSize(Text3.Font, CDec(Text6.Text))
        End If
    End Sub
    ''' <summary>
    ''' Keeps the barcode preview in Text1 at the entered size; the font face was set once in
    ''' Form24_Load.
    ''' </summary>
    Private Sub Text5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.TextChanged
        If IsNumeric(Text5.Text) Then
            Text1.Font = VB6.FontChangeSize(Text1.Font, CDec(Text5.Text))
        End If
    End Sub
	
	''' <summary>
	''' Builds a one-label layout of three merge fields and stores it as an AutoText entry in Word's
	''' Normal template. It then creates a label sheet from that layout and merges it with BCMM.txt
	''' into a new document. Button17_Click must have written and closed BCMM.txt first. On Word 12
	''' or later, ImgUnOpt9_Click must also have filled Array1.
	''' </summary>
	Private Sub BarcodeMerge()
		
        Dim oDoc As Microsoft.Office.Interop.Word.Document
        Dim oField As Microsoft.Office.Interop.Word.MailMergeFields
        Dim Index As Integer
        Dim MyLabelLayout As Microsoft.Office.Interop.Word.AutoTextEntry
        ' A new Word instance is created on every call; this is the one left open and visible at
        ' the end.
        oApp = CreateObject("Word.Application")

        With oApp.Documents
            oDoc = .Add
        End With

        With oDoc.MailMerge
            oField = .Fields

            'CENTER STARTING POSITION
            oApp.Selection.ParagraphFormat.Alignment = 1
            'ENABLE BARCODE FONT
            oApp.Selection.Font.Name = BarcodeFont1
            ' The sizes are text from the boxes; with Option Strict Off they are converted to
            ' numbers on assignment, and Button17_Click has already checked they are numeric.
            oApp.Selection.Font.Size = Trim(Text5.Text)
            ' The field names Barcode, Description and Price must match the header row that
            ' Button17_Click writes to BCMM.txt. Each field is followed by a paragraph break, so
            ' the label has three centered lines, each in its own font and size.
            oField.Add(Range:=oApp.Selection.Range, Name:="Barcode")
            oApp.Selection.TypeParagraph()
			
			oApp.Selection.Font.Name = "arial"
			oApp.Selection.Font.Size = Trim(Text4.Text)
			oField.Add(Range:=oApp.Selection.Range, Name:="Description")
			oApp.Selection.TypeParagraph()
			
			oApp.Selection.Font.Name = "arial"
            oApp.Selection.Font.Size = Trim(Text6.Text)
            ' The price field gets no paragraph break after it, so the layout ends on the price
            ' line.
            oField.Add(Range:=oApp.Selection.Range, Name:="Price")
            oField = Nothing

            MyLabelLayout = oApp.NormalTemplate.AutoTextEntries _
                    .Add("MyLabelLayout", oDoc.Content)

            'CLEAR CONTENTS
            oDoc.Content.Delete()

            'SET MAIL MERGE DATA SOURCE (TEXT FILE).
            .MainDocumentType = 1

            ' Word reads the tab-separated header row for the field names and treats each later
            ' line as one label. The blank rows written for the start position become empty
            ' labels.
            Call .OpenDataSource(Application.StartupPath + "\BCMM.txt")

            ' Uses the same version test as ImgUnOpt9_Click. On 12 or later, the chosen ComboBox1
            ' text is looked up in Array1 and its 10-character ID is passed to Word; earlier
            ' versions take the format name typed in Text11.
            If CDbl(oApp.Version) >= 12 Then
                For Index = 0 To 494
                    'TEST FOR MATCH
                    If Trim(ComboBox1.Text) = Trim(VB.Right(Array1(Index), Len(Array1(Index)) - 13)) Then
                        'USE MATCHED VALUE AS ARGUMENT IN CREATENEWDOCUMENTBYID METHOD AND
                        '   PASS MATCHED STRING FROM ARRAY
                        oApp.MailingLabel.CreateNewDocumentByID _
                            ((Trim(VB.Left(Array1(Index), 10))), "", "MyLabelLayout", _
                            False, Microsoft.Office.Interop.Word.WdPaperTray.wdPrinterManualFeed, True, False)
                        ' Stops at the first entry whose display text matches; the match compares
                        ' trimmed text exactly.
                        Exit For
                    End If
                Next
            Else
                ' Text11 holds the format name that Form24_Load defaults to 5160 when blank.
                oApp.MailingLabel.CreateNewDocument( _
                    Trim(Text11.Text), "", "MyLabelLayout", , Microsoft.Office.Interop.Word.WdPaperTray.wdPrinterManualFeed)
            End If
            ' A destination of 0 sends the merge result to a new document rather than to the
            ' printer.
            .Destination = 0
            ' Merges BCMM.txt into the label document created just above, one label per data line.
            .Execute()


            ' Removes the temporary AutoText entry from the Normal template once the label
            ' document has been built from it.
            MyLabelLayout.Delete()
        End With

        ' Closes the layout document without saving; the merged labels are in the new document
        ' made by Execute, which stays open.
        DirectCast(oDoc, Microsoft.Office.Interop.Word._Document).Close(False)

        ' Shows Word with the merged labels so the user can print them.
        oApp.Visible = True
        ' Marking Normal as saved keeps Word from prompting to save the template after the
        ' AutoText entry was added and deleted.
        oApp.NormalTemplate.Saved = True
    End Sub
End Class
