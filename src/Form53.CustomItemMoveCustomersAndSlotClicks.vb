Imports System.Data.SQLite

Partial Friend Class Form53
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Two button actions drive a sales screen, and the remaining handlers forward label and
	''' picture-box clicks to the matching ImgCom image handlers. Button29_Click reads two tax names
	''' from the first row returned after OpenSetup. It then collects a custom item's name,
	''' description, price, tax percentages and modifiers through inputbox1 prompts. Next it writes
	''' inventory, markup, supplier and modifier rows, and finally feeds each name through
	''' Text1_KeyPress as if it had been typed. Button11_Click renames the table-grid rows for the
	''' table shown in Text3 to a new table or area, then runs Button5_Click. Both actions share
	''' form state: the CnclChck flag ends a prompt sequence, each Open… call comes right before
	''' SQLConnectionString, SqlCommandString and TableString are used, and Timer1 is held off until
	''' the action finishes.
	''' </summary>
	Private Sub Button29_Click(sender As Object, e As EventArgs) Handles Button29.Click
		' Timer1 stays off for the whole action, including every prompt, and is turned back on at
		' the end whether the user confirms, cancels or answers No.
		Timer1.Enabled = False
		' Moving the button down one pixel, pausing and moving it back gives a pressed look before
		' any prompt opens.
		Button29.Top = Button29.Top + 1
		Dim DefaultText As String
		Dim LSA As String
		Dim LSAn As String
		Dim STOCK As String
		Dim Message As String
		Dim NamePrompt As String
		Dim PricePrompt As String
		Dim Response As String
		Dim ny As Boolean
		Dim MAXCOM As Short
		Dim DescriptionPrompt As String
		Dim CC As Boolean
		Dim ModFound As Boolean
		Dim supplyprice As String
		Dim nx As Boolean
		Pause(0.04)
		Button29.Top = Button29.Top - 1
		' OpenSetup runs right before SQLConnectionString and SqlCommandString are read, so the
		' reader below uses the values in effect after that call.
		OpenSetup()
		Dim mycon As New SQLiteConnection(SQLConnectionString)
		Dim cmd As New SQLiteCommand(SqlCommandString, mycon)
		Dim rd As SQLiteDataReader
		Dim Tax2 As Boolean
		Dim NewTaxStr As String = ""
		Dim NewTaxStr2 As String = ""
		
		mycon.Open()
		rd = cmd.ExecuteReader()
		
		' Only the first row is used, because Exit Do leaves after it. When tax2 holds "none",
		' Tax2 stays False and the second tax prompt is skipped later. For example, tax1 "GST" and
		' tax2 "none" give the prompt "...the GST in percent:" and Tax2Percent 0. With no rows,
		' both names stay empty and Tax2 stays False.
		Do While rd.Read
			If rd.Item("tax2").ToString <> "none" Then
				Tax2 = True
			End If
			NewTaxStr = rd.Item("tax1").ToString
			NewTaxStr2 = rd.Item("tax2").ToString
			Exit Do
		Loop
		rd.Close()
		mycon.Close()
		
		Dim Item_Description As String
		Dim SalePrice As String
		Dim TaxPercent As String
		Dim Tax2Percent As String
		Dim TaxPrompt As String
		Dim Tax2Prompt As String
		Dim NumOfModsPrompt As String
		Dim ModifierPrompt As String
		Dim NumOfMods As String
		' ModArr is sized only once the modifier count is known and is Nothing until then; the
		' fill loop never touches it when the count is 0.
		Dim ModArr() As Object
		Dim cnt As Short
		
		Message = "Are you sure you want to create a ""Custom Item""?"
		NamePrompt = "Please Input the Name of the custom item:"
		DescriptionPrompt = "Please input the Description for the custom item:"
		PricePrompt = "Please input the ""Sale Price"":"
		TaxPrompt = "Please input the amount of the " & NewTaxStr & " in percent:"
		Tax2Prompt = "Please input the amount of the " & NewTaxStr2 & " in percent:"
		NumOfModsPrompt = "How many modifiers do you need to enter for this item?"
		ModifierPrompt = "Please state your modifier:"
		' msgboxYN returns the text "vbYes" for the first button; any other answer skips straight
		' to the end of the method.
		If msgboxYN(Message, "Yes", "No", False) = "vbYes" Then
			' Response starts as Nothing, which compares equal to "", so the name is asked at
			' least once and again after every blank answer. Cancel sets it to "none" only to
			' leave the loop, and CnclChck then skips every later prompt block.
			Do While Response = ""
				DefaultText = ""
				Response = inputbox1(NamePrompt, DefaultText)
				If CnclChck = True Then
					Response = "none"
				End If
			Loop
			If CnclChck = False Then
				Do While Item_Description = ""
					DefaultText = ""
					Item_Description = inputbox1(DescriptionPrompt, DefaultText)
					If CnclChck = True Then
						Item_Description = "none"
					End If
				Loop
			End If
			If CnclChck = False Then
				' Trim of an unset string yields "", which is not numeric, so the price is always
				' asked at least once. "12.50" ends the loop, while "abc" or a blank asks again;
				' on cancel, 0 ends it.
				Do While IsNumeric(Trim(supplyprice)) = False
					DefaultText = ""
					supplyprice = inputbox1(PricePrompt, DefaultText)
					If CnclChck = True Then
						supplyprice = 0
					End If
				Loop
			End If
			If CnclChck = False Then
				Do While IsNumeric(Trim(TaxPercent)) = False
					DefaultText = ""
					TaxPercent = inputbox1(TaxPrompt, DefaultText)
					If CnclChck = True Then
						TaxPercent = 0
					End If
				Loop
			End If
			If CnclChck = False Then
				' The second tax is asked only when the tax2 setting was not "none"; otherwise it
				' is 0, so the markup rows always receive a numeric tax2.
				If Tax2 = True Then
					Do While IsNumeric(Trim(Tax2Percent)) = False
						DefaultText = ""
						Tax2Percent = inputbox1(Tax2Prompt, DefaultText)
						If CnclChck = True Then
							Tax2Percent = 0
						End If
					Loop
				Else
					Tax2Percent = 0
				End If
			End If
			If CnclChck = False Then
				Do While IsNumeric(Trim(NumOfMods)) = False
					DefaultText = ""
					NumOfMods = inputbox1(NumOfModsPrompt, DefaultText)
					If CnclChck = True Then
						NumOfMods = 0
					End If
				Loop
				If CnclChck = False Then
					' ReDim with a count n gives indices 0 to n, and the loop below fills 0 to
					' n-1. A count of "3" gives ModArr(0) to ModArr(3) and three prompts. On
					' cancel NumOfMods is 0, the ReDim is skipped and the loop runs zero times.
					ReDim ModArr(CInt(NumOfMods))
				End If
				For cnt = 0 To NumOfMods - 1
					DefaultText = ""
					' Each entry gets a " - " prefix, so an empty answer leaves exactly " - " and
					' the inner loop asks again; cancelling there stores "none".
					ModArr(cnt) = " - " & inputbox1(ModifierPrompt, DefaultText)
					If CnclChck = False Then
						Do While ModArr(cnt) = " - "
							DefaultText = ""
							ModArr(cnt) = " - " & inputbox1(ModifierPrompt, DefaultText)
							If CnclChck = True Then
								ModArr(cnt) = "none"
							End If
						Loop
					End If
				Next cnt
			End If
			' Any cancel along the way lands here with one message and no database writes;
			' CnclChck is reset so the next action's prompts are not skipped.
			If CnclChck = True Then
				MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
				CnclChck = False
			Else
				' OpenInventory comes first so that TableString names the table this INSERT writes
				' to.
				OpenInventory()
				Dim mycon2 As New SQLiteConnection(SQLConnectionString)
				Dim cmd1 As New SQLiteCommand(SqlCommandString, mycon2)
				mycon2.Open()
				' The new row uses the upper-cased name as item id, the description trimmed and
				' cut to 50 characters, Class CUSTOM, stock and commission 0, and supplierid
				' "none", which the supplier step below keeps present. Entering "Cake" stores
				' itemid "CAKE".
				cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (itemid, itemdescription, supplyprice, datesupplied, Class, dtq, stock, lsa, lsan, invoicepath, supplierid, comm) VALUES (@itemid, @itemdescription, @supplyprice, @datesupplied, @Class, @dtq, @stock, @lsa, @lsan, @invoicepath, @supplierid, @comm)", mycon2)
				cmd1.Parameters.AddWithValue("@itemid", UCase(Response))
				cmd1.Parameters.AddWithValue("@itemdescription", Microsoft.VisualBasic.Left(Trim(Item_Description), 50))
				cmd1.Parameters.AddWithValue("@supplyprice", supplyprice)
				' Round-tripping today's date through its short date string stores a date with no
				' time part.
				cmd1.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
				cmd1.Parameters.AddWithValue("@Class", "CUSTOM")
				cmd1.Parameters.AddWithValue("@dtq", True)
				cmd1.Parameters.AddWithValue("@stock", 0)
				cmd1.Parameters.AddWithValue("@lsa", 0)
				cmd1.Parameters.AddWithValue("@lsan", 0)
				cmd1.Parameters.AddWithValue("@invoicepath", "none")
				cmd1.Parameters.AddWithValue("@supplierid", "none")
				cmd1.Parameters.AddWithValue("@comm", 0)
				cmd1.ExecuteNonQuery()
				mycon2.Close()
				OpenMarkup()
				mycon2 = New SQLiteConnection(SQLConnectionString)
				cmd1 = New SQLiteCommand(SqlCommandString, mycon2)
				mycon2.Open()
				' The first row whose Class, trimmed and upper-cased, is CUSTOM gets the
				' just-entered tax percentages and all three printer flags True, then Exit Do
				' stops the scan. If no such row exists, ny stays False and a CUSTOM row is
				' inserted. All custom items therefore share one markup row, and each new one
				' rewrites its tax rates.
				Dim myread As SQLiteDataReader = cmd1.ExecuteReader
				Do While myread.Read()
					If Trim(UCase(myread.Item("Class").ToString)) = "CUSTOM" Then
						ny = True
						cmd1 = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2 = @tax2, KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter WHERE Class = @Class", mycon2)
						cmd1.Parameters.AddWithValue("@tax", TaxPercent)
						cmd1.Parameters.AddWithValue("@tax2", Tax2Percent)
						cmd1.Parameters.AddWithValue("@Class", "CUSTOM")
						cmd1.Parameters.AddWithValue("@KitchenPrinter", True)
						cmd1.Parameters.AddWithValue("@BarPrinter", True)
						cmd1.Parameters.AddWithValue("@ReceiptPrinter", True)
						cmd1.ExecuteNonQuery()
						Exit Do
					End If
				Loop
				If ny = False Then
					cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (Class, tax, tax2,KitchenPrinter,BarPrinter,ReceiptPrinter) VALUES (@Class, @tax, @tax2,@KitchenPrinter,@BarPrinter,@ReceiptPrinter)", mycon2)
					cmd1.Parameters.AddWithValue("@Class", "CUSTOM")
					cmd1.Parameters.AddWithValue("@tax", TaxPercent)
					cmd1.Parameters.AddWithValue("@tax2", Tax2Percent)
					cmd1.Parameters.AddWithValue("@KitchenPrinter", True)
					cmd1.Parameters.AddWithValue("@BarPrinter", True)
					cmd1.Parameters.AddWithValue("@ReceiptPrinter", True)
					cmd1.ExecuteNonQuery()
				End If
				' The reader is closed only after the update or insert, both of which ran on the
				' same connection while the reader was open.
				myread.Close()
				mycon2.Close()
				OpenSupplier()
				mycon2 = New SQLiteConnection(SQLConnectionString)
				cmd1 = New SQLiteCommand(SqlCommandString, mycon2)
				mycon2.Open()
				' This looks for a supplierid of NONE in any case, trimmed. If that row's web,
				' service and comments are all "none", nothing is written; if any differs, all
				' three are reset to "none"; if no row is found, one is inserted. In every case a
				' NONE supplier row with "none" in those fields remains.
				myread = cmd1.ExecuteReader
				Do While myread.Read()
					If Trim(UCase(myread.Item("supplierid").ToString)) = "NONE" Then
						nx = True
						If myread.Item("supplierweb").ToString = "none" And myread.Item("supplierservice").ToString = "none" And myread.Item("Comments").ToString = "none" Then
						Else
							CC = True
							cmd1 = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", mycon2)
							cmd1.Parameters.AddWithValue("@supplierweb", "none")
							cmd1.Parameters.AddWithValue("@supplierservice", "none")
							cmd1.Parameters.AddWithValue("@Comments", "none")
							cmd1.Parameters.AddWithValue("@supplierid", "NONE")
							cmd1.Parameters.AddWithValue("@supplierweb2", "none")
							cmd1.Parameters.AddWithValue("@supplierservice2", "none")
							cmd1.Parameters.AddWithValue("@Comments2", "none")
							cmd1.ExecuteNonQuery()
						End If
						Exit Do
					End If
					
				Loop
				If nx = False Then
					cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", mycon2)
					cmd1.Parameters.AddWithValue("@supplierweb", "none")
					cmd1.Parameters.AddWithValue("@supplierservice", "none")
					cmd1.Parameters.AddWithValue("@Comments", "none")
					cmd1.Parameters.AddWithValue("@supplierid", "NONE")
					cmd1.ExecuteNonQuery()
				End If
				myread.Close()
				mycon2.Close()
				' Putting the name in Text1 and calling Text1_KeyPress with Enter runs the same
				' path as typing it and pressing Enter. AutoComplete is False during that call and
				' afterwards is set from AutoCompleteSetting, not from its earlier value.
				AutoComplete = False
				Text1.Text = Response
				Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Enter)))
				If AutoCompleteSetting = True Then
					AutoComplete = True
				End If
				Dim cnt2 As Short
				' Each modifier repeats the inventory, markup and supplier steps with Class
				' MODIFIER, then checks the modifiers table and is entered through Text1 so it
				' follows the item.
				For cnt2 = 0 To NumOfMods - 1
					OpenInventory()
					mycon = New SQLiteConnection(SQLConnectionString)
					cmd = New SQLiteCommand(SqlCommandString, mycon)
					mycon.Open()
					' Modifier rows carry the " - " prefixed text as description and its
					' upper-cased form as item id, with price 0. The entry "extra cheese" gives
					' itemid " - EXTRA CHEESE".
					Dim cmd2 As New SQLiteCommand("INSERT INTO " & TableString & " (ItemID,itemdescription,supplyprice,datesupplied,Class,dtq) VALUES (@ItemID,@itemdescription,@supplyprice,@datesupplied,@Class,@dtq)", mycon)
					cmd2.Parameters.AddWithValue("@ItemID", UCase(ModArr(cnt2)))
					cmd2.Parameters.AddWithValue("@itemdescription", ModArr(cnt2))
					cmd2.Parameters.AddWithValue("@supplyprice", 0)
					cmd2.Parameters.AddWithValue("@datesupplied", CDate(Today.ToShortDateString))
					cmd2.Parameters.AddWithValue("@Class", "MODIFIER")
					cmd2.Parameters.AddWithValue("@dtq", 1)
					cmd2.ExecuteNonQuery()
					mycon.Close()
					OpenMarkup()
					mycon2 = New SQLiteConnection(SQLConnectionString)
					cmd1 = New SQLiteCommand(SqlCommandString, mycon2)
					mycon2.Open()
					myread = cmd1.ExecuteReader
					' ny is reset on each pass so the MODIFIER search starts fresh. That row takes
					' the custom item's tax percentages, so every later custom item rewrites them
					' too.
					ny = False
					Do While myread.Read()
						If Trim(UCase(myread.Item("Class").ToString)) = "MODIFIER" Then
							ny = True
							cmd1 = New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2 = @tax2, KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter WHERE Class = @Class", mycon2)
							cmd1.Parameters.AddWithValue("@tax", TaxPercent)
							cmd1.Parameters.AddWithValue("@tax2", Tax2Percent)
							cmd1.Parameters.AddWithValue("@Class", "MODIFIER")
							cmd1.Parameters.AddWithValue("@KitchenPrinter", True)
							cmd1.Parameters.AddWithValue("@BarPrinter", True)
							cmd1.Parameters.AddWithValue("@ReceiptPrinter", True)
							cmd1.ExecuteNonQuery()
							Exit Do
						End If
					Loop
					If ny = False Then
						cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (Class, tax, tax2,KitchenPrinter,BarPrinter,ReceiptPrinter) VALUES (@Class, @tax, @tax2,@KitchenPrinter,@BarPrinter,@ReceiptPrinter)", mycon2)
						cmd1.Parameters.AddWithValue("@Class", "MODIFIER")
						cmd1.Parameters.AddWithValue("@tax", TaxPercent)
						cmd1.Parameters.AddWithValue("@tax2", Tax2Percent)
						cmd1.Parameters.AddWithValue("@KitchenPrinter", True)
						cmd1.Parameters.AddWithValue("@BarPrinter", True)
						cmd1.Parameters.AddWithValue("@ReceiptPrinter", True)
						cmd1.ExecuteNonQuery()
					End If
					myread.Close()
					mycon2.Close()
					OpenSupplier()
					mycon2 = New SQLiteConnection(SQLConnectionString)
					cmd1 = New SQLiteCommand(SqlCommandString, mycon2)
					mycon2.Open()
					myread = cmd1.ExecuteReader
					Do While myread.Read()
						If Trim(UCase(myread.Item("supplierid").ToString)) = "NONE" Then
							nx = True
							If myread.Item("supplierweb").ToString = "none" And myread.Item("supplierservice").ToString = "none" And myread.Item("Comments").ToString = "none" Then
							Else
								CC = True
								cmd1 = New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", mycon2)
								cmd1.Parameters.AddWithValue("@supplierweb", "none")
								cmd1.Parameters.AddWithValue("@supplierservice", "none")
								cmd1.Parameters.AddWithValue("@Comments", "none")
								cmd1.Parameters.AddWithValue("@supplierid", "NONE")
								cmd1.Parameters.AddWithValue("@supplierweb2", "none")
								cmd1.Parameters.AddWithValue("@supplierservice2", "none")
								cmd1.Parameters.AddWithValue("@Comments2", "none")
								cmd1.ExecuteNonQuery()
							End If
							Exit Do
						End If
						
					Loop
					If nx = False Then
						cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb, supplierservice, Comments, supplierid) VALUES (@supplierweb, @supplierservice, @Comments, @supplierid)", mycon2)
						cmd1.Parameters.AddWithValue("@supplierweb", "none")
						cmd1.Parameters.AddWithValue("@supplierservice", "none")
						cmd1.Parameters.AddWithValue("@Comments", "none")
						cmd1.Parameters.AddWithValue("@supplierid", "NONE")
						cmd1.ExecuteNonQuery()
					End If
					myread.Close()
					mycon2.Close()
					' Every row is scanned (there is no Exit Do), and ModFound is set when any
					' modifier matches after trimming and upper-casing. For example, " - extra
					' cheese" becomes "- EXTRA CHEESE" and matches a stored "- Extra Cheese".
					OpenModifiers()
					mycon = New SQLiteConnection(SQLConnectionString)
					cmd = New SQLiteCommand(SqlCommandString, mycon)
					mycon.Open()
					Dim rd2 As SQLiteDataReader = cmd.ExecuteReader()
					ModFound = False
					Do While rd2.Read
						If UCase(Trim(rd2.Item("modifier").ToString)) = UCase(Trim(ModArr(cnt2))) Then
							ModFound = True
						End If
					Loop
					' Rows are added only when no match was found, with Menu CUSTOM, on the
					' connection that still has rd2 open.
					If ModFound = False Then
						Dim cntt As Short
						For cntt = cnt2 To cnt2
							cmd1 = New SQLiteCommand("INSERT INTO " & TableString & " (modifier,Menu) VALUES (@modifier, @Menu)", mycon)
							cmd1.Parameters.AddWithValue("@modifier", Trim(ModArr(cntt)))
							cmd1.Parameters.AddWithValue("@Menu", "CUSTOM")
							cmd1.ExecuteNonQuery()
						Next cntt
					End If
					rd2.Close()
					mycon.Close()
					AutoComplete = False
					' Each modifier is entered just like the item name and right after it, so the
					' order lists it below the item.
					Text1.Text = ModArr(cnt2)
					Text1_KeyPress(Text1, New System.Windows.Forms.KeyPressEventArgs(ChrW(Keys.Enter)))
					If AutoCompleteSetting = True Then
						AutoComplete = True
					End If
				Next cnt2
			End If
		End If
		' This runs on every path (confirm, cancel or No) and returns focus to Text1 for the next
		' entry.
		Timer1.Enabled = True
		Text1.Focus()
	End Sub
	'MOVE CUSTOMER(S)
	Private Sub Button11_Click(sender As Object, e As EventArgs) Handles Button11.Click
		' Timer1 is held off through the confirmation and the prompt and is turned back on at the
		' end on every path.
		Timer1.Enabled = False
		Button11.Top = Button11.Top + 1
		Dim Destination As String
		Dim Mycons As SQLiteConnection
		Dim cmd As SQLiteCommand
		Dim cmd1 As SQLiteCommand
		Pause(0.04)
		Button11.Top = Button11.Top - 1
		' There is a single destination prompt; a blank answer is not asked again, unlike the
		' custom-item prompts.
		If msgboxYN("Are you sure you want to move the customer(s)?", "Yes", "No", False) = "vbYes" Then
			Destination = inputbox1("Which table/area would you like to move the customer(s) to?", "")
			' Cancel shows the message, resets CnclChck, and skips both the update and
			' Button5_Click.
			If CnclChck = True Then
				MsgBox("Operation Canceled!", MsgBoxStyle.Critical, "Operation Canceled!")
				CnclChck = False
			Else
				' A blank or whitespace-only answer skips the database update, but Button5_Click
				' below still runs.
				If Trim(Destination) <> "" Then
					' OpenTableGrid comes first so that TableString names the table-grid table for
					' the UPDATE.
					OpenTableGrid()
					Mycons = New SQLiteConnection(SQLConnectionString)
					cmd = New SQLiteCommand(SqlCommandString, Mycons)
					Mycons.Open()
					' Every row whose tablename exactly equals Text3.Text is renamed to the
					' trimmed destination. Rows already under the destination are untouched, so
					' both sets share that name afterwards. For example, Text3 "T4" and the input
					' " Patio " move all T4 rows to "Patio"; if no row matches Text3, nothing
					' changes.
					cmd1 = New SQLiteCommand("UPDATE " & TableString & " SET tablename = @tablename WHERE tablename = @tablename2", Mycons)
					cmd1.Parameters.AddWithValue("@tablename", Trim(Destination))
					cmd1.Parameters.AddWithValue("@tablename2", Text3.Text)
					cmd1.ExecuteNonQuery()
					Mycons.Close()
				End If
				' This is called after every non-cancelled answer, whether or not any rows
				' changed.
				Button5_Click(Button5, New System.EventArgs())
			End If
		End If
		Timer1.Enabled = True
	End Sub
	''' <summary>
	''' Clicking a label does the same as clicking its matching ImgCom image, with that image passed
	''' as sender so the shared handler sees the image rather than the label.
	''' </summary>
	Private Sub LblCom9_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom9.Click
		ImgCom9_Click(ImgCom9, New System.EventArgs())
	End Sub
	Private Sub LblCom1_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom1.Click
		ImgCom1_Click(ImgCom1, New System.EventArgs())
	End Sub
	Private Sub LblCom2_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom2.Click
		ImgCom2_Click(ImgCom2, New System.EventArgs())
	End Sub
	Private Sub LblCom3_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom3.Click
		ImgCom3_Click(ImgCom3, New System.EventArgs())
	End Sub
	Private Sub LblCom4_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom4.Click
		ImgCom4_Click(ImgCom4, New System.EventArgs())
	End Sub
	Private Sub LblCom5_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom5.Click
		ImgCom5_Click(ImgCom5, New System.EventArgs())
	End Sub
	Private Sub LblCom6_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom6.Click
		ImgCom6_Click(ImgCom6, New System.EventArgs())
	End Sub
	Private Sub LblCom7_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom7.Click
		ImgCom7_Click(ImgCom7, New System.EventArgs())
	End Sub
	Private Sub LblCom8_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom8.Click
		ImgCom8_Click(ImgCom8, New System.EventArgs())
	End Sub
	''' <summary>
	''' Handlers are bound by their Handles clauses, so their order in the file has no effect on
	''' which click runs which handler.
	''' </summary>
	Private Sub LblCom10_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom10.Click
		ImgCom10_Click(ImgCom10, New System.EventArgs())
	End Sub
	Private Sub LblCom11_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom11.Click
		ImgCom11_Click(ImgCom11, New System.EventArgs())
	End Sub
	Private Sub LblCom12_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom12.Click
		ImgCom12_Click(ImgCom12, New System.EventArgs())
	End Sub
	Private Sub LblCom13_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom13.Click
		ImgCom13_Click(ImgCom13, New System.EventArgs())
	End Sub
	Private Sub LblCom14_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom14.Click
		ImgCom14_Click(ImgCom14, New System.EventArgs())
	End Sub
	Private Sub LblCom15_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom15.Click
		ImgCom15_Click(ImgCom15, New System.EventArgs())
	End Sub
	Private Sub LblCom16_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom16.Click
		ImgCom16_Click(ImgCom16, New System.EventArgs())
	End Sub
	Private Sub LblCom17_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom17.Click
		ImgCom17_Click(ImgCom17, New System.EventArgs())
	End Sub
	Private Sub LblCom18_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom18.Click
		ImgCom18_Click(ImgCom18, New System.EventArgs())
	End Sub
	Private Sub LblCom19_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom19.Click
		ImgCom19_Click(ImgCom19, New System.EventArgs())
	End Sub
	Private Sub LblCom20_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom20.Click
		ImgCom20_Click(ImgCom20, New System.EventArgs())
	End Sub
	Private Sub LblCom21_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom21.Click
		ImgCom21_Click(ImgCom21, New System.EventArgs())
	End Sub
	Private Sub LblCom22_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom22.Click
		ImgCom22_Click(ImgCom22, New System.EventArgs())
	End Sub
	Private Sub LblCom23_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom23.Click
		ImgCom23_Click(ImgCom23, New System.EventArgs())
	End Sub
	Private Sub LblCom24_Click(eventSender As Object, eventArgs As EventArgs) Handles LblCom24.Click
		ImgCom24_Click(ImgCom24, New System.EventArgs())
	End Sub
	''' <summary>
	''' The PicCom boxes forward in the same way, so the label, picture box and image with the same
	''' number all run one ImgCom handler.
	''' </summary>
	Private Sub PicCom1_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom1.Click
		ImgCom1_Click(ImgCom1, New System.EventArgs())
	End Sub
	Private Sub PicCom2_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom2.Click
		ImgCom2_Click(ImgCom2, New System.EventArgs())
	End Sub
	Private Sub PicCom3_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom3.Click
		ImgCom3_Click(ImgCom3, New System.EventArgs())
	End Sub
	Private Sub PicCom4_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom4.Click
		ImgCom4_Click(ImgCom4, New System.EventArgs())
	End Sub
	Private Sub PicCom5_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom5.Click
		ImgCom5_Click(ImgCom5, New System.EventArgs())
	End Sub
	Private Sub PicCom6_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom6.Click
		ImgCom6_Click(ImgCom6, New System.EventArgs())
	End Sub
	Private Sub PicCom7_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom7.Click
		ImgCom7_Click(ImgCom7, New System.EventArgs())
	End Sub
	Private Sub PicCom8_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom8.Click
		ImgCom8_Click(ImgCom8, New System.EventArgs())
	End Sub
	Private Sub PicCom9_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom9.Click
		ImgCom9_Click(ImgCom9, New System.EventArgs())
	End Sub
	Private Sub PicCom10_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom10.Click
		ImgCom10_Click(ImgCom10, New System.EventArgs())
	End Sub
	Private Sub PicCom11_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom11.Click
		ImgCom11_Click(ImgCom11, New System.EventArgs())
	End Sub
	Private Sub PicCom12_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom12.Click
		ImgCom12_Click(ImgCom12, New System.EventArgs())
	End Sub
	Private Sub PicCom13_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom13.Click
		ImgCom13_Click(ImgCom13, New System.EventArgs())
	End Sub
	Private Sub PicCom14_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom14.Click
		ImgCom14_Click(ImgCom14, New System.EventArgs())
	End Sub
	Private Sub PicCom15_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom15.Click
		ImgCom15_Click(ImgCom15, New System.EventArgs())
	End Sub
	Private Sub PicCom16_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom16.Click
		ImgCom16_Click(ImgCom16, New System.EventArgs())
	End Sub
	Private Sub PicCom17_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom17.Click
		ImgCom17_Click(ImgCom17, New System.EventArgs())
	End Sub
	Private Sub PicCom18_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom18.Click
		ImgCom18_Click(ImgCom18, New System.EventArgs())
	End Sub
	Private Sub PicCom19_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom19.Click
		ImgCom19_Click(ImgCom19, New System.EventArgs())
	End Sub
	Private Sub PicCom20_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom20.Click
		ImgCom20_Click(ImgCom20, New System.EventArgs())
	End Sub
	Private Sub PicCom21_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom21.Click
		ImgCom21_Click(ImgCom21, New System.EventArgs())
	End Sub
	Private Sub PicCom22_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom22.Click
		ImgCom22_Click(ImgCom22, New System.EventArgs())
	End Sub
	Private Sub PicCom23_Click(eventSender As Object, eventArgs As EventArgs) Handles PicCom23.Click
		ImgCom23_Click(ImgCom23, New System.EventArgs())
	End Sub
End Class
