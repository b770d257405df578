Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Class Form64
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Rebuilds both the on-screen list in Text12 and the file MMD.txt in one pass. An optional
	''' cross-reference query first collects customer ids. Every customer row is then loaded into a
	''' DataTable and walked once. A row must pass the postal code, state, country and comment-text
	''' exclusion checks. It is then written either unconditionally (ImgOpt2) or by whichever
	''' selection test is active. The box and the file are written side by side, so both hold the
	''' same records in the same order.
	''' </summary>
	Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click
		' The button drops one pixel, waits through Pause(0.04) and moves back, giving a pressed
		' look before the long-running work starts.
		Button17.Top = Button17.Top + 1
		Pause(0.04)
		Button17.Top = Button17.Top - 1
		
		' AM holds the day count to the next birthday, and is reused further down as the index
		' over the cross-referenced ids.
		Dim AM As Short
		Dim i As Short
		
		Dim MyDate As Date
		Dim p As Short
		Dim L As Short
		Dim MyConnection As System.Data.SQLite.SQLiteConnection
		Dim MyReader As System.Data.SQLite.SQLiteDataReader
		Dim SQLCommand As System.Data.SQLite.SQLiteCommand
		' ss becomes True once a record has been written. The next record then starts with
		' separating line breaks, so nothing is inserted before the first record.
		Dim ss As Boolean
		Dim ChkString As String
		Dim MyDataTable As System.Data.DataTable
		Dim RowView As System.Data.DataRowView
		Dim acDay As Date
		Dim h As Short
		Dim pp As Short
		Dim c As Boolean
		' Item collects distinct customer ids from the cross-reference table, and ItemCount is how
		' many of its slots are filled.
		Dim Item() As Integer
		Dim ItemCount As Short
		Cursor = System.Windows.Forms.Cursors.WaitCursor
		Try
		
		' Clearing the box means each click shows only this run's matches. Courier New at size 12
		' gives a fixed-width listing.
		Text12.Text = ""
		Text12.font = VB6.FontChangeName(Text12.font, "courier new")
		Text12.font = VB6.FontChangeSize(Text12.font, 12)
		
		' Opening for Append and closing at once creates MMD.txt beside the executable if it is
		' missing. The Output open that follows truncates it, so the file holds only this run's
		' results.
		FileOpen(1, System.Windows.Forms.Application.StartupPath & "\MMD.txt", OpenMode.Append)
		FileClose(1)
		FileOpen(1, System.Windows.Forms.Application.StartupPath & "\MMD.txt", OpenMode.Output)
		
		' Print writes without a line ending, so the header columns chosen by ImgChk5, ImgChk6 and
		' ImgChk7 build up on one line until the vbCrLf below. Each record later writes the same
		' columns in the same order, keeping the file a consistent tab-separated table.
		Print(1, "Contact_Name")
		If ImgChk5.Visible = True Then
			Print(1, vbTab & "Address" & vbTab & "City" & vbTab & "State" & vbTab & "Postal_Code" & vbTab & "Country")
		End If
		If ImgChk6.Visible = True Then
			Print(1, vbTab & "email")
		End If
		If ImgChk7.Visible = True Then
			Print(1, vbTab & "Phone1" & vbTab & "Phone2" & vbTab & "Phone3")
		End If
		Print(1, vbCrLf)
		
		
		' The cross-reference lookup runs only when ImgOpt3 is visible and an item id is typed.
		' Otherwise ItemCount stays 0 and the ImgOpt3 branch below matches nothing.
		If ImgOpt3.Visible = True And Trim(Text2.Text) <> "" Then
			' OpenCross is called before TableString and SQLConnectionString are read for the
			' cross queries. OpenCustomer is called before they are read again for the customer
			' query, so both calls must stay ahead of those reads.
			OpenCross()
			Dim MyConnectionCross As New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
			' The id is compared in upper case on both sides and passed as a parameter. The COUNT
			' query runs first only to size Item before the rows are read.
			Dim SqlCommandCross As New System.Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(itemid) = @itemid", MyConnectionCross)
			SqlCommandCross.Parameters.AddWithValue("@itemid", Trim(UCase(Text2.Text)))
			Dim SqlCommandCross1 As New System.Data.SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(itemid) = @itemid", MyConnectionCross)
			SqlCommandCross1.Parameters.AddWithValue("@itemid", Trim(UCase(Text2.Text)))
			
			MyConnectionCross.Open()
			Dim nCount As Integer
			nCount = SqlCommandCross.ExecuteScalar()
			
			If nCount > 0 Then
				' Item gets one slot per matching row, which is at least as many as the distinct
				' ids the loop below can store.
				ReDim Item(nCount - 1)
			End If
			Dim MyReaderCross As System.Data.SQLite.SQLiteDataReader
			MyReaderCross = SqlCommandCross1.ExecuteReader()
			
			
			Do While MyReaderCross.Read() = True
				
				' The inner scan checks the ids already stored; setting pp to ItemCount - 1 makes
				' Next end the scan after a hit. Example: the reader yields ids 7, 9, 7, so Item
				' holds 7 and 9 and ItemCount is 2.
				c = False
				For pp = 0 To ItemCount - 1
					If Item(pp) = MyReaderCross.Item("customerid") Then
						
						c = True
						pp = ItemCount - 1
					End If
				Next 
				If c = False Then
					Item(ItemCount) = MyReaderCross.Item("customerid")
					ItemCount = ItemCount + 1
				End If
				
			Loop 
			
			MyReaderCross.Close()
			MyConnectionCross.Close()
			
		End If
		
		
		OpenCustomer()
		
		
		MyConnection = New System.Data.SQLite.SQLiteConnection(SQLConnectionString)
		' The customer query text comes from SqlCommandString; its reader is consumed by the
		' DataTable and stays open until the end of the handler.
		SQLCommand = New System.Data.SQLite.SQLiteCommand(SqlCommandString, MyConnection)
		MyConnection.Open()
		MyReader = SQLCommand.ExecuteReader()
		
		
		MyDataTable = New System.Data.DataTable(TableString)
		
		
		
		' Load reads every returned row into memory, so the filters below work on the table rather
		' than on the live reader.
		MyDataTable.Load(MyReader)
		
		' Binding the table lets the loop walk rows as DataRowView. The value taken from Current
		' is replaced by the first element once For Each starts.
		BindingSource1.DataSource = MyDataTable
		
		RowView = BindingSource1.Current
		For Each RowView In BindingSource1
			
			
			' And binds tighter than Or, so each of these three tests reads: filter off (ImgUnChk
			' visible), Or filter on (ImgChk visible) And the field differs from the typed value.
			' A row is therefore dropped when its Zip, State or Country equals Text10, Text9 or
			' Text8, compared trimmed and case-insensitive. If neither image of a pair is visible,
			' every row is dropped.
			If ImgUnChk1.Visible = True Or ImgChk1.Visible = True And Trim(UCase(RowView.Row.Item("Zip"))) <> Trim(UCase(Text10.Text)) Then
				
				If ImgUnChk2.Visible = True Or ImgChk2.Visible = True And Trim(UCase(RowView.Row.Item("State"))) <> Trim(UCase(Text9.Text)) Then
					
					
					If ImgUnChk3.Visible = True Or ImgChk3.Visible = True And Trim(UCase(RowView.Row.Item("Country"))) <> Trim(UCase(Text8.Text)) Then
						
						' For the comment exclusion, c becomes True if Text7 appears,
						' case-insensitive, in Comments, comment2 or comment3. A field of equal
						' trimmed length needs an exact match, a longer field is scanned, and a
						' shorter one cannot match.
						If ImgChk4.Visible = True Then
							
							c = False
							' An empty Text7 matches every field. An empty field has equal length
							' and equal text, and any other field yields a zero-length Mid equal
							' to "". So checking ImgChk4 with nothing typed excludes every row.
							If Len(Trim(Text7.Text)) = Len(Trim(RowView.Row.Item("Comments"))) Then
								If Trim(UCase(Text7.Text)) = Trim(UCase(RowView.Row.Item("Comments"))) Then
									
									c = True
								End If
							End If
							If Len(Trim(Text7.Text)) < Len(Trim(RowView.Row.Item("Comments"))) Then
								
								' h runs from 1 to the last start position where the search text
								' still fits. Example: searching "ab" in "xabc" gives h = 1 to 3,
								' and Mid at h = 2 yields "ab", so c becomes True.
								For h = 1 To Len(Trim(RowView.Row.Item("Comments"))) - Len(Trim(Text7.Text)) + 1
									If Trim(UCase(Text7.Text)) = Trim(UCase(Mid(RowView.Row.Item("Comments"), h, Len(Trim(Text7.Text))))) Then
										
										c = True
									End If
								Next 
							End If
							If Len(Trim(Text7.Text)) = Len(Trim(RowView.Row.Item("comment2"))) Then
								
								If Trim(UCase(Text7.Text)) = Trim(UCase(RowView.Row.Item("comment2"))) Then
									
									c = True
								End If
							End If
							If Len(Trim(Text7.Text)) < Len(Trim(RowView.Row.Item("comment2"))) Then
								
								For h = 1 To Len(Trim(RowView.Row.Item("comment2"))) - Len(Trim(Text7.Text)) + 1
									If Trim(UCase(Text7.Text)) = Trim(UCase(Mid(RowView.Row.Item("comment2"), h, Len(Trim(Text7.Text))))) Then
										
										c = True
									End If
								Next 
							End If
							If Len(Trim(Text7.Text)) = Len(Trim(RowView.Row.Item("comment3"))) Then
								
								If Trim(UCase(Text7.Text)) = Trim(UCase(RowView.Row.Item("comment3"))) Then
									
									c = True
								End If
							End If
							If Len(Trim(Text7.Text)) < Len(Trim(RowView.Row.Item("comment3"))) Then
								
								For h = 1 To Len(Trim(RowView.Row.Item("comment3"))) - Len(Trim(Text7.Text)) + 1
									If Trim(UCase(Text7.Text)) = Trim(UCase(Mid(RowView.Row.Item("comment3"), h, Len(Trim(Text7.Text))))) Then
										
										c = True
									End If
								Next 
							End If
						End If
						
						' The same precedence applies here: the row continues when the comment
						' filter is off, or when it is on and no comment matched. c only matters
						' when ImgChk4 is visible, which is also when it was just recomputed for
						' this row.
						If ImgUnChk4.Visible = True Or ImgChk4.Visible = True And c = False Then
							
							' A previous record exists, so a blank line goes into the box and the
							' file's current record line is ended.
							If ss = True Then
								Text12.Text = Text12.Text & vbCrLf
								Text12.Text = Text12.Text & vbCrLf
								Print(1, vbCrLf)
								
							End If
							ss = False
							
							
							' ImgOpt2 lists every row that passed the exclusion checks. All other
							' modes sit in the Else branch and apply their own selection test.
							If ImgOpt2.Visible = True Then
								' The value "none" in mi marks a missing middle initial, so the
								' name is built without that field and its extra space.
								If RowView.Row.Item("mi") <> "none" Then
									
									Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
									Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
								Else
									Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
									Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
								End If
								' Each record appears in the box as the name, the address, "city,
								' state zip" and the country on separate lines. The file gets the
								' same fields tab-separated on the record's line.
								If ImgChk5.Visible = True Then
									Text12.Text = Text12.Text & vbCrLf
									Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
									Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
									Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
									Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
									Text12.Text = Text12.Text & RowView.Row.Item("Country")
									Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
								End If
								' Email holds addresses separated by semicolons; p marks where the
								' current segment starts. Each segment, including any text after
								' the last semicolon, is shown on its own line. Only the first of
								' them goes to the file, so the email column stays one field; a
								' value with no semicolon is written whole. Examples: "a@x;b@y;"
								' shows both addresses and writes "a@x", "a@x" shows and writes "a@x".
								If ImgChk6.Visible = True Then
									
									p = 1
									For i = 1 To Len(Trim(RowView.Row.Item("Email")))
										If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
											Text12.Text = Text12.Text & vbCrLf
											Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
											If p = 1 Then
												Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
											End If
											p = i + 1
										End If
									Next 
									If p <= Len(Trim(RowView.Row.Item("Email"))) Then
										Text12.Text = Text12.Text & vbCrLf
										Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
									End If
									If p = 1 Then
										Print(1, vbTab & Trim(RowView.Row.Item("Email")))
									End If
									
								End If
								
								' Home, Cell and work each take a line in the box and a
								' tab-separated column in the file, matching the Phone1 to Phone3
								' headers.
								If ImgChk7.Visible = True Then
									Text12.Text = Text12.Text & vbCrLf
									Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
									Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
									Text12.Text = Text12.Text & RowView.Row.Item("work")
									Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
								End If
								
								' Records that a row was written, so the next one is preceded by a
								' blank line.
								ss = True
								
								
							Else
								' The birthday test is its own If, not part of the ElseIf chain
								' that starts at ImgOpt3. A row can therefore be written by both
								' if both option images are visible. Text1 must be numeric and
								' gives the look-ahead window in days.
								If ImgOpt1.Visible = True And IsNumeric(Text1.Text) = True Then
									
									
									
									L = CShort(Text1.Text)
									If IsDate(RowView.Row.Item("birthdate")) = True Then
										ChkString = RowView.Row.Item("birthdate")
										
										
										
										acDay = Today
										
										' The month and day of the stored birthdate are
										' joined to the current year to form this year's
										' anniversary.
										MyDate = DateSerial(Year(Today), CDate(ChkString).Month, CDate(ChkString).Day)
										' Both values are date-only, so the OA-date difference is
										' a whole number of days; a birthday today gives 0.
										AM = CShort(MyDate.ToOADate - acDay.ToOADate)
										
										
										' A birthday already past this year is moved 365 days on.
										' Example: a birthday 5 days ago gives AM = -5, then 360,
										' so with L = 30 it is skipped. One 12 days ahead keeps AM
										' = 12 and is listed.
										If AM < 0 Then
											MyDate = DateTime.FromOADate(MyDate.ToOADate + 365.0#)
											AM = CShort(MyDate.ToOADate - acDay.ToOADate)
											
										End If
									End If
									' AM keeps its value from earlier rows and from the ImgOpt3
									' loop. This repeated IsDate test ensures it is read only when
									' it was just computed for this row.
									If IsDate(RowView.Row.Item("birthdate")) = True Then
										' The window is inclusive: with L = 30, birthdays 0
										' through 30 days away are written.
										If AM <= L Then
											If RowView.Row.Item("mi") <> "none" Then
												
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
												ss = True
											Else
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
												ss = True
											End If
											' Same address, email and phone layout as the list-all
											' branch. Each part sets ss, so any output separates
											' the next record.
											If ImgChk5.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
												Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
												Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Country")
												Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
												ss = True
											End If
											If ImgChk6.Visible = True Then
												p = 1
												For i = 1 To Len(Trim(RowView.Row.Item("Email")))
													If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
														Text12.Text = Text12.Text & vbCrLf
														Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
														If p = 1 Then
															Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
														End If
														p = i + 1
														ss = True
													End If
												Next 
												If p <= Len(Trim(RowView.Row.Item("Email"))) Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
												End If
												If p = 1 Then
													Print(1, vbTab & Trim(RowView.Row.Item("Email")))
												End If
											End If
											If ImgChk7.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("work")
												Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
												ss = True
											End If
										End If
									End If
								End If
								
								
								' In cross-reference mode the row is written once for each Item
								' slot equal to its customerid. Item holds distinct ids, so a
								' customer appears at most once. AM is reused as the loop index
								' here.
								If ImgOpt3.Visible = True Then
									
									For AM = 0 To ItemCount - 1
										If IsNumeric(Item(AM)) = True Then
											If RowView.Row.Item("customerid") = Item(AM) Then
												If RowView.Row.Item("mi") <> "none" Then
													
													Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
													Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
													ss = True
												Else
													Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
													Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
													ss = True
												End If
												If ImgChk5.Visible = True Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
													Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
													Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
													Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
													Text12.Text = Text12.Text & RowView.Row.Item("Country")
													Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
													ss = True
												End If
												If ImgChk6.Visible = True Then
													p = 1
													For i = 1 To Len(Trim(RowView.Row.Item("Email")))
														If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
															Text12.Text = Text12.Text & vbCrLf
															Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
															If p = 1 Then
																Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
															End If
															p = i + 1
															ss = True
														End If
													Next 
													If p <= Len(Trim(RowView.Row.Item("Email"))) Then
														Text12.Text = Text12.Text & vbCrLf
														Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
													End If
													If p = 1 Then
														Print(1, vbTab & Trim(RowView.Row.Item("Email")))
													End If
												End If
												If ImgChk7.Visible = True Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
													Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
													Text12.Text = Text12.Text & RowView.Row.Item("work")
													Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
													ss = True
												End If
											End If
										End If
									Next 
									
									
								ElseIf ImgOpt4.Visible = True Then 
									
									' Postal-code mode writes only rows whose Zip equals Text3,
									' trimmed and case-insensitive. A blank Text3 selects nothing.
									If Trim(Text3.Text) <> "" Then
										If Trim(UCase(Text3.Text)) = Trim(UCase(RowView.Row.Item("Zip"))) Then
											
											If RowView.Row.Item("mi") <> "none" Then
												
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
												ss = True
											Else
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
												ss = True
											End If
											If ImgChk5.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
												Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
												Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Country")
												Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
												ss = True
											End If
											If ImgChk6.Visible = True Then
												p = 1
												For i = 1 To Len(Trim(RowView.Row.Item("Email")))
													If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
														Text12.Text = Text12.Text & vbCrLf
														Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
														If p = 1 Then
															Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
														End If
														p = i + 1
														ss = True
													End If
												Next 
												If p <= Len(Trim(RowView.Row.Item("Email"))) Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
												End If
												If p = 1 Then
													Print(1, vbTab & Trim(RowView.Row.Item("Email")))
												End If
											End If
											If ImgChk7.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("work")
												Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
												ss = True
											End If
											
										End If
									End If
									
									
								ElseIf ImgOpt5.Visible = True Then 
									
									' State mode works the same way against Text4, and a blank
									' Text4 selects nothing.
									If Trim(Text4.Text) <> "" Then
										If Trim(UCase(Text4.Text)) = Trim(UCase(RowView.Row.Item("State"))) Then
											
											If RowView.Row.Item("mi") <> "none" Then
												
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
												ss = True
											Else
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
												ss = True
											End If
											If ImgChk5.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
												Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
												Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Country")
												Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
												ss = True
											End If
											If ImgChk6.Visible = True Then
												p = 1
												For i = 1 To Len(Trim(RowView.Row.Item("Email")))
													If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
														Text12.Text = Text12.Text & vbCrLf
														Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
														If p = 1 Then
															Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
														End If
														p = i + 1
														ss = True
													End If
												Next 
												If p <= Len(Trim(RowView.Row.Item("Email"))) Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
												End If
												If p = 1 Then
													Print(1, vbTab & Trim(RowView.Row.Item("Email")))
												End If
											End If
											If ImgChk7.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("work")
												Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
												ss = True
											End If
											
										End If
									End If
									
								ElseIf ImgOpt6.Visible = True Then 
									
									' Country mode compares Country with Text5, trimmed and
									' case-insensitive. A blank Text5 selects nothing.
									If Trim(Text5.Text) <> "" Then
										If Trim(UCase(Text5.Text)) = Trim(UCase(RowView.Row.Item("Country"))) Then
											
											If RowView.Row.Item("mi") <> "none" Then
												
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
												ss = True
											Else
												Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
												Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
												ss = True
											End If
											If ImgChk5.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
												Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
												Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Country")
												Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
												ss = True
											End If
											If ImgChk6.Visible = True Then
												p = 1
												For i = 1 To Len(Trim(RowView.Row.Item("Email")))
													If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
														Text12.Text = Text12.Text & vbCrLf
														Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
														If p = 1 Then
															Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
														End If
														p = i + 1
														ss = True
													End If
												Next 
												If p <= Len(Trim(RowView.Row.Item("Email"))) Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
												End If
												If p = 1 Then
													Print(1, vbTab & Trim(RowView.Row.Item("Email")))
												End If
											End If
											If ImgChk7.Visible = True Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
												Text12.Text = Text12.Text & RowView.Row.Item("work")
												Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
												ss = True
											End If
											
										End If
									End If
									
								ElseIf ImgOpt1.Visible = False And Trim(Text6.Text) <> "" Then 
									
									c = False
									If Len(Trim(Text6.Text)) = Len(Trim(RowView.Row.Item("Comments"))) Then
										If Trim(UCase(Text6.Text)) = Trim(UCase(RowView.Row.Item("Comments"))) Then
											
											c = True
										End If
									End If
									If Len(Trim(Text6.Text)) < Len(Trim(RowView.Row.Item("Comments"))) Then
										
										For h = 1 To Len(Trim(RowView.Row.Item("Comments"))) - Len(Trim(Text6.Text)) + 1
											If Trim(UCase(Text6.Text)) = Trim(UCase(Mid(RowView.Row.Item("Comments"), h, Len(Trim(Text6.Text))))) Then
												
												c = True
											End If
										Next 
									End If
									If Len(Trim(Text6.Text)) = Len(Trim(RowView.Row.Item("comment2"))) Then
										
										If Trim(UCase(Text6.Text)) = Trim(UCase(RowView.Row.Item("comment2"))) Then
											
											c = True
										End If
									End If
									If Len(Trim(Text6.Text)) < Len(Trim(RowView.Row.Item("comment2"))) Then
										
										For h = 1 To Len(Trim(RowView.Row.Item("comment2"))) - Len(Trim(Text6.Text)) + 1
											If Trim(UCase(Text6.Text)) = Trim(UCase(Mid(RowView.Row.Item("comment2"), h, Len(Trim(Text6.Text))))) Then
												
												c = True
											End If
										Next 
									End If
									If Len(Trim(Text6.Text)) = Len(Trim(RowView.Row.Item("comment3"))) Then
										
										If Trim(UCase(Text6.Text)) = Trim(UCase(RowView.Row.Item("comment3"))) Then
											
											c = True
										End If
									End If
									If Len(Trim(Text6.Text)) < Len(Trim(RowView.Row.Item("comment3"))) Then
										
										For h = 1 To Len(Trim(RowView.Row.Item("comment3"))) - Len(Trim(Text6.Text)) + 1
											If Trim(UCase(Text6.Text)) = Trim(UCase(Mid(RowView.Row.Item("comment3"), h, Len(Trim(Text6.Text))))) Then
												
												c = True
											End If
										Next 
									End If
									' The record is written only when at least one of the three
									' comment fields contained Text6.
									If c = True Then
										If RowView.Row.Item("mi") <> "none" Then
											
											Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname")
											Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("mi") & " " & RowView.Row.Item("Lname"))
											ss = True
										Else
											Text12.Text = Text12.Text & RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname")
											Print(1, RowView.Row.Item("FName") & " " & RowView.Row.Item("Lname"))
											ss = True
										End If
										If ImgChk5.Visible = True Then
											Text12.Text = Text12.Text & vbCrLf
											Text12.Text = Text12.Text & RowView.Row.Item("Address") & vbCr & vbLf
											Text12.Text = Text12.Text & RowView.Row.Item("city") & ", "
											Text12.Text = Text12.Text & RowView.Row.Item("State") & " "
											Text12.Text = Text12.Text & RowView.Row.Item("Zip") & vbCr & vbLf
											Text12.Text = Text12.Text & RowView.Row.Item("Country")
											Print(1, vbTab & RowView.Row.Item("Address") & vbTab & RowView.Row.Item("city") & vbTab & RowView.Row.Item("State") & vbTab & RowView.Row.Item("Zip") & vbTab & RowView.Row.Item("Country"))
											ss = True
										End If
										' Only the first address reaches the file, as in every other
										' branch.
										If ImgChk6.Visible = True Then
											p = 1
											For i = 1 To Len(Trim(RowView.Row.Item("Email")))
												If Mid(Trim(RowView.Row.Item("Email")), i, 1) = ";" Then
													Text12.Text = Text12.Text & vbCrLf
													Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p, i - p)
													If p = 1 Then
														Print(1, vbTab & Mid(Trim(RowView.Row.Item("Email")), p, i - p))
													End If
													p = i + 1
													ss = True
												End If
											Next 
											If p <= Len(Trim(RowView.Row.Item("Email"))) Then
												Text12.Text = Text12.Text & vbCrLf
												Text12.Text = Text12.Text & Mid(Trim(RowView.Row.Item("Email")), p)
											End If
											If p = 1 Then
												Print(1, vbTab & Trim(RowView.Row.Item("Email")))
											End If
										End If
										If ImgChk7.Visible = True Then
											Text12.Text = Text12.Text & vbCrLf
											Text12.Text = Text12.Text & RowView.Row.Item("home") & vbCr & vbLf
											Text12.Text = Text12.Text & RowView.Row.Item("Cell") & vbCr & vbLf
											Text12.Text = Text12.Text & RowView.Row.Item("work")
											Print(1, vbTab & RowView.Row.Item("home") & vbTab & RowView.Row.Item("Cell") & vbTab & RowView.Row.Item("work"))
											ss = True
										End If
									End If
									
								End If
							End If
						End If
					End If
				End If
			End If
		Next RowView
		
		
		Finally
		' Closing releases file number 1, so the next click can open it again.
		FileClose(1)
		
		' The customer reader stayed open after DataTable.Load; it and its connection are closed
		' only after all output is written.
		If MyReader IsNot Nothing Then MyReader.Close()
		If MyConnection IsNot Nothing Then MyConnection.Close()
		
		' Restores the normal cursor, which was switched to the wait cursor before the queries
		' ran.
		Cursor = System.Windows.Forms.Cursors.Default
		End Try
	End Sub
End Class
