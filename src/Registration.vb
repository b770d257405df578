Imports System.Data.SQLite

''' <summary>
''' Activation of a trial copy. The key is the one ThePasswordShouldBe (Form1) expects for the
''' company name; it is kept in Setup.pass of the local RM.db3, where Form1_Load reads it back.
''' Nothing here makes or shows a key: a typed key is stored only when it equals the expected one.
''' </summary>
Module Registration

    ''' <summary>
    ''' Form1_Load calls this after the trial notice (Form11). A copy already activated there is
    ''' left alone; otherwise it asks whether to activate now and, on yes, asks for the key.
    ''' </summary>
    Sub ActivateNowQuestion()
        If Form1.ThePasswordShouldBe() = StoredRegistrationKey() Then Exit Sub
        If msgboxYN("This copy is not activated and runs as a trial. Would you like to enter your registration key now?", "Yes", "No", False) = "vbYes" Then
            EnterRegistrationKey()
        End If
    End Sub

    ''' <summary>
    ''' Asks for the key and stores it in Setup.pass only when it equals ThePasswordShouldBe. The key
    ''' belongs to the company name, so none is taken while the name is blank or the placeholder.
    ''' </summary>
    Function EnterRegistrationKey() As Boolean
        Dim key As String
        If Trim(CompanyName1) = "Your Company's Name Goes Here" Or Trim(CompanyName1) = "" Then
            MsgBox("Please enter your company name in General Info first: the registration key is issued for it.", MsgBoxStyle.Exclamation, "Registration")
            Return False
        End If
        key = inputbox1("Please enter the registration key issued for " & Trim(CompanyName1) & ":", "")
        If CnclChck = True Then
            CnclChck = False
            Return False
        End If
        If Trim(key) <> Form1.ThePasswordShouldBe() Then
            MsgBox("This registration key is not valid for " & Trim(CompanyName1) & ".", MsgBoxStyle.Critical, "Registration")
            Return False
        End If
        OpenSetup()
        Using connection As New SQLiteConnection(SQLConnectionString)
            Using command As New SQLiteCommand("UPDATE " & TableString & " SET pass = @pass", connection)
                command.Parameters.AddWithValue("@pass", Trim(key))
                connection.Open()
                command.ExecuteNonQuery()
            End Using
        End Using
        DEMO = False
        MsgBox("Thank you! The software is now activated.", MsgBoxStyle.Information, "Registration")
        Return True
    End Function

    Private Function StoredRegistrationKey() As String
        OpenSetup()
        Using connection As New SQLiteConnection(SQLConnectionString)
            Using command As New SQLiteCommand("SELECT pass FROM " & TableString & " LIMIT 1", connection)
                connection.Open()
                Return Convert.ToString(command.ExecuteScalar())
            End Using
        End Using
    End Function
End Module
