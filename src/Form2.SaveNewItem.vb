#Region "Imports"

Imports System.IO
Imports System.Xml.Serialization
Imports System.Web.Mail
Imports System.Web.Services.Protocols
Imports System.Math
Imports Microsoft.Office.Interop
Imports System.Net.Mail
Imports System.ComponentModel
Imports System.Security.Cryptography
Imports System.Data.SqlTypes
Imports System.Data.OleDb
Imports System.Web.Mail.SmtpMail
Imports System.Data.SqlServerCe
Imports System.AppDomain
Imports Newtonsoft.Json
Imports System.Data.SQLite
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6
#End Region
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
	
	
	''' <summary>
	''' Checks the entry form and refuses an item code that matches a coupon code. It then asks for
	''' confirmation and warns about class tax changes. After that it writes the item, its class tax
	''' and printer settings, supplier details, recipe rows and modifier menus, in that order.
	''' Nothing is written if a check fails or the user answers No.
	''' </summary>
	Private Sub Button18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button18.Click
		
		Dim i As String
		Dim Ask As String
		
		' Short index for the recipe and modifier list loops, so a loop can reach at most 32767
		' entries.
		Dim ListIndex As Short
		Dim w As String
		Dim TaxWindow1 As GeneralWindow
		Dim TaxWindow2 As GeneralWindow
		
		' Moves the button down one pixel and back after a short pause, which gives a pressed look
		' before the work starts.
		Button18.Top = Button18.Top + 1
		
		Pause(0.04)
		Button18.Top = Button18.Top - 1
		
		' i and h are joined to Ask to rebuild each combo box's prompt text. For example, Ask & i
		' gives "Select or create a new class", so a combo box left on its prompt counts as no
		' choice.
		i = "class"
		Dim h As String
		h = "supplier"
		
		Ask = "Select or create a new "
		
		Dim SaveInventoryFlag As Boolean
		Dim ItemIDExceptionFlag As Boolean
        
		SaveInventoryFlag = False
		Dim SaveSupplierFlag As Boolean
		Dim SaveMarkupFlag As Boolean
		' SaveMarkupFlag becomes True when the class already has a tax row, which skips the insert
		' in the markup section. SaveSupplierFlag does the same for the supplier row.
		SaveMarkupFlag = False
		SaveSupplierFlag = False
		
		'----------------------------------------------------------------------------------------------------------------
		'INPUT VALIDATION Starts:
		'----------------------------------------------------------------------------------------------------------------
		
		If Trim(Text1.Text) = "" Then
			' The checks run in form order and stop at the first failure. Each branch shows one
			' message and puts focus on the control at fault, so one click reports one problem and
			' nothing is saved until every test passes.
			MsgBox("Please enter an item number")
			Text1.Focus()
        ElseIf Trim(Text2.Text) = "" Then
            MsgBox("Please enter an item description", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text2.Focus()
        ElseIf (Not IsNumeric(Text3.Text)) Then
            MsgBox("Please enter a supply price", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            ' Numeric fields are also cleared on failure, so the user retypes them instead of
            ' editing the bad value.
            Text3.Text = ""
            Text3.Focus()
        ElseIf (Not IsDate(Text4.Text)) Then
            MsgBox("Please enter a valid date", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text4.Text = ""
            Text4.Focus()
        ElseIf Combo1.Text = "" Or Combo1.Text = Ask & i Then
            MsgBox("Please enter a product class", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Combo1.Focus()
        ElseIf (Not IsNumeric(Text8.Text)) And Len(Trim(Text8.Text)) Then
            MsgBox("Please enter the commission as a (%)from the products price, or just enter ""0"" for no commission on this item", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text8.Focus()
        ElseIf Combo2.Text = "" Or Combo2.Text = Ask & h Then
            MsgBox("Please enter the supplier name", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Combo2.Focus()
        ElseIf (Not IsNumeric(Text11.Text)) Then
            MsgBox("Please enter the new quantity added to the inventory", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text11.Text = ""
            Text11.Focus()
        ElseIf Trim(Text12.Text) = "" Then
            MsgBox("Please enter the invoice path or just type in ""none""", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text12.Focus()
        ElseIf (Not IsNumeric(Text14.Text)) Then
            MsgBox("Please enter the desired markup percentage for this class of products", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text14.Text = ""
            Text14.Focus()
        ElseIf (Not IsNumeric(Text15.Text)) Then
            MsgBox("Please enter the desired tax percentage for this class of products", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text15.Text = ""
            Text15.Focus()
        ElseIf (Not IsNumeric(Text5.Text)) And Text5.Visible = True Then
            MsgBox("Please enter the desired secondary tax percentage for this class of products", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text5.Text = ""
            Text5.Focus()
        ElseIf Trim(Text16.Text) = "" Then
            MsgBox("Please enter supplier's web link or just type in ""none""", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text16.Focus()
        ElseIf Trim(Text17.Text) = "" Then
            MsgBox("Please enter supplier's phone", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text17.Focus()
        ElseIf Trim(Text18.Text) = "" Then
            MsgBox("Please enter a comment regarding this supplier or just type in ""none""", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text18.Focus()
        ElseIf (Not IsNumeric(Text20.Text)) Then
            MsgBox("Please enter the number of items in stock of this kind that should be alarmig for low stock", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Text20.Text = ""
            Text20.Focus()
        ElseIf UCase(Trim(Combo1.Text)) = "MODIFIER" And List1.Items.Count = 0 Then
            MsgBox("Please enter the menu(s) in which you would like this modifier to be visible.",  MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")
            Combo3.Focus()
        Else
            '----------------------------------------------------------------------------------------------------------------
            'INPUT VALIDATION Ends:
            '----------------------------------------------------------------------------------------------------------------
            w = "Are you sure you want to add this data in the database?"
            
            ' The queries below read TableString after each Open call, and the column names change
            ' from section to section (cpncode, itemid, tax, supplierid, MainItem, modifier). So
            ' each Open call must run before the queries of its own section.
            OpenCoupons()
            
            Dim SQLCmd As SQLiteCommand
            Dim tmpConnection As SQLiteConnection
            Dim SqlRecords As Integer
            
            ' Each section opens its own connection from SQLConnectionString and closes it before
            ' the next one, so no connection stays open across the confirmation or warning
            ' dialogs.
            tmpConnection = New SQLiteConnection(SQLConnectionString)
            SQLCmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(cpncode) = @cpncode", tmpConnection)
            ' Both sides are uppercased, so the match ignores case. A coupon "save10" blocks the
            ' item code " Save10 ", which is trimmed to "SAVE10".
            SQLCmd.Parameters.AddWithValue("@cpncode", Trim(UCase(Text1.Text)))
            tmpConnection.Open()

            ' ExecuteScalar returns the count as an object, converted implicitly here; any count
            ' above zero marks a clash.
            SqlRecords = SQLCmd.ExecuteScalar
            
            If (SqlRecords > 0) Then ItemIDExceptionFlag = True
            tmpConnection.Close()
            
            ' A clash skips the confirmation and every write, and goes straight to the error
            ' message.
            If ItemIDExceptionFlag = False Then
                ' Everything below runs only when msgboxYN returns the text "vbYes"; any other
                ' answer leaves the database untouched.
                If msgboxYN(w, "Yes", "No", False) = "vbYes" Then
                    'UPDATE DATABASES WITH UPDATED LIST FIELDS
                    '----------------------
                    'UPDATE INVENTORY (MODIFIERS)
                    '----------------------
                    'UPDATE MARKUPS:
                    '----------------------
                    'UPDATE SUPPLIER LIST:
                    '----------------------
                    'PUT RECIPE DEDUCTIONS IN DATABASE:
                    '----------------------
                    'PUT MODIFIERS IN DATABASE:
                    '----------------------
                    'WARN ABOUT CLASS TAX CHANGES:

                    If Combo1.Items.Contains(Trim(UCase(Combo1.Text))) Then

                        ' This block runs only for a class already in Combo1's list, compared
                        ' after trimming and uppercasing, so a new class never shows the warnings.
                        ' Tax1EditCheck is compared as text, so an old "7" and a typed "7.0" count
                        ' as a change. An empty Tax1EditCheck never shows the warning.
                        If Tax1EditCheck <> "" AndAlso Text15.Text <> Tax1EditCheck Then
                            ' My.Forms.GeneralWindow returns the form's default instance, so
                            ' TaxWindow1 and TaxWindow2 are the same form. Each block resets its
                            ' size and layout before showing it.
                            TaxWindow1 = My.Forms.GeneralWindow
                            TaxWindow1.Label1.AutoSize = False
                            TaxWindow1.Size = New System.Drawing.Size(630, 165)
                            TaxWindow1.Label1.Size = New System.Drawing.Size(620, 155)
                            TaxWindow1.Button7.Location = New System.Drawing.Point(515, 95)
                            TaxWindow1.Label1.Location = New System.Drawing.Point(10, 10)
                            TaxWindow1.Label15.Visible = True
                            TaxWindow1.Label15.Location = New System.Drawing.Point(470, 140)
                            ' The message names the tax by Label16's caption and the class in
                            ' uppercase, and gives the old and new rates.
                            TaxWindow1.Label1.Text = "The " & Label16.Text & " for the Class " & Trim(UCase(Combo1.Text)) & ", used to be " & Tax1EditCheck & "%. Changing the " & Label16.Text & " for this item, to " & Text15.Text & "% will also change this Tax for the entire Class " & Trim(UCase(Combo1.Text)) & ", for all of the items in this Class." & vbCrLf & "    " & vbCrLf & "The Taxes are 'tied' to the Classes, each Class shall have its own " & Label16.Text & " value that will remain the same for all of the items in that Class." & vbCrLf & "    " & vbCrLf & "Our suggestion is that items that get taxed differently, are not in the same class." & vbCrLf & "    " & vbCrLf & "Why do we set the tax based on a Class and not on item-by-item separately?" & vbCrLf & "    -  Imagine you have 40 thousand items in your store and your state says we are changing the tax from 7% to 7.25%, do you really want to change it 40 thousand times because your software does tax settings on item-by-item basis ?" & vbCrLf & "    " & vbCrLf & "Also if you had items in the same class having different taxes, that wouldn't make much sense..." & vbCrLf & "    - Example class 'bread', if bread is tax-free or 0% tax in your state then there is no reason one type of bread let's say 'white bread' to be 0% tax or tax-free and let's say 'rye bread' or 'wheat bread' to be different tax. Example class 'food', if food is taxed 6% in your state then there is no reason one item to have 6% tax in this class and another to have a different tax. Example class 'alcohol', if alcohol is taxed 11% in your state then there is no reason 'white wine' to have 11% tax in this class and then 'red wine' to be different tax.  So it doesn't make sense that the items belonging to the same class to have different taxes, so you organize the items in classes by the tax, by the way that it makes sense to you, so then when one day you need to change that class tax, it is just a one step thing, so all your inventory makes much more sense and is easier to manage." & vbCrLf & "    " & vbCrLf & "If you have items in this Class that you wish to have different tax rates for, you need to place those items in different classes..." & vbCrLf & "    - Not to worry, you do not have to re-enter your entire inventory from scratch to change this or to make it right,  you can always go into inventory pull up an item and change/edit it's class to the proper class that you think it should belong to and set the right tax for it."
                            TaxWindow1.LinkLabel1.Visible = False
                            TaxWindow1.Label2.Text = "630,520,620,505,515,475"
                            CenterForm(TaxWindow1)
                            ' The dialog is modal and its result is not read. The warning informs
                            ' but does not stop the save, which goes on once the dialog closes.
                            TaxWindow1.ShowDialog()
                        End If

                        ' Same warning for the secondary tax, using Label7's caption and comparing
                        ' Text5 against Tax2EditCheck.
                        If Tax2EditCheck <> "" AndAlso Text5.Text <> Tax2EditCheck Then
                            TaxWindow2 = My.Forms.GeneralWindow
                            TaxWindow2.Label1.AutoSize = False
                            TaxWindow2.Size = New System.Drawing.Size(630, 165)
                            TaxWindow2.Label1.Size = New System.Drawing.Size(620, 155)
                            TaxWindow2.Button7.Location = New System.Drawing.Point(515, 95)
                            TaxWindow2.Label1.Location = New System.Drawing.Point(10, 10)
                            TaxWindow2.Label15.Visible = True
                            TaxWindow2.Label15.Location = New System.Drawing.Point(470, 140)
                            TaxWindow2.Label1.Text = "The " & Label7.Text & " for the Class " & Trim(UCase(Combo1.Text)) & ", used to be " & Tax2EditCheck & "%. Changing the " & Label7.Text & " for this item, to " & Text5.Text & "% will also change this Tax for the entire Class " & Trim(UCase(Combo1.Text)) & ", for all of the items in this Class." & vbCrLf & "    " & vbCrLf & "The Taxes are 'tied' to the Classes, each Class shall have its own " & Label7.Text & " value that will remain the same for all of the items in that Class." & vbCrLf & "    " & vbCrLf & "Our suggestion is that items that get taxed differently, are not in the same class." & vbCrLf & "    " & vbCrLf & "Why do we set the tax based on a Class and not on item-by-item separately?" & vbCrLf & "    -  Imagine you have 40 thousand items in your store and your state says we are changing the tax from 7% to 7.25%, do you really want to change it 40 thousand times because your software does tax settings on item-by-item basis ?" & vbCrLf & "    " & vbCrLf & "Also if you had items in the same class having different taxes, that wouldn't make much sense..." & vbCrLf & "    - Example class 'bread', if bread is tax-free or 0% tax in your state then there is no reason one type of bread let's say 'white bread' to be 0% tax or tax-free and let's say 'rye bread' or 'wheat bread' to be different tax. Example class 'food', if food is taxed 6% in your state then there is no reason one item to have 6% tax in this class and another to have a different tax. Example class 'alcohol', if alcohol is taxed 11% in your state then there is no reason 'white wine' to have 11% tax in this class and then 'red wine' to be different tax.  So it doesn't make sense that the items belonging to the same class to have different taxes, so you organize the items in classes by the tax, by the way that it makes sense to you, so then when one day you need to change that class tax, it is just a one step thing, so all your inventory makes much more sense and is easier to manage." & vbCrLf & "    " & vbCrLf & "If you have items in this Class that you wish to have different tax rates for, you need to place those items in different classes..." & vbCrLf & "    - Not to worry, you do not have to re-enter your entire inventory from scratch to change this or to make it right,  you can always go into inventory pull up an item and change/edit it's class to the proper class that you think it should belong to and set the right tax for it."
                            TaxWindow2.LinkLabel1.Visible = False
                            TaxWindow2.Label2.Text = "630,520,620,505,515,475"
                            CenterForm(TaxWindow2)
                            TaxWindow2.ShowDialog()
                        End If

                    End If
                    '----------------------
                    'PUT ITEM IN INVENTORY:

                    OpenInventory()

                    Dim Dtq As Boolean
                    Dim Stock As Double
                    Dim Comm As Single
                    Dim Lsa As Boolean
                    Dim Lsan As Single
                    Dim Description As String

                    tmpConnection = New SQLiteConnection(SQLConnectionString)
                    SQLCmd = New SQLiteCommand(SqlCommandString, tmpConnection)
                    tmpConnection.Open()

                    ' Descriptions are trimmed and then cut to 50 characters; a 60-character entry
                    ' keeps its first 50.
                    If Len(Trim(Text2.Text)) > 50 Then
                        Description = Strings.Left(Trim(Text2.Text), 50)
                    Else
                        Description = Trim(Text2.Text)
                    End If

                    ' The check boxes are pairs of images, and a check image's Visible property is
                    ' the box's state. When ImgChk1 is shown, the item keeps no stock count: stock
                    ' is stored as 0 and the low-stock alarm as off with level 0, whatever the
                    ' hidden boxes hold.
                    If ImgChk1.Visible = True Then
                        Dtq = True
                        Stock = 0
                        Lsa = False
                        Lsan = 0
                    Else
                        Dtq = False
                        ' Text11 and Text20 passed IsNumeric above, so these implicit conversions
                        ' to Double and Single succeed.
                        Stock = Text11.Text
                        Lsa = ImgChk2.Visible
                        Lsan = Text20.Text
                    End If

                    If Len(Trim(Text8.Text)) > 0 Then
                        ' A blank commission becomes 0; otherwise the text, already known to be
                        ' numeric, is converted to Single.
                        Comm = Text8.Text
                    Else
                        Comm = "0"
                    End If

                    ' INSERT 
                    Dim SqlCommand2 As New SQLiteCommand("INSERT INTO " & TableString & " (itemid,supplyprice,datesupplied,Class,weighed,invoicepath,supplierid,markup,Itemdescription,Dtq,Stock,Lsa,Lsan,Comm) VALUES (@itemid,@supplyprice,@datesupplied,@Class,@weighed,@invoicepath,@supplierid,@markup,@Itemdescription,@Dtq,@Stock,@Lsa,@Lsan,@Comm)", tmpConnection)

                    ' Item code, class and supplier are stored trimmed and uppercased, the same
                    ' form the coupon, class and supplier lookups compare against.
                    SqlCommand2.Parameters.AddWithValue("@itemid", Trim(UCase(Text1.Text)))
                    SqlCommand2.Parameters.AddWithValue("@supplyprice", Text3.Text)
                    ' Text4 passed IsDate above, so CDate converts it using the current culture's
                    ' date rules.
                    SqlCommand2.Parameters.AddWithValue("@datesupplied", CDate(Text4.Text))
                    SqlCommand2.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                    ' ImgChk4's visibility is stored as the weighed flag.
                    SqlCommand2.Parameters.AddWithValue("@weighed", ImgChk4.Visible)
                    SqlCommand2.Parameters.AddWithValue("@invoicepath", Text12.Text)
                    SqlCommand2.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))
                    SqlCommand2.Parameters.AddWithValue("@markup", Text14.Text)
                    SqlCommand2.Parameters.AddWithValue("@Itemdescription", Description)
                    SqlCommand2.Parameters.AddWithValue("@Dtq", Dtq)
                    SqlCommand2.Parameters.AddWithValue("@Stock", Stock)
                    SqlCommand2.Parameters.AddWithValue("@Lsa", Lsa)
                    SqlCommand2.Parameters.AddWithValue("@Lsan", Lsan)
                    SqlCommand2.Parameters.AddWithValue("@Comm", Comm)
                    SqlCommand2.ExecuteNonQuery()
                    tmpConnection.Close()

                    '----------------------
                    'PUT MARKUPS IN DATABASE:

                    OpenMarkup()

                    tmpConnection = New SQLiteConnection(SQLConnectionString)
                    ' Counts the tax rows for this class, compared in uppercase, to choose between
                    ' updating and inserting.
                    SQLCmd = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(Class) = @Class", tmpConnection)
                    SQLCmd.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                    tmpConnection.Open()

                    SqlRecords = SQLCmd.ExecuteScalar

                    If (SqlRecords > 0) Then SaveMarkupFlag = True

                    ' The update is sent whether or not a row was found; the insert below runs
                    ' only when the count was zero.
                    Dim SqlCommand3 As New SQLiteCommand("UPDATE " & TableString & " SET tax = @tax, tax2 = @tax2, KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter  WHERE Class = @Class AND (tax <> @tax Or tax2 <> @tax2)", tmpConnection)

                    SqlCommand3.Parameters.AddWithValue("@tax", Text15.Text)
                    SqlCommand3.Parameters.AddWithValue("@tax2", Text5.Text)
                    SqlCommand3.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                    SqlCommand3.Parameters.AddWithValue("@tax", Text15.Text)
                    SqlCommand3.Parameters.AddWithValue("@tax2", Text5.Text)
                    ' The kitchen and bar printer flags come from the visibility of ImgChk5 and
                    ' ImgChk6; the receipt printer flag is always stored as True.
                    SqlCommand3.Parameters.AddWithValue("@KitchenPrinter", ImgChk5.Visible)
                    SqlCommand3.Parameters.AddWithValue("@BarPrinter", ImgChk6.Visible)
                    SqlCommand3.Parameters.AddWithValue("@ReceiptPrinter", True)

                    SqlCommand3.ExecuteNonQuery()

                    If SaveMarkupFlag = False Then

                        ' For a new class, one row is written with both tax rates and the printer
                        ' flags.
                        SqlCommand3 = New SQLiteCommand("INSERT INTO " & TableString & " (tax,tax2,Class,KitchenPrinter,BarPrinter,ReceiptPrinter) VALUES (@tax,@tax2,@Class,@KitchenPrinter,@BarPrinter,@ReceiptPrinter)", tmpConnection)
                        SqlCommand3.Parameters.AddWithValue("@tax", Text15.Text)
                        SqlCommand3.Parameters.AddWithValue("@tax2", Text5.Text)
                        SqlCommand3.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
                        SqlCommand3.Parameters.AddWithValue("@KitchenPrinter", ImgChk5.Visible)
                        SqlCommand3.Parameters.AddWithValue("@BarPrinter", ImgChk6.Visible)
                        SqlCommand3.Parameters.AddWithValue("@ReceiptPrinter", True)
                        SqlCommand3.ExecuteNonQuery()

                    End If

                    tmpConnection.Close()

                    '----------------------
                    'PUT/UPDATE SUPPLIER LIST IN DATABASE:

                    OpenSupplier()

                    Dim i2 As Integer

                    tmpConnection = New SQLiteConnection(SQLConnectionString)
                    tmpConnection.Open()

                    ' Supplier details are saved as an update or an insert. The number of rows the
                    ' update changes shows whether the supplier exists, matched in uppercase, so
                    ' "abc " typed finds a stored "ABC".
                    Dim SqlCommand4 As New SQLiteCommand("UPDATE " & TableString & " SET supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid", tmpConnection)
                    SqlCommand4.Parameters.AddWithValue("@supplierweb", Text16.Text)
                    SqlCommand4.Parameters.AddWithValue("@supplierservice", Text17.Text)
                    SqlCommand4.Parameters.AddWithValue("@Comments", Trim(Text18.Text))
                    SqlCommand4.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))

                    i2 = SqlCommand4.ExecuteNonQuery()

                    ' One or more updated rows means the supplier exists, and the insert below is
                    ' skipped.
                    If i2 > 0 Then 
                        SaveSupplierFlag = True
                        SaveInventoryFlag = True
                    End If

                    If SaveSupplierFlag = False Then

                        ' No row matched, so a new supplier row is created with the same trimmed,
                        ' uppercased key.
                        SqlCommand4 = New SQLiteCommand("INSERT INTO " & TableString & " (supplierweb,supplierservice,Comments,supplierid) VALUES (@supplierweb,@supplierservice,@Comments,@supplierid)", tmpConnection)
                        SqlCommand4.Parameters.AddWithValue("@supplierweb", Text16.Text)
                        SqlCommand4.Parameters.AddWithValue("@supplierservice", Text17.Text)
                        SqlCommand4.Parameters.AddWithValue("@Comments", Trim(Text18.Text))
                        SqlCommand4.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))
                        SqlCommand4.ExecuteNonQuery()

                    End If

                    tmpConnection.Close()

                    ' Recipe rows are written only when ingredients were listed. List2 holds
                    ' ingredient names and List3 holds the quantity at the same index, so both
                    ' lists must stay the same length.
                    If List2.Items.Count > 0 Then

                        OpenRecipeDeductions()

                        tmpConnection = New SQLiteConnection(SQLConnectionString)
                        tmpConnection.Open()

                        For ListIndex = 0 To List2.Items.Count - 1

                            ' One row is written per ingredient, keyed by the new item code; two
                            ' ingredients give two rows with the same MainItem.
                            SqlCommand2 = New SQLiteCommand("INSERT INTO " & TableString & " (MainItem,RecipeIngredient,Qty) VALUES (@MainItem, @RecipeIngredient,@Qty)", tmpConnection)

                            SqlCommand2.Parameters.AddWithValue("@MainItem", Trim(UCase(Text1.Text)))
                            SqlCommand2.Parameters.AddWithValue("@RecipeIngredient", Trim(VB6.GetItemString(List2, ListIndex)))
                            SqlCommand2.Parameters.AddWithValue("@Qty", Trim(VB6.GetItemString(List3, ListIndex)))
                            SqlCommand2.ExecuteNonQuery()

                        Next

                        ' Both lists are emptied after saving, so the next item starts with no
                        ' ingredients.
                        List2.Items.Clear()
                        List3.Items.Clear()

                        tmpConnection.Close()

                    End If

                    ' Modifier menus are saved only for items of class MODIFIER, which validation
                    ' already required to have at least one menu.
                    If UCase(Trim(Combo1.Text)) = "MODIFIER" Then

                        Dim SqlReader2 As SQLiteDataReader

                        OpenModifiers()

                        tmpConnection = New SQLiteConnection(SQLConnectionString)

                        ' Reads the menus already linked to this modifier code, compared in
                        ' uppercase, so they are not inserted twice.
                        SQLCmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE upper(modifier) = @modifier", tmpConnection)
                        SQLCmd.Parameters.AddWithValue("@modifier", UCase(Trim(Text1.Text)))
                        tmpConnection.Open()

                        SqlReader2 = SQLCmd.ExecuteReader()

                        While SqlReader2.Read()

                            ' Walks List1 from the end so RemoveAt does not shift entries not yet
                            ' visited. Every entry matching the current row's Menu, ignoring case
                            ' and outer spaces, is dropped. With List1 holding Lunch and Dinner
                            ' and a stored Dinner row, only Lunch remains.
                            For ListIndex = List1.Items.Count - 1 To 0 Step -1

                                If UCase(Trim(SqlReader2("Menu").ToString)) = UCase(Trim(VB6.GetItemString(List1, ListIndex))) Then

                                    List1.Items.RemoveAt(ListIndex)

                                End If

                            Next ListIndex

                        End While

                        ' The remaining menus are inserted while the reader is still open on the
                        ' same connection; the reader and connection are closed only after this
                        ' loop.
                        For ListIndex = 0 To List1.Items.Count - 1

                            SqlCommand2 = New SQLiteCommand("INSERT INTO " & TableString & " (modifier,Menu) VALUES (@modifier, @Menu)", tmpConnection)

                            SqlCommand2.Parameters.AddWithValue("@modifier", Trim(UCase(Text1.Text)))
                            SqlCommand2.Parameters.AddWithValue("@Menu", Trim(VB6.GetItemString(List1, ListIndex)))
                            SqlCommand2.ExecuteNonQuery()

                        Next

                        ' List1 is cleared so the next item starts with no menus.
                        List1.Items.Clear()

                        SqlReader2.Close()
                        tmpConnection.Close()

                    End If

                    ' Hides the modifier menu controls again after the save.
                    List1.Visible = False
                    Button4.Visible = False

                    Combo3.Visible = False
                    Frame3.Visible = False

                    MsgBox("Database Succesfully updated!", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Information")

                    ' Calls Button20's click handler directly, so whatever it does runs after
                    ' every completed save.
                    Button20_Click(Button20, New System.EventArgs())

                End If
            Else
                ' Shown when the item code equals a coupon code in any letter case; focus returns
                ' to the item code box.
                MsgBox("You cannot create an Item in Inventory using an ItemID that matches a Coupon Code in Coupons!",  MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
                Text1.Focus()
            End If
        End If
	End Sub
	
	''' <summary>
	''' Turns on the first option (ImgChk1 shown), which means the item keeps no stock. The quantity
	''' and low-stock controls are hidden, and the save stores stock 0 with the alarm off.
	''' </summary>
	Private Sub ImgUnChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk1.Click
		
		ImgUnChk1.Visible = False
		ImgChk1.Visible = True
		
		' Quantity is set to "0" because validation still requires Text11 to be numeric while it
		' is hidden.
		Text11.Text = "0"
		
		Text11.Visible = False
		Text13.Visible = False
		
		Label12.Visible = False
		Label20.Visible = False
		' Both alarm images are hidden, so the alarm box cannot be toggled while no stock is kept.
		ImgChk2.Visible = False
		
		ImgUnChk2.Visible = False
		
		Text20.Visible = False
		Label25.Visible = False
		Label27.Visible = False
		
	End Sub
	
	
	''' <summary>
	''' Shows the checked image. When stock is kept, the save stores ImgChk2's Visible value as the
	''' low-stock alarm flag.
	''' </summary>
	Private Sub ImgUnChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk2.Click
		
		ImgUnChk2.Visible = False
		ImgChk2.Visible = True
		
	End Sub
	
	
	''' <summary>
	''' Selects the whole text when the box is entered, so typing replaces it.
	''' </summary>
	Private Sub Text2_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text2.Enter
		
		Text2.SelectionStart = 0
		
		Text2.SelectionLength = Len(Text2.Text)
		
	End Sub
	
	
	''' <summary>
	''' Same select-all on entry for the invoice path, which validation requires to be non-blank or
	''' "none".
	''' </summary>
	Private Sub Text12_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text12.Enter
		
		Text12.SelectionStart = 0
		
		Text12.SelectionLength = Len(Text12.Text)
		
	End Sub
	
	
	''' <summary>
	''' Same select-all on entry for the supplier web link.
	''' </summary>
	Private Sub Text16_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text16.Enter
		
		Text16.SelectionStart = 0
		
		Text16.SelectionLength = Len(Text16.Text)
		
	End Sub
	
	
	''' <summary>
	''' Same select-all on entry for the supplier phone, which validation requires to be non-blank.
	''' </summary>
	Private Sub Text17_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text17.Enter
		
		Text17.SelectionStart = 0
		
		Text17.SelectionLength = Len(Text17.Text)
		
	End Sub
End Class
