Option Strict Off
Option Explicit On

Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

Partial Friend Class Form56
	Inherits System.Windows.Forms.Form

	''' <summary>
	''' Suggests a cell number while the user types. It finds the lowest stored cell that starts
	''' with the typed text, appends the rest of that number and selects the appended part, so the
	''' next keystroke replaces it.
	''' </summary>
	Private Sub Text5_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.TextChanged
		If AutoComplete Then
			
			' The flag is cleared before Text5.Text is set below, because that assignment raises
			' TextChanged again. With the flag off, the nested call skips the query and does not
			' recurse.
			AutoComplete = False
			If Trim(Text5.Text) <> "" Then
				SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
				Dim e, Start, Length As Short
				Dim SQLcon As New SQLiteConnection(SQLConnectionString)
				Dim SQLcmd As New SQLiteCommand("SELECT * FROM Customer WHERE cell LIKE @Text5 ORDER BY cell", SQLcon)
				' The trailing % turns this into a prefix match, and ORDER BY cell puts the lowest
				' matching number first. SQLite's LIKE ignores ASCII case, so the typed characters
				' stay as they are and only the suffix comes from the database.
				SQLcmd.Parameters.AddWithValue("@Text5", Text5.Text & "%")
				SQLcon.Open()
				Dim dataReader As SQLiteDataReader = SQLcmd.ExecuteReader()
				Dim t As New DataTable(TableString)
				t.Load(dataReader)
				' The loaded rows become the BindingSource's list, and its first row is the one
				' used for the completion.
				BindingSource1.DataSource = t
				Dim current As DataRowView = BindingSource1.Current
				If BindingSource1.Count > 0 Then
					BindingSource1.MoveFirst()
					current = BindingSource1.Current
					' Example: typed "555-12" (Start 6) and first match "555-1234" (Length 8)
					' gives e = 2. The code appends "34", puts the caret at 6 and selects 2
					' characters.
					Length = Len(current.Row.Item("Cell"))
					Start = Len(Text5.Text)
					e = Length - Start
					Text5.Text = Text5.Text & Microsoft.VisualBasic.Right(current.Row("Cell"), e)
					Text5.SelectionStart = Start
					Text5.SelectionLength = e
				End If
				dataReader.Close()
				SQLcon.Close()
			End If
		End If

		' Completion is switched back on only when the setting is on. This also ends the
		' one-keystroke suppression set in KeyPress.
		If AutoCompleteSetting = True Then
			AutoComplete = True
		End If
	End Sub
	
	''' <summary>
	''' Delete, Backspace or Escape in a non-empty box turns completion off, so the TextChanged that
	''' follows does not re-append a suggestion the user just removed. For example, if "555-12" was
	''' completed to "555-1234" with "34" selected, Backspace deletes "34" and the box stays
	''' "555-12".
	''' </summary>
	Private Sub Text5_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text5.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Trim(Text5.Text) <> "" Then
			If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
				AutoComplete = False
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		' A zero key code is swallowed by marking the event handled.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' When focus leaves the box, this loads the customer whose cell exactly matches the box text
	''' into the form.
	''' </summary>
	Private Sub Text5_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text5.Leave
		AutoComplete = False
		Dim a As Short
		Dim Start As Short = 1
		
		' Blank entries, the "(000)000-0000" placeholder and the "none" marker are skipped. The
		' load also runs only while Button18 is hidden, and the loop below shows it, so a record
		' loads once until something hides Button18 again.
		If Trim(Text5.Text) <> "" And Trim(Text5.Text) <> "(000)000-0000" And Trim(Text5.Text) <> "none" And Button18.Visible = False Then
			OpenCustomer()
			
			Dim SQLcon As New SQLiteConnection(SQLConnectionString)
			' The match is exact but ignores case, because both the column and the trimmed
			' parameter are uppercased.
			Dim SQLcmd As New SQLiteCommand("SELECT * FROM Customer WHERE upper(Cell) = @Text5", SQLcon)
			SQLcmd.Parameters.AddWithValue("@Text5", UCase(Trim(Text5.Text)))
			SQLcon.Open()
			Dim dataReader As SQLiteDataReader = SQLcmd.ExecuteReader()
			
			' Drawing of the e-mail list is suspended while it is cleared and refilled.
			Combo1.BeginUpdate()
			
			' If several customers share the number, only the first row read is loaded.
			Do While dataReader.Read
				' "none" marks an empty column. The middle initial is cleared for it, while the
				' other fields below keep whatever they already showed.
				If Trim(UCase(dataReader.Item("mi"))) <> "NONE" Then
					Text12.Text = Trim(dataReader.Item("mi"))
				Else
					Text12.Text = ""
				End If
				Text4.Text = dataReader.Item("customerid")
				Text1.Text = dataReader.Item("FName")
				Text2.Text = dataReader.Item("Lname")
				' Only a true flag swaps the images; a false flag leaves them as they were.
				If dataReader.Item("specialssent") Then
					ImgChk1.Visible = True
					ImgUnChk1.Visible = False
				End If
				If Trim(dataReader.Item("Address")) <> "none" Then
					Text9.Text = dataReader.Item("Address")
				End If
				If Trim(dataReader.Item("city")) <> "none" Then
					Text8.Text = dataReader.Item("city")
				End If
				If Trim(dataReader.Item("State")) <> "none" Then
					Text13.Text = dataReader.Item("State")
				End If
				If Trim(dataReader.Item("Zip")) <> "none" Then
					Text14.Text = dataReader.Item("Zip")
				End If
				If Trim(dataReader.Item("Country")) <> "none" Then
					Text15.Text = dataReader.Item("Country")
				End If
				' Setting text boxes here raises their TextChanged handlers, but AutoComplete was
				' cleared at the start of this handler, so no suggestion queries run.
				If Trim(dataReader.Item("home")) <> "none" Then
					Text3.Text = dataReader.Item("home")
				End If
				If Trim(dataReader.Item("work")) <> "none" Then
					Text7.Text = dataReader.Item("work")
				End If
				Combo1.Items.Clear()
				If Trim(dataReader.Item("Email")) <> "none" Then
					Start = 1
					For a = 1 To Len(Trim(dataReader.Item("Email")))
						If Mid(Trim(dataReader.Item("Email")), a, 1) = ";" Then
							Combo1.Items.Add(Mid(Trim(dataReader.Item("Email")), Start, a - Start))
							Start = a + 1
						End If
					Next a
					Combo1.Text = VB6.GetItemString(Combo1, 0)
				End If
				If Trim(dataReader.Item("birthdate")) <> "none" Then
					Text16.Text = dataReader.Item("birthdate")
				End If
				If Trim(dataReader.Item("Picture")) <> "none" Then
					Text17.Text = dataReader.Item("Picture")
				End If
				If Trim(dataReader.Item("Comments")) <> "none" Then
					Text6.Text = dataReader.Item("Comments")
				End If
				If Trim(dataReader.Item("Comment2")) <> "none" Then
					Text10.Text = dataReader.Item("Comment2")
				End If
				If Trim(dataReader.Item("comment3")) <> "none" Then
					Text11.Text = dataReader.Item("comment3")
				End If
				' These visibility changes mark a record as loaded. While Button18 is visible, the
				' Leave handlers load nothing more.
				Button19.Visible = False
				Button18.Visible = True
				Button17.Visible = True
				Exit Do
			Loop 
			
			Combo1.EndUpdate()
			dataReader.Close()
			SQLcon.Close()
		End If
		If AutoCompleteSetting = True Then
			AutoComplete = True
		End If
	End Sub
	
	''' <summary>
	''' Works the same way as the cell completion, but prefix-matches and orders on the work column.
	''' </summary>
	Private Sub Text7_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.TextChanged
		If AutoComplete Then
			
			AutoComplete = False
			If Trim(Text7.Text) <> "" Then
				SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
				Dim e, Start, Length As Short
				Dim SQLcon As New SQLiteConnection(SQLConnectionString)
				Dim SQLcmd As New SQLiteCommand("SELECT * FROM Customer WHERE [Work] LIKE @Text7 ORDER BY work", SQLcon)
				SQLcmd.Parameters.AddWithValue("@Text7", Text7.Text & "%")
				SQLcon.Open()
				Dim dataReader As SQLiteDataReader = SQLcmd.ExecuteReader()
				Dim t As New DataTable(TableString)
				t.Load(dataReader)
				BindingSource1.DataSource = t
				Dim current As DataRowView = BindingSource1.Current
				If BindingSource1.Count > 0 Then
					BindingSource1.MoveFirst()
					current = BindingSource1.Current
					Length = Len(current.Row.Item("work"))
					Start = Len(Text7.Text)
					e = Length - Start
					Text7.Text = Text7.Text & Microsoft.VisualBasic.Right(current.Row("work"), e)
					Text7.SelectionStart = Start
					Text7.SelectionLength = e
				End If
				dataReader.Close()
				SQLcon.Close()
			End If
		End If

		If AutoCompleteSetting = True Then
			AutoComplete = True
		End If
	End Sub
	
	''' <summary>
	''' Uses the same Delete, Backspace and Escape suppression as the cell box, here for the work
	''' box.
	''' </summary>
	Private Sub Text7_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text7.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Trim(Text7.Text) <> "" Then
			If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
				AutoComplete = False
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	''' <summary>
	''' Works the same way as leaving the cell box, but matches on the work column. Here the Cell
	''' column fills Text5, and work is not copied back into Text7.
	''' </summary>
	Private Sub Text7_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text7.Leave
		AutoComplete = False
		Dim a As Short
		Dim Start As Short = 1
		
		If Trim(Text7.Text) <> "" And Trim(Text7.Text) <> "(000)000-0000" And Trim(Text7.Text) <> "none" And Button18.Visible = False Then
			OpenCustomer()
			
			Dim SQLcon As New SQLiteConnection(SQLConnectionString)
			Dim SQLcmd As New SQLiteCommand("SELECT * FROM Customer WHERE upper(work) = @Text7", SQLcon)
			SQLcmd.Parameters.AddWithValue("@Text7", UCase(Trim(Text7.Text)))
			SQLcon.Open()
			Dim dataReader As SQLiteDataReader = SQLcmd.ExecuteReader()
			
			Combo1.BeginUpdate()
			
			Do While dataReader.Read
				If Trim(UCase(dataReader.Item("mi"))) <> "NONE" Then
					Text12.Text = Trim(dataReader.Item("mi"))
				Else
					Text12.Text = ""
				End If
				Text4.Text = dataReader.Item("customerid")
				Text1.Text = dataReader.Item("FName")
				Text2.Text = dataReader.Item("Lname")
				If dataReader.Item("specialssent") Then
					ImgChk1.Visible = True
					ImgUnChk1.Visible = False
				End If
				If Trim(dataReader.Item("Address")) <> "none" Then
					Text9.Text = dataReader.Item("Address")
				End If
				If Trim(dataReader.Item("city")) <> "none" Then
					Text8.Text = dataReader.Item("city")
				End If
				If Trim(dataReader.Item("State")) <> "none" Then
					Text13.Text = dataReader.Item("State")
				End If
				If Trim(dataReader.Item("Zip")) <> "none" Then
					Text14.Text = dataReader.Item("Zip")
				End If
				If Trim(dataReader.Item("Country")) <> "none" Then
					Text15.Text = dataReader.Item("Country")
				End If
				If Trim(dataReader.Item("home")) <> "none" Then
					Text3.Text = dataReader.Item("home")
				End If
				' Setting Text5 raises its TextChanged, but AutoComplete was cleared at the start
				' of this handler, so no cell suggestion runs.
				If Trim(dataReader.Item("Cell")) <> "none" Then
					Text5.Text = dataReader.Item("Cell")
				End If
				Combo1.Items.Clear()
				If Trim(dataReader.Item("Email")) <> "none" Then
					Start = 1
					For a = 1 To Len(Trim(dataReader.Item("Email")))
						If Mid(Trim(dataReader.Item("Email")), a, 1) = ";" Then
							Combo1.Items.Add(Mid(Trim(dataReader.Item("Email")), Start, a - Start))
							Start = a + 1
						End If
					Next a
					Combo1.Text = VB6.GetItemString(Combo1, 0)
				End If
				If Trim(dataReader.Item("birthdate")) <> "none" Then
					Text16.Text = dataReader.Item("birthdate")
				End If
				If Trim(dataReader.Item("Picture")) <> "none" Then
					Text17.Text = dataReader.Item("Picture")
				End If
				If Trim(dataReader.Item("Comments")) <> "none" Then
					Text6.Text = dataReader.Item("Comments")
				End If
				If Trim(dataReader.Item("Comment2")) <> "none" Then
					Text10.Text = dataReader.Item("Comment2")
				End If
				If Trim(dataReader.Item("comment3")) <> "none" Then
					Text11.Text = dataReader.Item("comment3")
				End If
				Button19.Visible = False
				Button18.Visible = True
				Button17.Visible = True
				Exit Do
			Loop 
			
			Combo1.EndUpdate()
			dataReader.Close()
			SQLcon.Close()
		End If
		If AutoCompleteSetting = True Then
			AutoComplete = True
		End If
	End Sub
	
	''' <summary>
	''' Completes city names in the same way. Example: typed "Bos" (Start 3) with first match
	''' "Boston" (Length 6) gives e = 3, so the code appends "ton" and selects those three
	''' characters.
	''' </summary>
	Private Sub Text8_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text8.TextChanged
		If AutoComplete Then
			
			AutoComplete = False
			If Trim(Text8.Text) <> "" Then
				SQLConnectionString = "Data Source=" & dbpath & ";Password=rm321"
				Dim e, Start, Length As Short
				Dim SQLcon As New SQLiteConnection(SQLConnectionString)
				Dim SQLcmd As New SQLiteCommand("SELECT * FROM Customer WHERE city LIKE @Text8 ORDER BY city", SQLcon)
				SQLcmd.Parameters.AddWithValue("@Text8", Text8.Text & "%")
				SQLcon.Open()
				Dim dataReader As SQLiteDataReader = SQLcmd.ExecuteReader()
				Dim t As New DataTable(TableString)
				t.Load(dataReader)
				BindingSource1.DataSource = t
				Dim current As DataRowView = BindingSource1.Current
				If BindingSource1.Count > 0 Then
					BindingSource1.MoveFirst()
					current = BindingSource1.Current
					Length = Len(current.Row.Item("city"))
					Start = Len(Text8.Text)
					e = Length - Start
					Text8.Text = Text8.Text & Microsoft.VisualBasic.Right(current.Row("city"), e)
					Text8.SelectionStart = Start
					Text8.SelectionLength = e
				End If
				dataReader.Close()
				SQLcon.Close()
			End If
		End If

		If AutoCompleteSetting = True Then
			AutoComplete = True
		End If
	End Sub
	
	''' <summary>
	''' Uses the same Delete, Backspace and Escape suppression for the city box, so a removed city
	''' suggestion is not re-added on the next change.
	''' </summary>
	Private Sub Text8_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text8.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		If Trim(Text8.Text) <> "" Then
			If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
				AutoComplete = False
			End If
		End If
		eventArgs.KeyChar = Chr(KeyAscii)
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
End Class
