Option Strict Off
Option Explicit On
Imports System.Data.SQLite
Imports VB = Microsoft.VisualBasic
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6.Support
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Runs the class and supplier pickers on an item setup screen. Typing in either combo box
    ''' completes the text from that box's own item list. Picking or leaving a value reads the
    ''' matching database row into the tax, printer and supplier fields. Every handler clears the
    ''' shared AutoComplete flag while it works, so that its own Text changes do not run the
    ''' completion or lookup code again. At the end it sets the flag back only if
    ''' AutoCompleteSetting is true. Timer1 is off while each handler runs, and the paired
    ''' ImgChk/ImgUnChk pictures act as check boxes by swapping which one is visible.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents MonthView1 As System.Windows.Forms.MonthCalendar
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents ImgChk6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk5 As System.Windows.Forms.PictureBox
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents ImgChk7 As System.Windows.Forms.PictureBox
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents Combo4 As System.Windows.Forms.ComboBox
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents List3 As System.Windows.Forms.ListBox
    Public WithEvents text21 As System.Windows.Forms.TextBox
    Public WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' Switched off at the start of each combo handler and back on at its end; SelectedValueChanged
    ''' leaves it untouched when it exits early on placeholder or empty text.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents List2 As System.Windows.Forms.ListBox

    ''' <summary>
    ''' Fills the tax fields and kitchen/bar printer images from the row whose Class matches Combo1,
    ''' but only while AutoComplete is true.
    ''' </summary>
    Private Sub Combo1_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo1.SelectedValueChanged
        Dim CheckText As String
        Dim SelectText As String
        CheckText = "class"
        SelectText = "Select or create a new "
        ' The placeholder is built as SelectText & CheckText, so Combo1 showing "Select or create
        ' a new class" loads nothing.
        If Combo1.Text = "" Or Combo1.Text = SelectText & CheckText Then Exit Sub
        Timer1.Enabled = False
        If AutoComplete = True Then
            AutoComplete = False
            ' TableString is read into the query only after OpenMarkup has run.
            OpenMarkup()
            Dim sqlconnection1 As SQLiteConnection
            Dim sqlcommand1 As SQLiteCommand
            Dim sqlquery1 As String
            Dim sqlreader1 As SQLiteDataReader = Nothing
            sqlconnection1 = New SQLiteConnection(SQLConnectionString)
            ' Matching ignores case: the column is uppercased in SQL and the parameter is trimmed
            ' and uppercased, so " bar " finds a stored "Bar". The table name is joined into the
            ' text because SQLite parameters cannot name a table.
            sqlquery1 = "SELECT * FROM " & TableString & " WHERE upper(Class) = @Class"
            sqlcommand1 = New SQLiteCommand(sqlquery1, sqlconnection1)
            sqlcommand1.Parameters.AddWithValue("@Class", Trim(UCase(Combo1.Text)))
            sqlconnection1.Open()
            Try
            sqlreader1 = sqlcommand1.ExecuteReader()
            ' When several rows match, each one overwrites the fields and the last row read wins.
            ' When none match, the fields keep their earlier values.
            Do While sqlreader1.Read()
                Text15.Text = sqlreader1("tax")
                ' Tax1EditCheck receives the value exactly as loaded, before any user edit.
                Tax1EditCheck = Text15.Text
                ' tax2 is read only while Text5 is shown; otherwise Text5 and Tax2EditCheck keep
                ' their previous values.
                If Text5.Visible = True Then
                    Text5.Text = sqlreader1("tax2")
                    Tax2EditCheck = Text5.Text
                End If
                ' The column value is converted to Boolean at run time under Option Strict Off.
                ' Either way exactly one picture of the pair ends up visible.
                If sqlreader1("KitchenPrinter") Then
                    ImgChk5.Visible = True
                    ImgUnChk5.Visible = False
                Else
                    ImgChk5.Visible = False
                    ImgUnChk5.Visible = True
                End If
                If sqlreader1("BarPrinter") Then
                    ImgChk6.Visible = True
                    ImgUnChk6.Visible = False
                Else
                    ImgChk6.Visible = False
                    ImgUnChk6.Visible = True
                End If
            Loop
            Finally
                If sqlreader1 IsNot Nothing Then sqlreader1.Close()
                sqlconnection1.Close()
                ' If AutoCompleteSetting is false the flag stays off after this, so later selections
                ' skip the lookup and typing is not completed.
                If AutoCompleteSetting = True Then AutoComplete = True
                Timer1.Enabled = True
            End Try
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Completes typed text from the first item in list order whose start matches it, ignoring
    ''' case. The added tail is selected so the next keystroke replaces it.
    ''' </summary>
    Private Sub Combo1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.TextChanged
        Dim ComboCount As Short
        ComboCount = Combo1.Items.Count
        If Trim(Combo1.Text) <> "" Then
            Timer1.Enabled = False
            If AutoComplete = True Then
                AutoComplete = False
                Dim i As Short
                For i = 0 To ComboCount - 1
                    ' The prefix length comes from the text as typed, so "big " is compared with
                    ' the first four characters of each item, spaces included.
                    If UCase(Combo1.Text) = UCase(VB.Left(VB6.GetItemString(Combo1, i), Len(Combo1.Text))) Then
                        Dim origLen As Short
                        Dim diffLen As Short
                        Dim ComboLen As Short
                        origLen = Len(VB6.GetItemString(Combo1, i))
                        ComboLen = Len(Combo1.Text)
                        diffLen = origLen - ComboLen
                        ' With item "Beverage" and typed "bev", diffLen is 8-3=5, so the text
                        ' becomes "bev" & "erage" with characters 3 to 7 selected. An exact match
                        ' gives diffLen 0, which adds nothing and selects nothing.
                        Combo1.Text = Combo1.Text & VB.Right(VB6.GetItemString(Combo1, i), diffLen)
                        Combo1.SelectionStart = ComboLen
                        Combo1.SelectionLength = diffLen
                        ' Assigning Text raised TextChanged again. That nested call skipped the
                        ' loop but already set AutoComplete back if AutoCompleteSetting is true;
                        ' this outer loop stops here anyway.
                        i = ComboCount
                    End If
                Next i
            End If
        End If
        If AutoCompleteSetting = True Then AutoComplete = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Backspace (8), Delete (127) and Escape (27) on non-empty text turn completion off, so the
    ''' next TextChanged does not put back what was just deleted. That TextChanged then turns it on
    ''' again if AutoCompleteSetting is true.
    ''' </summary>
    Private Sub Combo1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo1.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Combo1.Text) <> "" AndAlso (KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27) Then
            AutoComplete = False
            Timer1.Enabled = False
        End If
        ' The character is passed on unchanged; a key is swallowed only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' On leaving, text that equals an item once both are trimmed and case is ignored takes that
    ''' item's stored spelling, so "  bar" becomes "Bar".
    ''' </summary>
    Private Sub Combo1_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo1.Leave
        Dim ComboCount As Short
        ComboCount = Combo1.Items.Count
        If Trim(Combo1.Text) <> "" Then
            Timer1.Enabled = False
            If AutoComplete = True Then
                AutoComplete = False
                Dim i As Short
                For i = 0 To ComboCount - 1
                    If UCase(Trim(Combo1.Text)) = UCase(Trim(VB6.GetItemString(Combo1, i))) Then
                        Combo1.Text = Trim(VB6.GetItemString(Combo1, i))
                        i = ComboCount
                    End If
                Next i
            End If
            ' Called whether or not an item matched. The flag is set back first, so it queries
            ' whenever AutoCompleteSetting is true.
            If AutoCompleteSetting = True Then AutoComplete = True
            Call Combo1_SelectedValueChanged(Combo1, New System.EventArgs())
        End If
        ' A class of "MODIFIER" (trimmed, any case) shows the modifier controls and hides the
        ' printer labels and check images. Nothing in this handler shows them again for other
        ' classes.
        If UCase(Trim(Combo1.Text)) = "MODIFIER" Then
            List1.Visible = True
            Button4.Visible = True
            Combo3.Visible = True
            Frame3.Visible = True

            Label10.Visible = False
            Label26.Visible = False
            Label33.Visible = False
            Label8.Visible = False
            ImgChk5.Visible = False
            ImgUnChk5.Visible = False
            ImgChk6.Visible = False
            ImgUnChk6.Visible = False
            ImgChk7.Visible = False
        End If

        If AutoCompleteSetting = True Then AutoComplete = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Same flow as the class lookup, but it fills the supplier web, service and comments boxes
    ''' from the row whose supplierid matches Combo2.
    ''' </summary>
    Private Sub Combo2_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo2.SelectedValueChanged
        Dim SelectText As String
        Dim CheckText As String
        CheckText = "supplier"
        SelectText = "Select or create a new "
        If Combo2.Text = "" Or Combo2.Text = SelectText & CheckText Then Exit Sub
        Timer1.Enabled = False

        If AutoComplete = True Then
            AutoComplete = False
            Dim sqlconnection1 As SQLiteConnection
            Dim sqlcommand1 As SQLiteCommand
            Dim sqlquery1 As String
            Dim sqlreader1 As SQLiteDataReader = Nothing

            ' TableString is read into the query only after OpenSupplier has run.
            OpenSupplier()

            sqlconnection1 = New SQLiteConnection(SQLConnectionString)
            sqlquery1 = "SELECT * FROM " & TableString & " WHERE upper(supplierid) = @supplierid"

            sqlcommand1 = New SQLiteCommand(sqlquery1, sqlconnection1)
            sqlcommand1.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))
            sqlconnection1.Open()
            Try
            sqlreader1 = sqlcommand1.ExecuteReader()

            ' As with classes, the last matching row wins, and no match leaves the three boxes
            ' unchanged.
            Do While sqlreader1.Read()
                Text16.Text = sqlreader1("supplierweb")
                Text17.Text = sqlreader1("supplierservice")
                Text18.Text = sqlreader1("Comments")
            Loop
            Finally
                If sqlreader1 IsNot Nothing Then sqlreader1.Close()
                sqlconnection1.Close()
                If AutoCompleteSetting = True Then AutoComplete = True
                Timer1.Enabled = True
            End Try
        End If
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Same prefix completion as Combo1_TextChanged, applied to Combo2's items.
    ''' </summary>
    Private Sub Combo2_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.TextChanged
        Dim ComboCount As Short
        ComboCount = Combo2.Items.Count
        If Trim(Combo2.Text) <> "" Then
            Timer1.Enabled = False
            If AutoComplete = True Then
                AutoComplete = False
                Dim i As Short
                For i = 0 To ComboCount - 1
                    If UCase(Combo2.Text) = UCase(VB.Left(VB6.GetItemString(Combo2, i), Len(Combo2.Text))) Then
                        Dim origLen As Short
                        Dim diffLen As Short
                        Dim ComboLen As Short
                        origLen = Len(VB6.GetItemString(Combo2, i))
                        ComboLen = Len(Combo2.Text)
                        diffLen = origLen - ComboLen
                        Combo2.Text = Combo2.Text & VB.Right(VB6.GetItemString(Combo2, i), diffLen)
                        Combo2.SelectionStart = ComboLen
                        Combo2.SelectionLength = diffLen
                        i = ComboCount
                    End If
                Next i
            End If
        End If
        If AutoCompleteSetting = True Then AutoComplete = True
        Timer1.Enabled = True
    End Sub
    ''' <summary>
    ''' Same deletion and escape handling as Combo1_KeyPress.
    ''' </summary>
    Private Sub Combo2_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Combo2.KeyPress
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        If Trim(Combo2.Text) <> "" AndAlso (KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27) Then
            Timer1.Enabled = False
            AutoComplete = False
        End If
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub
    ''' <summary>
    ''' Same case-fixing on leave as Combo1_Leave, without any layout change.
    ''' </summary>
    Private Sub Combo2_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Combo2.Leave
        Dim ComboCount As Short
        ComboCount = Combo2.Items.Count
        If Trim(Combo2.Text) <> "" Then
            Timer1.Enabled = False
            If AutoComplete = True Then
                AutoComplete = False
                Dim i As Short
                For i = 0 To ComboCount - 1
                    If UCase(Trim(Combo2.Text)) = UCase(Trim(VB6.GetItemString(Combo2, i))) Then
                        Combo2.Text = Trim(VB6.GetItemString(Combo2, i))
                        i = ComboCount
                    End If
                Next i
            End If
            If AutoCompleteSetting = True Then AutoComplete = True
            Call Combo2_SelectedValueChanged(Combo2, New System.EventArgs())
        End If
        If AutoCompleteSetting = True Then AutoComplete = True
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Unticking this shows the extra tax fields and labels plus ImgUnChk2; ImgChk2's visibility is
    ''' left as it was.
    ''' </summary>
    Private Sub ImgChk1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk1.Click
        ImgChk1.Visible = False
        ImgUnChk1.Visible = True
        Text11.Visible = True
        Text13.Visible = True
        Label12.Visible = True
        Label20.Visible = True
        ImgUnChk2.Visible = True
        Text20.Visible = True
        Label25.Visible = True
        Label27.Visible = True
    End Sub
    ''' <summary>
    ''' Only unticks here; no ImgUnChk2 handler is given, so it cannot be ticked again from this
    ''' code.
    ''' </summary>
    Private Sub ImgChk2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk2.Click
        ImgChk2.Visible = False
        ImgUnChk2.Visible = True
    End Sub
    ''' <summary>
    ''' ImgChk4 and ImgUnChk4 swap on each click, so exactly one of the pair is visible after either
    ''' handler.
    ''' </summary>
    Private Sub ImgChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk4.Click
        ImgChk4.Visible = False
        ImgUnChk4.Visible = True
    End Sub
    Private Sub ImgUnChk4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk4.Click
        ImgUnChk4.Visible = False
        ImgChk4.Visible = True
    End Sub
    ''' <summary>
    ''' Moves the button down one pixel, waits Pause(0.04), then moves it back as press feedback. It
    ''' then closes this form and brings up Form1.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

End Class
