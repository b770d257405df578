Imports System.Reflection

' The start and sale dialogs (login, cash tender, registration) driven as a user would: a timer
' answers each modal dialog the program opens while the program's own routine waits on it.
Public Class DialogsTests
    Implements IDisposable

    Friend WithEvents Clock As New Timer With {.Interval = 100}
    Friend ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Friend ReadOnly Seen As New List(Of String)

    Private Waited As Integer

    ' Each tick hands the oldest pending answer to the visible dialogs until one takes it; a dialog
    ' no answer was queued for, or one the pending answer has not taken for ten seconds, is noted
    ' and closed, so a wrong path fails instead of hanging.
    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If Answers.Count > 0 AndAlso Answers.Peek()(f) Then
                Answers.Dequeue()
                Waited = 0
                Return
            End If
            If f.Modal OrElse f.GetType().Name = "MessageBoxForm" Then
                Waited += 1
                If Answers.Count = 0 OrElse Waited > 100 Then
                    Seen.Add("Unexpected:" & f.GetType().Name)
                    f.Close()
                    Waited = 0
                End If
            End If
        Next
    End Sub

    ' Types into Text1 of an input dialog of type T and presses OK, or Cancel when text is Nothing.
    Friend Sub Type(Of T As Form)(text As String)
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is T Then Return False
                            Dim box As TextBox = f.Controls("Text1"), label As Label = f.Controls("Label1")
                            Seen.Add(label.Text & "|" & box.Text & "|" & box.SelectedText)
                            If text Is Nothing Then
                                CType(f.Controls("Button2"), Button).PerformClick()
                            Else
                                box.Text = text
                                CType(f.Controls("Button1"), Button).PerformClick()
                            End If
                            Return True
                        End Function)
    End Sub

    ' Presses the button once this tick has returned, so a button that opens another dialog
    ' (the log-in's password box, the sale's change message) can be answered in turn.
    Friend Sub Press(Of T As Form)(button As String)
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is T Then Return False
                            f.BeginInvoke(New Action(AddressOf CType(f.Controls(button), Button).PerformClick))
                            Return True
                        End Function)
    End Sub

    ' Closes the next message box and notes its title.
    Friend Sub CloseMessage()
        Answers.Enqueue(Function(f)
                            If f.GetType().Name <> "MessageBoxForm" Then Return False
                            Seen.Add("MsgBox:" & f.Text)
                            f.Close()
                            Return True
                        End Function)
    End Sub

    ' A dialog that closed itself is disposed when the program is next idle: that happens here.
    Public Sub Dispose() Implements IDisposable.Dispose
        Clock.Dispose()
        Application.RaiseIdle(EventArgs.Empty)
        RM.Module1.CnclChck = False
    End Sub

    Private Shared Sub Exec(connection As String, ParamArray sql() As String)
        Using cn As New SQLiteConnection(connection)
            cn.Open()
            For Each s In sql
                Using cmd As New SQLiteCommand(s, cn)
                    cmd.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    Private Shared Function Scalar(connection As String, sql As String) As Object
        Using cn As New SQLiteConnection(connection)
            cn.Open()
            Using cmd As New SQLiteCommand(sql, cn)
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    <Fact>
    Public Sub Login_TakesTheEmployeePasswordFromPassInputForm_AndACancelIsDenied()
        RM.Module1.dbpath = Path.Combine(Path.GetTempPath(), "rm_login_" & Guid.NewGuid().ToString("N") & ".db3")
        RM.Module1.OpenEmployee()
        Exec(RM.Module1.SQLConnectionString,
             "CREATE TABLE Employee (empnumber TEXT, empfn TEXT, empln TEXT, EmpPass TEXT)",
             "INSERT INTO Employee VALUES ('7', 'Ann', 'Lee', 'ann7')",
             "CREATE TABLE Setup (Managerpass TEXT)",
             "INSERT INTO Setup VALUES ('boss')")
        Dim login As New RM.Form61()
        Dim managerpass = GetType(RM.Form61).GetMethod("Managerpass", BindingFlags.NonPublic Or BindingFlags.Instance)
        Dim result = GetType(RM.Form61).GetField("result", BindingFlags.NonPublic Or BindingFlags.Instance)
        Clock.Start()

        Type(Of RM.PassInputForm)("ann7")
        managerpass.Invoke(login, Nothing)
        Assert.True(CBool(result.GetValue(login)))
        Assert.Equal("ann7", RM.Module1.LogIn)
        Assert.Equal("Please enter a Manager or Employee Password:||", Seen(0))

        ' A cancel must neither log in with the password typed before nor leave CnclChck set for
        ' the next prompt of the sale screen.
        Type(Of RM.PassInputForm)(Nothing)
        managerpass.Invoke(login, Nothing)
        Assert.False(CBool(result.GetValue(login)))
        Assert.False(RM.Module1.CnclChck)
        login.Dispose()
    End Sub

    <Fact>
    Public Sub CashCollection_ReturnsTheTenderedAmount_AndACancelSetsCnclChck()
        Clock.Start()
        RM.Module1.CnclChck = False
        Type(Of RM.CashCollection)("20")
        Assert.Equal("20", RM.Module1.CashCollectionBox("Please collect: 12.50, and enter the collected amount below :", "12.50"))
        Assert.False(RM.Module1.CnclChck)
        ' The amount due is offered selected, so typing replaces it.
        Assert.Equal("Please collect: 12.50, and enter the collected amount below :|12.50|12.50", Seen(0))

        Type(Of RM.CashCollection)(Nothing)
        Assert.Equal("", RM.Module1.CashCollectionBox("Please collect: 12.50, and enter the collected amount below :", "12.50"))
        Assert.True(RM.Module1.CnclChck)
    End Sub

    <Fact>
    Public Sub Registration_RefusesAWrongKey_AndAnyKeyWithoutACompanyName()
        RM.Module1.OpenSetup()
        Exec(RM.Module1.SQLConnectionString,
             "CREATE TABLE IF NOT EXISTS Setup (pass TEXT)",
             "INSERT INTO Setup (pass) SELECT 'none' WHERE NOT EXISTS (SELECT 1 FROM Setup)")
        Dim stored = Scalar(RM.Module1.SQLConnectionString, "SELECT pass FROM Setup LIMIT 1")
        RM.Module1.DEMO = True
        Clock.Start()

        RM.Module1.CompanyName1 = "Corner Bakery"
        Press(Of RM.Form44)("Button9")
        Type(Of RM.Form43)("0123ABCD")
        CloseMessage()
        RM.Registration.ActivateNowQuestion()
        Assert.Equal(0, Answers.Count)
        Assert.Equal("MsgBox:Registration", Seen.Last())

        ' Without a company name no key is asked for at all.
        RM.Module1.CompanyName1 = ""
        Press(Of RM.Form44)("Button9")
        CloseMessage()
        RM.Registration.ActivateNowQuestion()
        Assert.Equal(0, Answers.Count)
        Assert.Equal(3, Seen.Count)
        Assert.Equal("MsgBox:Registration", Seen.Last())

        Assert.Equal(stored, Scalar(RM.Module1.SQLConnectionString, "SELECT pass FROM Setup LIMIT 1"))
        Assert.True(RM.Module1.DEMO)
    End Sub
End Class
