Option Strict Off
Option Explicit On
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Blanked to an empty string each time the new-item screen is cleared, so the next item starts
	''' with both values empty.
	''' </summary>
	Private Tax1EditCheck As String
	Private Tax2EditCheck As String
	Public WithEvents Text16 As System.Windows.Forms.TextBox
	Public WithEvents Text17 As System.Windows.Forms.TextBox
	Public WithEvents Text18 As System.Windows.Forms.TextBox
	Public WithEvents Text8 As System.Windows.Forms.TextBox
	Public WithEvents Text15 As System.Windows.Forms.TextBox
	Public WithEvents Text12 As System.Windows.Forms.TextBox
	Public WithEvents Text11 As System.Windows.Forms.TextBox
	Public WithEvents Text13 As System.Windows.Forms.TextBox
	Public WithEvents Text20 As System.Windows.Forms.TextBox
	Public WithEvents Text4 As System.Windows.Forms.TextBox
	Public WithEvents Text14 As System.Windows.Forms.TextBox
	Public WithEvents List1 As System.Windows.Forms.ListBox
	Public WithEvents Combo3 As System.Windows.Forms.ComboBox
	Public WithEvents Text5 As System.Windows.Forms.TextBox
	Public WithEvents ImgChk4 As System.Windows.Forms.PictureBox
	Public WithEvents Label12 As System.Windows.Forms.Label
	Public WithEvents Label20 As System.Windows.Forms.Label
	Public WithEvents Label25 As System.Windows.Forms.Label
	Public WithEvents Label27 As System.Windows.Forms.Label
	Public WithEvents ImgChk2 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnChk2 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnChk4 As System.Windows.Forms.PictureBox
	
	''' <summary>
	''' Selects the whole content on entry so typing replaces it. For example, the default "none"
	''' gives Len 4, so all 4 characters are selected.
	''' </summary>
	Private Sub Text18_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text18.Enter
		'Text18 - Deposit - New Item - Inventory
		Text18.SelectionStart = 0
		Text18.SelectionLength = Len(Text18.Text)
	End Sub
	''' <summary>
	''' Same select-all on entry. The cleared default "0" has length 1, so a typed digit replaces
	''' the zero instead of being appended to it.
	''' </summary>
	Private Sub Text20_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text20.Enter
		'Text20 - Tax 2% - New Item - Inventory
		Text20.SelectionStart = 0
		Text20.SelectionLength = Len(Text20.Text)
	End Sub
	''' <summary>
	''' Restores every field, check image, button and list to the new-item defaults, then refills
	''' the class and supplier drop-downs from the local SQLite database.
	''' </summary>
	Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
		'Button20 - Clear Inventory
		Button20.Top = Button20.Top + 1
		Dim cn As SQLite.SQLiteConnection
		Dim rs As SQLite.SQLiteDataReader
		Dim cmd As SQLite.SQLiteCommand
		
		Pause(0.04)
		Button20.Top = Button20.Top - 1
		
		' The timer stays off for the whole reset and is switched back on only at the end. If
		' either database load throws, there is no error handling here, so the timer stays
		' disabled.
		Timer1.Enabled = False
		Text1.Text = ""
		Text2.Text = "Description to show on screen and receipt"
		Text3.Text = ""
		' Today has no time part, so CStr gives only the date, formatted by the current culture.
		Text4.Text = CStr(Today)
		Combo1.Enabled = True
		Button3.Visible = True
		Button2.Visible = True
		Text11.Visible = True
		Text13.Visible = True
		Label12.Visible = True
		Label20.Visible = True
		Text20.Visible = True
		Label25.Visible = True
		Label27.Visible = True
		
		Tax1EditCheck = ""
		Tax2EditCheck = ""
		
		Combo1.Text = ""
		Text8.Text = ""
		Combo2.Text = ""
		Text11.Text = ""
		Text12.Text = "none"
		Text13.Text = ""
		
		' Each option is a pair of picture boxes, and hiding the checked image while showing the
		' unchecked one marks it as off. ImgChk7 is the exception and is made visible below.
		ImgChk1.Visible = False
		ImgUnChk1.Visible = True
		ImgChk2.Visible = False
		ImgUnChk2.Visible = True
		ImgChk4.Visible = False
		ImgUnChk4.Visible = True
		ImgChk5.Visible = False
		ImgUnChk5.Visible = True
		ImgChk6.Visible = False
		ImgUnChk6.Visible = True
		Text14.Text = ""
		Text15.Text = ""
		' Text5 is emptied only when it is showing, and a hidden Text5 keeps its text.
		If Text5.Visible = True Then
			Text5.Text = ""
		End If
		Text16.Text = "none"
		Text17.Text = "888-888-8888"
		Text18.Text = "none"
		Text19.Text = ""
		Text20.Text = "0"
		' Makes Text1 editable again, then swaps the button set: 18, 23 and 24 are shown, and 19,
		' 17, 21 and 5 are hidden.
		Text1.ReadOnly = False
		Button18.Visible = True
		Button23.Visible = True
		Button24.Visible = True
		Button19.Visible = False
		Button17.Visible = False
		Button21.Visible = False
		Button5.Visible = False
		Combo4.Text = "Deduct Ingredients"
		' Empties all three lists and hides List1 with Button4, Combo3 and Frame3.
		List2.Items.Clear()
		List3.Items.Clear()
		List1.Items.Clear()
		List1.Visible = False
		Button4.Visible = False
		Combo3.Visible = False
		Frame3.Visible = False
		Label10.Visible = True
		Label26.Visible = True
		Label33.Visible = True
		Label8.Visible = True
		ImgChk7.Visible = True
		
		Text1.Focus()
		' Both drop-downs are emptied before the reload, so repeated clears do not stack duplicate
		' entries.
		Combo1.Items.Clear()
		Combo2.Items.Clear()
		' The query run next is whatever SqlCommandString holds after OpenMarkup returns. Each
		' row's Class column becomes one Combo1 entry.
		Call OpenMarkup()
		cn = New SQLite.SQLiteConnection(SQLConnectionString)
		cmd = New SQLite.SQLiteCommand(SqlCommandString, cn)
		cn.Open()
		rs = cmd.ExecuteReader
		' BeginUpdate and EndUpdate hold off redrawing while rows are added one at a time.
		Combo1.BeginUpdate()
		Do While rs.Read
			Combo1.Items.Add(rs("Class"))
		Loop 
		Combo1.EndUpdate()
		' The reader is closed before its connection. Each query uses a fresh connection object
		' and reuses the same variables.
		rs.Close()
		cn.Close()
		
		' Same pattern as the class load: after OpenSupplier, each row's supplierid column becomes
		' one Combo2 entry.
		Call OpenSupplier()
		cn = New SQLite.SQLiteConnection(SQLConnectionString)
		cmd = New SQLite.SQLiteCommand(SqlCommandString, cn)
		cn.Open()
		rs = cmd.ExecuteReader
		Combo2.BeginUpdate()
		Do While rs.Read
			Combo2.Items.Add(rs("supplierid"))
		Loop 
		Combo2.EndUpdate()
		rs.Close()
		cn.Close()
		
		' Reached only after both drop-downs have loaded without error.
		Timer1.Enabled = True
	End Sub
End Class
