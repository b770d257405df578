' Adds, loads, updates and deletes Employee rows from one form. The column maps TextColumns and
' NumberColumns, with FlagColumn and Box for the 16 check boxes, drive every step. Text1_Leave
' reads a row into the boxes, ColumnList and AddEmployeeParameters build the INSERT and UPDATE,
' and Clear All resets the boxes, all from the same maps. Which of Add (Button20), Update
' (Button19) and Delete (Button18) is visible marks the mode: Add for a new number, Update and
' Delete once an employee is loaded or added. A check box's value is which image of its pair is
' visible.
Imports System.Data.SQLite

Partial Friend Class Form17
    Inherits System.Windows.Forms.Form

    Private Sub Form17_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' The check boxes (ImgChkN over ImgUnChkN): Hourly (1), Commission (2) and, in Frame1, the
    ''' permissions Pass1 to Pass14 (3 to 16, captions Label24 to Label37). Clicking a ticked box
    ''' clears it.
    ''' </summary>
    Private Sub ImgChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgChk1.Click, ImgChk2.Click, ImgChk3.Click, ImgChk4.Click, ImgChk5.Click, ImgChk6.Click, ImgChk7.Click, ImgChk8.Click, ImgChk9.Click, ImgChk10.Click, ImgChk11.Click, ImgChk12.Click, ImgChk13.Click, ImgChk14.Click, ImgChk15.Click, ImgChk16.Click
        ' sender is Object, so these calls are late-bound. Mid from 7 takes what follows "ImgChk":
        ' ImgChk12 gives "12", so ImgUnChk12 is shown. The partner is looked up in the same
        ' parent, so Frame1 boxes find theirs.
        sender.Visible = False
        sender.Parent.Controls("ImgUnChk" & Mid(sender.Name, 7)).Visible = True
    End Sub

    ''' <summary>
    ''' Clicking a clear box ticks it.
    ''' </summary>
    Private Sub ImgUnChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk1.Click, ImgUnChk2.Click, ImgUnChk3.Click, ImgUnChk4.Click, ImgUnChk5.Click, ImgUnChk6.Click, ImgUnChk7.Click, ImgUnChk8.Click, ImgUnChk9.Click, ImgUnChk10.Click, ImgUnChk11.Click, ImgUnChk12.Click, ImgUnChk13.Click, ImgUnChk14.Click, ImgUnChk15.Click, ImgUnChk16.Click
        sender.Visible = False
        ' "ImgUnChk" has 8 characters, so Mid starts at 9: ImgUnChk3 leads to ImgChk3.
        sender.Parent.Controls("ImgChk" & Mid(sender.Name, 9)).Visible = True
    End Sub

    ''' <summary>The text columns of Employee and the boxes that show them (EmpNumber is Text1).</summary>
    Private Function TextColumns() As Object()()
        ' Each entry is {column, box}; the same name serves as column, parameter name and reader
        ' field, so the SQL and the boxes stay in step.
        Return {New Object() {"EmpFN", Text2}, New Object() {"EmpLN", Text3}, New Object() {"Street", Text17}, New Object() {"City", Text10}, New Object() {"State", Text13}, New Object() {"Zip", Text14}, New Object() {"Home", Text12}, New Object() {"Cell", Text11}, New Object() {"email", Text15}, New Object() {"Birth", Text16}, New Object() {"Hire", Text19}, New Object() {"Dednotes", Text6}, New Object() {"comments", Text18}, New Object() {"EmpPass", Text5}}
    End Function

    ''' <summary>The number columns and their boxes.</summary>
    Private Function NumberColumns() As Object()()
        ' These boxes are saved through Val, so text that is not a number is stored as 0.
        Return {New Object() {"Deduction1", Text7}, New Object() {"Deduction2", Text8}, New Object() {"Deduction3", Text9}, New Object() {"Payrate", Text4}}
    End Function

    ''' <summary>Hourly, Commision and Pass1-Pass14: the ticked image of each (ImgChk1 to ImgChk16).</summary>
    Private Function FlagColumn(ByVal n As Integer) As String
        ' n runs from 1 to 16; 3 to 16 map to Pass1 to Pass14, for example 5 gives Pass3. The
        ' column spelling "Commision" is used as it stands.
        If n = 1 Then Return "Hourly"
        If n = 2 Then Return "Commision"
        Return "Pass" & (n - 2)
    End Function

    Private Function Box(ByVal n As Integer, ByVal ticked As Boolean) As Control
        Dim name As String = If(ticked, "ImgChk", "ImgUnChk") & n
        ' Boxes 1 and 2 sit on the form and 3 to 16 inside Frame1, so the lookup must use the
        ' right container; an absent name returns Nothing.
        If n <= 2 Then Return Controls(name)
        Return Frame1.Controls(name)
    End Function

    ''' <summary>
    ''' Leaving the employee number loads that employee, if one has it, for Update or Delete.
    ''' </summary>
    Private Sub Text1_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Text1.Leave
        ' Skipped while Update is visible, that is, once an employee is loaded, so leaving the box
        ' does not reload over unsaved edits.
        If Trim(Text1.Text) = "" Or Button19.Visible Then Exit Sub
        OpenEmployee()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        ' upper() on both sides makes the lookup case-insensitive: "ab12" finds "AB12".
        Dim command As New SQLiteCommand("SELECT * FROM Employee WHERE upper(EmpNumber) = @EmpNumber", connection)
        command.Parameters.AddWithValue("@EmpNumber", UCase(Trim(Text1.Text)))
        connection.Open()
        Dim reader As SQLiteDataReader = command.ExecuteReader()
        If reader.Read() Then
            ' Writes back the stored spelling, because Update and Delete compare EmpNumber
            ' exactly.
            Text1.Text = reader("EmpNumber")
            For Each pair In TextColumns()
                ' "none" is the placeholder AddEmployeeParameters stores for empty text, shown
                ' here as an empty box.
                If Trim(reader(pair(0)).ToString()) <> "none" Then pair(1).Text = reader(pair(0)).ToString() Else pair(1).Text = ""
            Next
            For Each pair In NumberColumns()
                pair(1).Text = reader(pair(0)).ToString()
            Next
            For n As Integer = 1 To 16
                ' Both images are set, so exactly one of each pair shows after a load.
                Box(n, True).Visible = CBool(reader(FlagColumn(n)))
                Box(n, False).Visible = Not CBool(reader(FlagColumn(n)))
            Next
            Button20.Visible = False
            Button19.Visible = True
            Button18.Visible = True
        End If
        reader.Close()
        connection.Close()
    End Sub

    ''' <summary>The boxes as parameters of an INSERT or UPDATE; empty text is stored as "none".</summary>
    Private Sub AddEmployeeParameters(ByVal command As SQLiteCommand)
        ' Trimmed but case kept; in Update this is the WHERE key.
        command.Parameters.AddWithValue("@EmpNumber", Trim(Text1.Text))
        For Each pair In TextColumns()
            command.Parameters.AddWithValue("@" & pair(0), If(Trim(pair(1).Text) = "", "none", Trim(pair(1).Text)))
        Next
        For Each pair In NumberColumns()
            ' Val reads the leading number: "12.5x" gives 12.5, and "" gives 0.
            command.Parameters.AddWithValue("@" & pair(0), Val(pair(1).Text))
        Next
        For n As Integer = 1 To 16
            ' Each flag is stored as whether its ticked image is visible.
            command.Parameters.AddWithValue("@" & FlagColumn(n), Box(n, True).Visible)
        Next
    End Sub

    Private Function ColumnList(ByVal format As String) As String
        Dim names As New List(Of String)
        For Each pair In TextColumns().Concat(NumberColumns())
            names.Add(String.Format(format, pair(0)))
        Next
        For n As Integer = 1 To 16
            names.Add(String.Format(format, FlagColumn(n)))
        Next
        Return Join(names.ToArray(), ", ")
    End Function

    Private Function NumberGiven() As Boolean
        If Trim(Text1.Text) <> "" Then Return True
        MsgBox("Please enter an employee number!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Error")
        Text1.Focus()
        Return False
    End Function

    ''' <summary>
    ''' Add: saves the boxes as a new employee; a number in use already is refused.
    ''' </summary>
    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1
        If Not NumberGiven() Then Exit Sub
        OpenEmployee()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        ' Case-insensitive like the load, so "ab12" is refused while "AB12" exists.
        Dim command As New SQLiteCommand("SELECT COUNT(*) FROM Employee WHERE upper(EmpNumber) = @EmpNumber", connection)
        command.Parameters.AddWithValue("@EmpNumber", UCase(Trim(Text1.Text)))
        connection.Open()
        If CInt(command.ExecuteScalar()) > 0 Then
            connection.Close()
            MsgBox("This employee number is in use already!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        ' EmpNumber leads both lists by hand because ColumnList leaves it out.
        command = New SQLiteCommand("INSERT INTO Employee (EmpNumber, " & ColumnList("{0}") & ") VALUES (@EmpNumber, " & ColumnList("@{0}") & ")", connection)
        AddEmployeeParameters(command)
        command.ExecuteNonQuery()
        connection.Close()
        MsgBox("Employee added!", MsgBoxStyle.Information, "Information")
        Button20.Visible = False
        Button19.Visible = True
        Button18.Visible = True
    End Sub

    ''' <summary>
    ''' Update: saves the edits to the loaded employee.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1
        If Not NumberGiven() Then Exit Sub
        OpenEmployee()
        Dim connection As New SQLiteConnection(SQLConnectionString)
        ' Unlike the lookups, this compares EmpNumber exactly, so the number must match the stored
        ' case. A number edited after loading targets a different row, and zero rows updated gives
        ' the not-found message.
        Dim command As New SQLiteCommand("UPDATE Employee SET " & ColumnList("{0} = @{0}") & " WHERE EmpNumber = @EmpNumber", connection)
        AddEmployeeParameters(command)
        connection.Open()
        Dim rowsUpdated As Integer = command.ExecuteNonQuery()
        connection.Close()
        If rowsUpdated = 0 Then
            MsgBox("Employee not Found!", MsgBoxStyle.Critical, "Error")
        Else
            MsgBox("Database Succesfully updated!", MsgBoxStyle.Information, "Information")
        End If
    End Sub

    ''' <summary>
    ''' Delete: removes the loaded employee after a yes.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        If msgboxYN("Are you sure you want to delete this employee?", "Yes", "No", False) = "vbYes" Then
            OpenEmployee()
            Dim connection As New SQLiteConnection(SQLConnectionString)
            ' Exact match as in Update; a number typed in another case deletes nothing.
            Dim command As New SQLiteCommand("DELETE FROM Employee WHERE EmpNumber = @EmpNumber", connection)
            command.Parameters.AddWithValue("@EmpNumber", Trim(Text1.Text))
            connection.Open()
            command.ExecuteNonQuery()
            connection.Close()
            ' Clears the form by calling the Clear All handler directly, which also nudges that
            ' button.
            Button17_Click(Button17, New System.EventArgs())
        End If
    End Sub

    ''' <summary>
    ''' Clear All: empties the form for the next employee.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        Text1.Text = ""
        For Each pair In TextColumns()
            pair(1).Text = ""
        Next
        For Each pair In NumberColumns()
            ' Number boxes start at "0", which Val saves as 0.
            pair(1).Text = "0"
        Next
        ' Dednotes (Text6) alone shows "none"; an empty box would be stored as "none" anyway.
        Text6.Text = "none"
        For n As Integer = 1 To 16
            Box(n, True).Visible = False
            Box(n, False).Visible = True
        Next
        ' Back to Add mode for a new employee.
        Button20.Visible = True
        Button19.Visible = False
        Button18.Visible = False
    End Sub

    ''' <summary>
    ''' Main Menu: closes this form and brings Form1 forward.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1
        Me.Close()
        My.Forms.Form1.Show()
        My.Forms.Form1.Activate()
    End Sub
End Class
