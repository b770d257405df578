Option Strict Off
Option Explicit On
imports vb = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports DAO
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.ApplicationServices
imports System.Data.SQLite

Partial Class Sales
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Saves the sale named in Combo2: it checks the name, looks for an existing sale with that
	''' name, checks the numbers for the chosen discount option, then writes the sale row, the
	''' inventory tags and the date, time and weekday rows. An existing sale is replaced: its rows
	''' are deleted and written again from the form. A new name only gets inserts. Afterwards the
	''' form is cleared through Button20_Click.
	''' </summary>
	Private Sub Button18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button18.Click
		Dim SaleBuyQty As String
		Dim SalePercentOff As String
		Dim NewSaleBuyQty As String
		Dim NewSalePercentOff As String
		Dim NUMLOOPS As Integer
		
		
		' Shifts the button down one pixel, waits 0.04 seconds, then moves it back, so a click
		' looks like a press. Button20 and Button19 do the same.
		Button18.Top = Button18.Top + 1
		
		
		Call Pause(0.04)
		Button18.Top = Button18.Top - 1
		
		
		' The placeholder text counts as no name, the same as a blank entry. Button20_Click puts
		' the placeholder back, so a cleared form cannot be saved until a name is typed or picked.
		If (Microsoft.VisualBasic.Trim(Combo2.Text) <> "Name a New or Select an Existing Sale") And (Microsoft.VisualBasic.Trim(Combo2.Text) <> "") Then
			
			
			' found is not declared in this method, so it is reset here before the scan. Otherwise
			' a match left over from an earlier save would route a new name into the replace
			' branch.
			found = False
			' The connection and the query text below are read from SQLConnectionString and
			' SqlCommandString right after this call. So the call must come before them.
			Call OpenAutomatedSales()
			
			Dim Connection As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
			Dim FetchRS As SQLiteCommand = New SQLiteCommand(SqlCommandString, Connection)
			
			Connection.Open()
			Dim MyReader as SQLiteDataReader = FetchRS.ExecuteReader
			
			
			do while MyReader.Read
				' Names are compared trimmed and in upper case. " summer sale" therefore matches a
				' stored "Summer Sale" and takes the replace branch rather than creating a second
				' sale.
				If UCase(Trim(Combo2.Text)) = UCase(Trim(MyReader("SaleName").ToString)) Then
					found = True
					Exit Do
				End If
				
			loop
			' The reader and its connection are closed before any writing starts. Each branch
			' below opens a new connection.
			MyReader.Close
			Connection.Close
			
			' Validation runs before any write, so a rejected value leaves the database untouched.
			' Options 1 and 2 have fixed values and are not checked.
			If ImgOpt3.Visible Then
				If IsNumeric(TextBox2.Text) Then
					' A valid percentage lies in the range 0 < x <= 100. For example "0" and "150"
					' are rejected, while "0.5" and "100" pass. A rejected box is emptied and
					' focused, and the method exits.
					If Val(TextBox2.Text) <= 0 Or Val(TextBox2.Text) > 100 Then
						MsgBox("Your percentage number is off bounds [acceptable limits are above 0 and up to 100]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
						TextBox2.Text = ""
						TextBox2.Focus()
						Exit Sub
					End If
				Else
					MsgBox("The percentage OFF value needs to be numeric [a number]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
					TextBox2.Text = ""
					TextBox2.Focus()
					Exit Sub
				End If
				
			ElseIf ImgOpt4.Visible Then
				If IsNumeric(TextBox3.Text) Then
					' The quantity may be zero, since only negative values are rejected. For
					' example "-2" fails while "0" and "3" pass. The percentage in Text10 follows
					' the same 0 < x <= 100 rule as the other options.
					If Val(TextBox3.Text) < 0 Then
						MsgBox("The required quantity of purchased items cannot be a negative number", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
						TextBox3.Text = ""
						TextBox3.Focus()
						Exit Sub
					End If
					If IsNumeric(Text10.Text) Then
						If Val(Text10.Text) <= 0 Or Val(Text10.Text) > 100 Then
							MsgBox("Your percentage number is off bounds [acceptable limits are above 0 and up to 100]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
							Text10.Text = ""
							Text10.Focus()
							Exit Sub
						End If
					Else
						MsgBox("The percentage OFF value needs to be numeric [a number]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
						Text10.Text = ""
						Text10.Focus()
						Exit Sub
					End If
				Else
					MsgBox("The required quantity of purchased items needs to be numeric value [a number]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
					TextBox3.Text = ""
					TextBox3.Focus()
					Exit Sub
				End If
				
				
			ElseIf ImgOpt5.Visible Then
				If IsNumeric(TextBox1.Text) Then
					If Val(TextBox1.Text) <= 0 Or Val(TextBox1.Text) > 100 Then
						MsgBox("Your percentage number is off bounds [acceptable limits are above 0 and up to 100]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
						TextBox1.Text = ""
						TextBox1.Focus()
						Exit Sub
					End If
				Else
					MsgBox("The percentage OFF value needs to be numeric [a number]", MsgBoxStyle.Critical + MsgBoxStyle.ApplicationModal, "Error")
					TextBox1.Text = ""
					TextBox1.Focus()
					Exit Sub
				End If
				
			End If
			
			
			' The replace branch. Every table keyed by SaleName is cleared for this name before it
			' is written again, so removed dates, times, days or items do not linger.
			If found Then
				
				' Maps the visible option image to the stored pair of buy quantity and percent
				' off. Option 1 stores 1 and 50, option 2 stores 1 and 100, option 3 stores 1 and
				' TextBox2, option 4 stores TextBox3 and Text10, and option 5 stores 0 and
				' TextBox1. The values are passed as text, just as typed.
				If ImgOpt1.Visible Then
					SaleBuyQty = "1"
					SalePercentOff = "50"
				ElseIf ImgOpt2.Visible Then
					SaleBuyQty = "1"
					SalePercentOff = "100"
				ElseIf ImgOpt3.Visible Then
					SaleBuyQty = "1"
					SalePercentOff = TextBox2.Text
				ElseIf ImgOpt4.Visible Then
					SaleBuyQty = TextBox3.Text
					SalePercentOff = Text10.Text
				ElseIf ImgOpt5.Visible Then
					SaleBuyQty = "0"
					SalePercentOff = TextBox1.Text
				End If
				
				' TableString is read right after each Open… call when the statement text is
				' built. The order of these calls therefore decides which table each following
				' statement targets.
				Call OpenAutomatedSales()
				
				Connection = New SQLiteConnection(SQLConnectionString)
				FetchRS = New SQLiteCommand(SqlCommandString, Connection)
				
				Connection.Open()
				
				
				
				' Deleting before inserting keeps one header row per sale name.
				Dim deleteSaleSQL As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UPPER(TRIM(SaleName)) = UPPER(@SaleName)", Connection)
				deleteSaleSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				
				deleteSaleSQL.ExecuteNonQuery()
				
				
				Dim insertSQL2 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName, BuyQty, GetPercentageOff) VALUES (@SaleName, @BuyQty, @GetPercentageOff)", Connection)
				insertSQL2.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				insertSQL2.Parameters.AddWithValue("@BuyQty", SaleBuyQty)
				insertSQL2.Parameters.AddWithValue("@GetPercentageOff", SalePercentOff)
				insertSQL2.ExecuteNonQuery()
				
				
				' From here the statements target the inventory's AutomatedSale column. Each item
				' holds a single sale name, so a tag written later replaces an earlier one.
				Call OpenInventory()
				
				' First releases every item still tagged with this sale by setting it to 'none'.
				' Items dropped from the lists no longer carry the sale after the re-tagging
				' below.
				Dim untagItemsSQL As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = 'none' WHERE UPPER(TRIM(AutomatedSale)) = UPPER(@SaleName)", Connection)
				untagItemsSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				untagItemsSQL.ExecuteNonQuery()
				
				For NUMLOOPS = 0 To List5.Items.Count - 1
					
					Dim tagItemSQL As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = @SaleName WHERE ItemID = @ItemId", Connection)
					tagItemSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					' IDs are trimmed and upper-cased before matching. Under SQLite's default
					' binary collation, "=" is case-sensitive, so only stored IDs with the same
					' upper-case spelling are tagged.
					tagItemSQL.Parameters.AddWithValue("@ItemId", UCase(Microsoft.VisualBasic.Trim(GetItemString(List5, NUMLOOPS))))
					tagItemSQL.ExecuteNonQuery()
					
				Next NUMLOOPS
				
				' Tags every item whose Class equals a listed class, upper-cased in the same way
				' as the IDs. An item tagged by ID that also falls in a listed class simply gets
				' the same name again.
				For NUMLOOPS = 0 To List4.Items.Count - 1
					
					Dim tagClassSQL As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = @SaleName WHERE Class = @SaleClass", Connection)
					tagClassSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					tagClassSQL.Parameters.AddWithValue("@SaleClass", UCase(Microsoft.VisualBasic.Trim(GetItemString(List4, NUMLOOPS))))
					tagClassSQL.ExecuteNonQuery()
					
				Next NUMLOOPS
				Call OpenAutomatedSalesDate()
				
				Dim deleteDatesSQL As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UPPER(TRIM(SaleName)) = UPPER(@SaleName)", Connection)
				deleteDatesSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				deleteDatesSQL.ExecuteNonQuery()
				
				' One row per entry in List2, stored as the trimmed list text without date
				' parsing. An empty list leaves the sale with no date rows.
				For NUMLOOPS = 0 To List2.Items.Count - 1
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDate) VALUES (@SaleName,@SaleDate)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDate", Microsoft.VisualBasic.Trim(GetItemString(List2, NUMLOOPS)))
					insertSQL8.ExecuteNonQuery()
					
				Next NUMLOOPS
				Call OpenAutomatedSalesTime()
				
				
				Dim deleteTimesSQL As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UPPER(TRIM(SaleName)) = UPPER(@SaleName)", Connection)
				deleteTimesSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				deleteTimesSQL.ExecuteNonQuery()
				
				' The time rows follow the same pattern as the dates, one row per List3 entry
				' after the old rows are deleted.
				For NUMLOOPS = 0 To List3.Items.Count - 1
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleTime) VALUES (@SaleName,@SaleTime)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleTime", Microsoft.VisualBasic.Trim(GetItemString(List3, NUMLOOPS)))
					insertSQL8.ExecuteNonQuery()
					
				Next NUMLOOPS
				Call OpenAutomatedSalesDay()
				Dim deleteDaysSQL As SQLiteCommand = New SQLiteCommand("DELETE FROM " & TableString & " WHERE UPPER(TRIM(SaleName)) = UPPER(@SaleName)", Connection)
				deleteDaysSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				deleteDaysSQL.ExecuteNonQuery()
				
				
				' ImgChk5 through ImgChk11 stand for Monday through Sunday in that order. A day
				' gets a row only while its checked image is visible, so unchecked days produce
				' nothing.
				If ImgChk5.Visible Then
					Dim insertSQL6 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL6.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL6.Parameters.AddWithValue("@SaleDay", "Monday")
					insertSQL6.ExecuteNonQuery()
					
				End If
				If ImgChk6.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Tuesday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk7.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Wednesday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk8.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Thursday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk9.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Friday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				
				If ImgChk10.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Saturday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk11.Visible Then
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Sunday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				' The same connection serves every statement in this branch. Only the table named
				' by TableString changes between steps.
				Connection.Close()
				
			Else
				
				' The new-sale branch uses the same option mapping as the replace branch. Nothing
				' is deleted first, because no rows exist under this name yet.
				If ImgOpt1.Visible Then
					NewSaleBuyQty = "1"
					NewSalePercentOff = "50"
				ElseIf ImgOpt2.Visible Then
					NewSaleBuyQty = "1"
					NewSalePercentOff = "100"
				ElseIf ImgOpt3.Visible Then
					NewSaleBuyQty = "1"
					NewSalePercentOff = TextBox2.Text
				ElseIf ImgOpt4.Visible Then
					NewSaleBuyQty = TextBox3.Text
					NewSalePercentOff = Text10.Text
				ElseIf ImgOpt5.Visible Then
					NewSaleBuyQty = "0"
					NewSalePercentOff = TextBox1.Text
				End If
				
				
				Call OpenAutomatedSales()
				Connection = New SQLiteConnection(SQLConnectionString)
				Connection.Open()
				
				Dim insertSQL2 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName, BuyQty, GetPercentageOff) VALUES (@SaleName, @BuyQty, @GetPercentageOff)", Connection)
				insertSQL2.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
				insertSQL2.Parameters.AddWithValue("@BuyQty", NewSaleBuyQty)
				insertSQL2.Parameters.AddWithValue("@GetPercentageOff", NewSalePercentOff)
				insertSQL2.ExecuteNonQuery()
				
				Call OpenInventory()
				
				' Items and classes are tagged exactly as in the replace branch. Tagging an item
				' already in another sale moves it to this one.
				For NUMLOOPS = 0 To List5.Items.Count - 1
					
					Dim tagItemSQL As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = @SaleName WHERE ItemID = @ItemId", Connection)
					tagItemSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					tagItemSQL.Parameters.AddWithValue("@ItemId", UCase(Microsoft.VisualBasic.Trim(GetItemString(List5, NUMLOOPS))))
					tagItemSQL.ExecuteNonQuery()
					
				Next NUMLOOPS
				
				For NUMLOOPS = 0 To List4.Items.Count - 1
					
					Dim tagClassSQL As SQLiteCommand = New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = @SaleName WHERE Class = @SaleClass", Connection)
					tagClassSQL.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					tagClassSQL.Parameters.AddWithValue("@SaleClass", UCase(Microsoft.VisualBasic.Trim(GetItemString(List4, NUMLOOPS))))
					tagClassSQL.ExecuteNonQuery()
					
				Next NUMLOOPS
				
				
				' Date, time and weekday rows are inserted with no prior delete, one per list
				' entry or checked day.
				Call OpenAutomatedSalesDate()
				
				For NUMLOOPS = 0 To List2.Items.Count - 1
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDate) VALUES (@SaleName,@SaleDate)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDate", Microsoft.VisualBasic.Trim(GetItemString(List2, NUMLOOPS)))
					insertSQL8.ExecuteNonQuery()
					
				Next NUMLOOPS
				Call OpenAutomatedSalesTime()
				FetchRS = New SQLiteCommand(SqlCommandString, Connection)
				
				For NUMLOOPS = 0 To List3.Items.Count - 1
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleTime) VALUES (@SaleName,@SaleTime)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleTime", Microsoft.VisualBasic.Trim(GetItemString(List3, NUMLOOPS)))
					insertSQL8.ExecuteNonQuery()
					
				Next NUMLOOPS
				Call OpenAutomatedSalesDay()
				FetchRS = New SQLiteCommand(SqlCommandString, Connection)
				
				If ImgChk5.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Monday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk6.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Tuesday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk7.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Wednesday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk8.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Thursday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk9.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Friday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk10.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Saturday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				If ImgChk11.Visible Then
					
					Dim insertSQL8 As SQLiteCommand = New SQLiteCommand("INSERT INTO " & TableString & " (SaleName,SaleDay) VALUES (@SaleName,@SaleDay)", Connection)
					insertSQL8.Parameters.AddWithValue("@SaleName", Microsoft.VisualBasic.Trim(Combo2.Text))
					insertSQL8.Parameters.AddWithValue("@SaleDay", "Sunday")
					insertSQL8.ExecuteNonQuery()
					
				End If
				
				Connection.Close()
				' Adds the new name to the drop-down so it can be picked again without reopening
				' the form. The raw text is added, not the trimmed value that was stored.
				Combo2.Items.Add(Combo2.Text)
			End If
			
			' Both branches end here. The form is then cleared for the next sale, and Combo2 gets
			' its placeholder back.
			MsgBox("Info updated succesfully!", MsgBoxStyle.OKOnly + MsgBoxStyle.Information, "Information")
			Button20_Click(Button20, New System.EventArgs())
		Else
			' Reached only for a blank name or the placeholder. Nothing has been read or written
			' at this point.
			MsgBox("Please input the name of the coupon here!", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Error")
			Combo2.Focus()
		End If
		
	End Sub
	
	
	
	''' <summary>
	''' The five option images act as a radio group. Each click shows one selected image and its
	''' four unselected partners, and hides the rest. Button18_Click reads the choice only from
	''' which ImgOpt image is visible.
	''' </summary>
	Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
		
		ImgOpt1.Visible = True
		ImgUnOpt1.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		
		
	End Sub
	
	Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
		
		ImgOpt2.Visible = True
		ImgUnOpt2.Visible = False
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		
	End Sub
	
	Private Sub ImgUnOpt3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt3.Click
		
		ImgOpt3.Visible = True
		ImgUnOpt3.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		
	End Sub
	
	Private Sub ImgUnOpt4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt4.Click
		
		ImgOpt4.Visible = True
		ImgUnOpt4.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt5.Visible = False
		ImgUnOpt5.Visible = True
		
	End Sub
	
	Private Sub ImgUnOpt5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt5.Click
		
		ImgOpt5.Visible = True
		ImgUnOpt5.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		
	End Sub
	
	''' <summary>
	''' Returns the form to its blank state for a new sale. It is also called after every successful
	''' save.
	''' </summary>
	Private Sub Button20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button20.Click
		
		Button20.Top = Button20.Top + 1
		
		
		Call Pause(0.04)
		Button20.Top = Button20.Top - 1
		
		' Shows Button18 and hides Button21 and Button17.
		Button18.Visible = True
		Button21.Visible = False
		Button17.Visible = False
		' Empties the date, time, class and item lists, so the next save starts with no
		' selections.
		List2.Items.Clear()
		List3.Items.Clear()
		List4.Items.Clear()
		List5.Items.Clear()
		
		' Both date boxes start at today's date and the four time boxes at "00".
		Text6.Text = CStr(Today)
		Text1.Text = CStr(Today)
		Text2.Text = "00"
		Text7.Text = "00"
		Text9.Text = "00"
		Text8.Text = "00"
		
		
		' Unchecks all eleven checkbox images. ImgChk5 through ImgChk11 are the weekdays read at
		' save time.
		ImgChk1.Visible = False
		ImgUnChk1.Visible = True
		ImgChk2.Visible = False
		ImgUnChk2.Visible = True
		ImgChk3.Visible = False
		ImgUnChk3.Visible = True
		ImgChk4.Visible = False
		ImgUnChk4.Visible = True
		ImgChk5.Visible = False
		ImgUnChk5.Visible = True
		ImgChk6.Visible = False
		ImgUnChk6.Visible = True
		ImgChk7.Visible = False
		ImgUnChk7.Visible = True
		ImgChk8.Visible = False
		ImgUnChk8.Visible = True
		ImgChk9.Visible = False
		ImgUnChk9.Visible = True
		ImgChk10.Visible = False
		ImgUnChk10.Visible = True
		ImgChk11.Visible = False
		ImgUnChk11.Visible = True
		
		
		' Resets the four number boxes to "0". A save with option 3, 4 or 5 left at these values
		' fails the percentage check until a real value is entered.
		TextBox1.Text = "0"
		TextBox2.Text = "0"
		TextBox3.Text = "0"
		Text10.Text = "0"
		
		' Calling the option 1 handler makes the fixed buy-1, 50-off option the default choice.
		Call ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
		' The placeholder text doubles as the "no name" marker checked in Button18_Click.
		Combo2.Text = "Name a New or Select an Existing Sale"
	End Sub
	
	''' <summary>
	''' Plays the same press effect, then closes the form without saving.
	''' </summary>
	Private Sub Button19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button19.Click
		
		Button19.Top = Button19.Top + 1
		
		
		Call Pause(0.04)
		Button19.Top = Button19.Top - 1
		Me.Close()
	End Sub
	
	''' <summary>
	''' Adds every class in Combo1 by putting each entry into Combo1.Text and running Command4_Click
	''' on it. Classes already in List4 are skipped by that handler.
	''' </summary>
	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		
		Dim ii As Short
		For ii = 0 To Combo1.Items.Count - 1
			Combo1.Text = GetItemString(Combo1, ii)
			Call Command4_Click(Command4, New System.EventArgs())
		Next ii
		
		' Once the loop is done, the placeholder text goes back in.
		Combo1.Text = "Select a Class"
		
	End Sub
	
	''' <summary>
	''' Feeds each Combo3 entry through Command6_Click one at a time by placing it in Combo3.Text,
	''' then restores the placeholder.
	''' </summary>
	Private Sub Button2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button2.Click
		
		Dim ii As Short
		For ii = 0 To Combo3.Items.Count - 1
			Combo3.Text = GetItemString(Combo3, ii)
			Call Command6_Click(Command6, New System.EventArgs())
		Next ii
		
		Combo3.Text = "Select an Item/Service"
		
		
	End Sub
	
	''' <summary>
	''' Adds the class typed or picked in Combo1 to List4, but only when it is not blank, not
	''' already listed and one of Combo1's own entries.
	''' </summary>
	Private Sub Command4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Command4.Click
		
		Dim ii As Short
		Dim ClassFound As Boolean
		If Trim(Combo1.Text) <> "" Then
			' The duplicate check is trimmed and case-insensitive. If List4 has "Drinks", a
			' Combo1.Text of " drinks " is treated as already present and is not added.
			For ii = 0 To List4.Items.Count - 1
				
				If Trim(UCase(GetItemString(List4, ii))) = Trim(UCase(Combo1.Text)) Then
					ClassFound = True
				End If
				
			Next ii
			
			If Not ClassFound Then
				ClassFound = False
				
				' Text that matches none of Combo1's entries is dropped without a message. That
				' keeps the placeholder and typed classes out of List4.
				For ii = 0 To Combo1.Items.Count - 1
					
					If Trim(UCase(GetItemString(Combo1, ii))) = Trim(UCase(Combo1.Text)) Then
						ClassFound = True
					End If
					
				Next ii
				If ClassFound Then
					' The trimmed text is stored as typed, so its case may differ from the Combo1
					' entry it matched. Saving upper-cases it anyway.
					List4.Items.Add(Trim(Combo1.Text))
				End If
			End If
		End If
		
	End Sub
	
	
	
	
End Class
