Partial Friend Class Form37
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Name of the sub-menu the form is working on. Button5_Click stores it as the SubMenu of each
    ''' new quick button, RefreshQuickButtonsOnly matches it against the captions of Button17 to
    ''' Button24, and Button6_Click replaces it with the name of a newly created sub-menu.
    ''' Button5_Click refuses to insert anything while it is blank after trimming.
    ''' </summary>
    Public MainSubMenu As String
    ''' <summary>
    ''' Holds the rows loaded by Text1_TextChanged. The form reads only its first row, to get the
    ''' ItemID used for autocompletion.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Each of these picture boxes moves one sub-menu button a place earlier, using that button's
    ''' caption as the key: 33 for Button17, 37 for Button18, 41 for Button19, 45 for Button20, 49
    ''' for Button21, 53 for Button22, 57 for Button23 and 61 for Button24.
    ''' </summary>
    Friend WithEvents PictureBox61 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox57 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox53 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox49 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox45 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox41 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox37 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox33 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Button17 to Button24 show sub-menu names. Their Text is the key that the PictureBox handlers
    ''' look up and that RefreshQuickButtonsOnly compares with MainSubMenu.
    ''' </summary>
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    ''' <summary>
    ''' Button6 creates a sub-menu, and Button5 adds a quick button to the current sub-menu.
    ''' </summary>
    Friend WithEvents Button6 As System.Windows.Forms.Button

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' Moving the control down one pixel and back, with the Pause call between the two moves,
        ' gives a pressed look. The same three lines start every click handler in this form.
        Button5.Top = Button5.Top + 1
        Pause(0.04)
        Button5.Top = Button5.Top - 1

        ' Checks run in a fixed order: a sub-menu must be selected, then the picture value is
        ' normalised, then the button text is validated, and only then is the database touched.
        If Not Trim(MainSubMenu) = "" Then
            ' A picture value of four characters or fewer is always replaced with "none". A longer
            ' value is kept only when FExists returns True for it. For example, "a.jp" becomes
            ' "none" without FExists ever being called.
            If Len(Trim(Text18.Text)) > 4 Then
                If Not FExists(Trim(Text18.Text)) Then
                    Text18.Text = "none"
                End If
            Else
                Text18.Text = "none"
            End If
            ' Rejects both a blank entry and the literal text "Button Text", so that text can
            ' never be saved as a button name.
            If Not Trim(Text1.Text) = "" And Not Trim(Text1.Text) = "Button Text" Then
                ' OpenQuickButtons runs before TableString is concatenated into the SQL below, so
                ' it must stay ahead of the first command.
                OpenQuickButtons()
                Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
                SQLconnect.Open()
                ' The duplicate check filters only on ButtonName, not on SubMenu. A name already
                ' used in any sub-menu blocks the insert, which is why the error text points to
                ' modifiers instead.
                Dim command As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE ButtonName = @ButtonName", SQLconnect)
                command.Parameters.AddWithValue("@ButtonName", Trim(Text1.Text))
                Dim rowcount As Integer = command.ExecuteScalar()
                If rowcount = 0 Then
                    ' The new ButtonOrder is the count of all rows in the table plus one, across
                    ' every sub-menu. With 7 existing rows, for example, the new button gets order
                    ' 8. Order numbers therefore run table-wide and are not numbered within each
                    ' sub-menu.
                    Dim CMDrc As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SQLconnect)
                    rowcount = CMDrc.ExecuteScalar()
                    ' ButtonPicture is written from Text18 after the normalisation above, so it
                    ' holds either the checked value or "none".
                    Dim SQLcommand As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", SQLconnect)
                    SQLcommand.Parameters.AddWithValue("@ButtonPicture", Trim(Text18.Text))
                    SQLcommand.Parameters.AddWithValue("@ButtonName", Trim(Text1.Text))
                    SQLcommand.Parameters.AddWithValue("@SubMenu", Trim(MainSubMenu))
                    SQLcommand.Parameters.AddWithValue("@ButtonOrder", rowcount + 1)
                    SQLcommand.ExecuteNonQuery()
                    SQLconnect.Close()
                    ' Reloads the visible quick buttons by replaying the click of whichever
                    ' sub-menu button carries the current MainSubMenu.
                    RefreshQuickButtonsOnly()
                    MsgBox("The button was added successfully.", MsgBoxStyle.Information, "Success")
                Else
                    SQLconnect.Close()
                    MsgBox("This button name was already used and this button already exists either in this or another sub-menu." & vbCrLf & "If you must use the same button and the same button name in multiple menus, you need to consider that your button is not for an item under such circumstances, but for a modifier." & vbCrLf & "Please watch our video tutorials and read our knowledge-base to learn what modifiers are and how to create and use them.", MsgBoxStyle.Critical, "Error")
                End If
            Else
                MsgBox("Please enter a button text for this button!", MsgBoxStyle.Critical, "Error")
                Text1.Focus()
            End If
        Else
            MsgBox("Please create at least one Sub Menu first, so this Quick Button will have a sub menu to belong to!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Looks for the first of Button17 to Button24 whose caption equals MainSubMenu exactly and
    ''' calls that button's click handler directly, as if it had been clicked. When no caption
    ''' matches, for example when the sub-menu is not among the eight shown, nothing is refreshed.
    ''' </summary>
    Private Sub RefreshQuickButtonsOnly()
        If MainSubMenu = Button17.Text Then
            button17_Click(Button17, New System.EventArgs)
        ElseIf MainSubMenu = Button18.Text Then
            Button18_Click(Button18, New System.EventArgs)
        ElseIf MainSubMenu = Button19.Text Then
            button19_Click(Button19, New System.EventArgs)
        ElseIf MainSubMenu = Button20.Text Then
            button20_Click(Button20, New System.EventArgs)
        ElseIf MainSubMenu = Button21.Text Then
            button21_Click(Button21, New System.EventArgs)
        ElseIf MainSubMenu = Button22.Text Then
            button22_Click(Button22, New System.EventArgs)
        ElseIf MainSubMenu = Button23.Text Then
            button23_Click(Button23, New System.EventArgs)
        ElseIf MainSubMenu = Button24.Text Then
            button24_Click(Button24, New System.EventArgs)
        End If
    End Sub

    Private Sub Text1_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
        ' The key arrives as a character, and the checks below work on its numeric code.
        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)

        ' Only a non-blank box affects autocompletion. Delete (127), Backspace (8) and Escape (27)
        ' switch AutoComplete off, so the next TextChanged does not append the completion again
        ' while the user is removing characters. Any other key switches it back on, but only when
        ' AutoCompleteSetting is True.
        If Not Trim(Text1.Text) = "" Then
            If KeyAscii = 127 Or KeyAscii = 8 Or KeyAscii = 27 Then
                AutoComplete = False
            ElseIf AutoCompleteSetting = True Then
                AutoComplete = True
            End If
        End If

        ' The character is written back unchanged. It is swallowed only when its code is 0.
        eventArgs.KeyChar = Chr(KeyAscii)
        If KeyAscii = 0 Then
            eventArgs.Handled = True
        End If
    End Sub

    Private Sub Text1_TextChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Text1.TextChanged
        ' Assigning Text1.Text further down raises TextChanged again from inside this handler.
        ' Clearing AutoComplete first makes that nested call skip the lookup, so the completion is
        ' appended only once.
        If AutoComplete = True Then
            AutoComplete = False
            If Not Trim(Text1.Text) = "" Then
                ' OpenInventory runs before the query. TableString is used here only as the name
                ' of the in-memory DataTable.
                OpenInventory()
                Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
                ' Matches inventory rows whose ItemID starts with the typed text. ORDER BY makes
                ' the first row the alphabetically lowest match, and that row supplies the
                ' completion.
                Dim SQLcommand As New SQLite.SQLiteCommand("SELECT * FROM Inventory WHERE ItemID LIKE @Text1 ORDER BY ItemID", SQLconnect)
                ' The typed text is passed as a parameter with "%" appended, which turns the LIKE
                ' into a prefix search.
                SQLcommand.Parameters.AddWithValue("@Text1", Text1.Text + "%")
                SQLconnect.Open()
                Dim reader As SQLite.SQLiteDataReader = SQLcommand.ExecuteReader()
                Dim table As New DataTable(TableString)
                table.Load(reader)
                Me.BindingSource1.DataSource = table
                Dim PopulateField As Short
                ' No match leaves the text and selection untouched.
                If Me.BindingSource1.Count > 0 Then
                    Dim SRow As DataRowView
                    Me.BindingSource1.MoveFirst()
                    SRow = Me.BindingSource1.Current
                    Dim Length1, Length2 As Short
                    Length1 = Len(SRow.Row("ItemID"))
                    Length2 = Len(Text1.Text)
                    ' PopulateField is the number of characters the match adds. For example, typed
                    ' "co" with first ItemID "COFFEE" gives 6 - 2 = 4, so Right returns "FFEE" and
                    ' the box becomes "coFFEE". SQLite's default LIKE ignores ASCII case, which is
                    ' why "co" matches "COFFEE", and the typed characters keep the user's casing.
                    PopulateField = Length1 - Length2
                    Text1.Text = Text1.Text + Strings.Right(SRow.Row("ItemID"), PopulateField)
                    ' Selecting the appended part, here starting at 2 with length 4, lets the next
                    ' keystroke overwrite the suggestion instead of adding to it.
                    Text1.SelectionStart = Length2
                    Text1.SelectionLength = PopulateField
                End If
                reader.Close()
                SQLconnect.Close()
            End If
        End If
        ' Re-arms autocompletion for the next edit, again only when AutoCompleteSetting is True.
        ' The nested TextChanged call also reaches this line.
        If AutoCompleteSetting = True Then
            AutoComplete = True
        End If
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Button6.Top = Button6.Top + 1
        Pause(0.04)
        Button6.Top = Button6.Top - 1
        ' msgboxYN returns a string, and only the exact value "vbYes" continues.
        Dim ANS = msgboxYN("Would you like to create a new sub-menu?", "Yes", "No", False)
        If ANS = "vbYes" Then
            ' Clearing MainSubMenu first makes the loop run at least once. The prompt repeats
            ' until inputbox1 returns text that is not blank after trimming.
            MainSubMenu = ""
            Do While MainSubMenu = ""
                MainSubMenu = Trim(inputbox1("Enter the name of the new Sub-Menu:", ""))
            Loop
            ' When CnclChck is True after the prompt, MainSubMenu is cleared and nothing is
            ' written. From then on, Button5_Click refuses to add quick buttons until a sub-menu
            ' is chosen again.
            If CnclChck = True Then
                MainSubMenu = ""
            Else
                Dim ButtonName As String = MainSubMenu
                ' OpenQuickSubMenuButtons runs before TableString is used in the SQL, so the
                ' sub-menu queries here and in the PictureBox handlers read the table it leaves in
                ' place.
                OpenQuickSubMenuButtons()
                Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
                ' Both sides are upper-cased, so "Drinks" and "DRINKS" count as the same sub-menu
                ' name.
                Dim command As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(ButtonName)=@ButtonName", SQLconnect)
                command.Parameters.AddWithValue("@ButtonName", Trim(UCase(ButtonName)))
                SQLconnect.Open()
                Dim rowcount As Integer = command.ExecuteScalar()
                If rowcount < 1 Then
                    ' As with quick buttons, the new ButtonOrder is the total row count plus one.
                    ' With 4 existing sub-menus, the new one gets order 5.
                    Dim CMDrc As New SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString, SQLconnect)
                    Dim rowcount1 As Integer = CMDrc.ExecuteScalar()
                    ' Only ButtonName and ButtonOrder are written for a sub-menu row.
                    Dim SQLcommand As New SQLite.SQLiteCommand("INSERT INTO " & TableString & " (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", SQLconnect)
                    SQLcommand.Parameters.AddWithValue("@ButtonName", Trim(MainSubMenu))
                    SQLcommand.Parameters.AddWithValue("@ButtonOrder", rowcount1 + 1)
                    SQLcommand.ExecuteNonQuery()
                    ' After a successful insert, MainSubMenu still holds the new name, so quick
                    ' buttons added next go into this sub-menu. After a duplicate is rejected, it
                    ' holds the rejected name.
                    RefreshSubMenuButtons()
                    MsgBox("The button was added successfully.", MsgBoxStyle.Information, "Success")
                Else
                    MsgBox("This sub-menu button name was already used." & vbCrLf & "A sub-menu button already exists with this name." & vbCrLf & "In order to avoid duplicate errors and problems arising from duplicates, another button with the same name cannot be created.", MsgBoxStyle.Critical, "Error")
                End If
                SQLconnect.Close()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the sub-menu shown on Button17 one place earlier by swapping its ButtonOrder with the
    ''' row holding the next lower value.
    ''' </summary>
    Private Sub PictureBox33_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox33.Click
        PictureBox33.Top = PictureBox33.Top + 1
        Pause(0.04)
        PictureBox33.Top = PictureBox33.Top - 1
        Dim ButtonName As String
        ButtonName = Button17.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        ' The row is found by its caption. Only the first matching row's ButtonOrder is read,
        ' because the loop exits after one Read.
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' ButtonOrderDB stays 0 when no row matches and is 1 for the first sub-menu, so in both
        ' cases nothing changes. For example, moving order 3: the row at 3 is parked at 0, the row
        ' at 2 moves to 3, then the parked row moves to 2.
        If ButtonOrderDB > 1 Then
            ' Parking at 0 is needed because setting 3 straight to 2 would leave two rows at 2
            ' that the next UPDATE could not tell apart. All three statements match on ButtonOrder
            ' alone, so every row holding that value is moved, and any row already at 0 would also
            ' end at N - 1.
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        ' Redraws the sub-menu buttons so the new order is visible. The caption of Button17 may
        ' now show a different sub-menu.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same as PictureBox33_Click, but for the sub-menu shown on Button18.
    ''' </summary>
    Private Sub PictureBox37_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox37.Click
        PictureBox37.Top = PictureBox37.Top + 1
        Pause(0.04)
        PictureBox37.Top = PictureBox37.Top - 1
        Dim ButtonName As String
        ButtonName = Button18.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' A missing row or order 1 leaves the table as it is. Otherwise the same park-at-0 swap of
        ' N and N - 1 runs.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        ' The button captions change after the redraw, so a second click acts on whatever Button18
        ' now shows.
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button19's caption.
    ''' </summary>
    Private Sub PictureBox41_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox41.Click
        PictureBox41.Top = PictureBox41.Top + 1
        Pause(0.04)
        PictureBox41.Top = PictureBox41.Top - 1
        Dim ButtonName As String
        ButtonName = Button19.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' The first-row read and the 0 sentinel here behave exactly as in PictureBox33_Click.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button20's caption.
    ''' </summary>
    Private Sub PictureBox45_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox45.Click
        PictureBox45.Top = PictureBox45.Top + 1
        Pause(0.04)
        PictureBox45.Top = PictureBox45.Top - 1
        Dim ButtonName As String
        ButtonName = Button20.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' With order 5, for example, this swaps the rows at 5 and 4.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button21's caption.
    ''' </summary>
    Private Sub PictureBox49_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox49.Click
        PictureBox49.Top = PictureBox49.Top + 1
        Pause(0.04)
        PictureBox49.Top = PictureBox49.Top - 1
        Dim ButtonName As String
        ButtonName = Button21.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' Any rows already at ButtonOrder 0 would be moved along with the parked row in the last
        ' step.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button22's caption.
    ''' </summary>
    Private Sub PictureBox53_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox53.Click
        PictureBox53.Top = PictureBox53.Top + 1
        Pause(0.04)
        PictureBox53.Top = PictureBox53.Top - 1
        Dim ButtonName As String
        ButtonName = Button22.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' Changes happen only when the looked-up order is greater than 1.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button23's caption.
    ''' </summary>
    Private Sub PictureBox57_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox57.Click
        PictureBox57.Top = PictureBox57.Top + 1
        Pause(0.04)
        PictureBox57.Top = PictureBox57.Top - 1
        Dim ButtonName As String
        ButtonName = Button23.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' The swap reuses the table-wide order numbers assigned at creation as count plus one.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        RefreshSubMenuButtons()
    End Sub

    ''' <summary>
    ''' Same three-step swap, keyed on Button24's caption, the last of the eight sub-menu slots.
    ''' </summary>
    Private Sub PictureBox61_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox61.Click
        PictureBox61.Top = PictureBox61.Top + 1
        Pause(0.04)
        PictureBox61.Top = PictureBox61.Top - 1
        Dim ButtonName As String
        ButtonName = Button24.Text
        OpenQuickSubMenuButtons()
        Dim ButtonOrderDB As Integer
        Dim SQLconnect As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim command As New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " WHERE ButtonName=@ButtonName", SQLconnect)
        command.Parameters.AddWithValue("@ButtonName", Trim(ButtonName))
        SQLconnect.Open()
        Dim reader As SQLite.SQLiteDataReader
        reader = command.ExecuteReader()
        Do While reader.Read()
            ButtonOrderDB = reader("ButtonOrder")
            Exit Do
        Loop
        ' Moving order 8, for example, parks it at 0, shifts 7 to 8, then sets the parked row to
        ' 7.
        If ButtonOrderDB > 1 Then
            Dim SQLcommand As New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @TempButtonOrder WHERE ButtonOrder = @CurrentButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.Parameters.AddWithValue("@CurrentButtonOrder", ButtonOrderDB)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @PreviousButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB)
            SQLcommand.Parameters.AddWithValue("@PreviousButtonOrder", ButtonOrderDB - 1)
            SQLcommand.ExecuteNonQuery()
            SQLcommand = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @NewButtonOrder WHERE ButtonOrder = @TempButtonOrder", SQLconnect)
            SQLcommand.Parameters.AddWithValue("@NewButtonOrder", ButtonOrderDB - 1)
            SQLcommand.Parameters.AddWithValue("@TempButtonOrder", 0)
            SQLcommand.ExecuteNonQuery()
        End If
        reader.Close()
        SQLconnect.Close()
        ' The redraw reflects the swap, so Button24 may now show the sub-menu that was one place
        ' earlier.
        RefreshSubMenuButtons()
    End Sub
End Class
