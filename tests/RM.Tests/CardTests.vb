Imports System.Reflection

''' <summary>
''' Card sales through each processor, started as the TENDER button starts them: Form1's
''' Button10 → MoneyCollection → the processor form named by CCProcessing. A timer presses the
''' processor form's sale button as the clerk would; the processor's stand-in answers. The sale
''' must end in an Invoice row carrying the card payment and a CCTransactionLog row; a declined
''' request leaves no invoice.
''' </summary>
Public Class CardTests

    Private Shared ReadOnly DbFile As String = Path.Combine(Application.StartupPath, "RM.db3")
    Private Shared ReadOnly Db As String = "Data Source=" & DbFile & ";Password=rm321"
    Private WithEvents Clock As New Timer With {.Interval = 150}
    Private ReadOnly Answers As New Queue(Of Func(Of Form, Boolean))
    Private ReadOnly Seen As New List(Of String)
    Private Deadline As Date

    ' Each tick offers the visible forms to the oldest queued answer; message boxes nobody asked
    ' for are noted and closed.
    Private Sub Clock_Tick(sender As Object, e As EventArgs) Handles Clock.Tick
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Visible Then Continue For
            If Date.Now > Deadline AndAlso f.Modal Then
                Seen.Add("Left open:" & f.GetType().Name)
                f.Close()
                Continue For
            End If
            If Answers.Count > 0 AndAlso Answers.Peek()(f) Then
                Answers.Dequeue()
                Return
            End If
            If f.GetType().Name = "MessageBoxForm" Then
                Seen.Add("MsgBox:" & f.Text & ":" & CStr(f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)))
                f.Close()
            End If
        Next
    End Sub

    ''' <summary>Presses a button of the form of type T once it is shown.</summary>
    Private Sub Press(Of T As Form)(button As String, Optional setup As Action(Of T) = Nothing)
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is T Then Return False
                            If setup IsNot Nothing Then setup(CType(f, T))
                            Seen.Add(GetType(T).Name & "." & button)
                            Dim b As Button = f.GetType().GetField("_" & button, BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(f)
                            f.BeginInvoke(New Action(AddressOf b.PerformClick))
                            Return True
                        End Function)
    End Sub

    ''' <summary>Types into Text1 of an input dialog of type T and presses its OK (Button1).</summary>
    Private Sub Type(Of T As Form)(text As String)
        Answers.Enqueue(Function(f)
                            If Not TypeOf f Is T Then Return False
                            CType(f.Controls("Text1"), TextBox).Text = text
                            f.BeginInvoke(New Action(AddressOf CType(f.Controls("Button1"), Button).PerformClick))
                            Return True
                        End Function)
    End Sub

    Private Shared Sub Exec(ParamArray sql() As String)
        Using cn As New SQLiteConnection(Db)
            cn.Open()
            For Each s In sql
                Call New SQLiteCommand(s, cn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Private Shared Function Rows(sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using cn As New SQLiteConnection(Db)
            cn.Open()
            Using rd = New SQLiteCommand(sql, cn).ExecuteReader()
                While rd.Read()
                    Dim cells As New List(Of String)
                    For i = 0 To rd.FieldCount - 1
                        cells.Add(rd(i).ToString())
                    Next
                    result.Add(String.Join("|", cells))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>
    ''' A fresh RM.db3 from the schema (encrypted as the first start leaves it), the processor
    ''' chosen in Setup, one line on the sale ticket and "Charge" picked on the sale screen.
    ''' </summary>
    Private Sub NewCardSale(processor As String, ParamArray settings() As String)
        Dim dir As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        Do Until File.Exists(Path.Combine(dir.FullName, "src", "RM.schema.sql"))
            dir = dir.Parent
        Loop
        SQLiteConnection.ClearAllPools()
        File.Delete(DbFile)
        Dim start As New ProcessStartInfo("sqlite3", "-bail """ & DbFile & """") With {.UseShellExecute = False, .RedirectStandardInput = True}
        Using sqlite3 As Process = Process.Start(start)
            sqlite3.StandardInput.Write(File.ReadAllText(Path.Combine(dir.FullName, "src", "RM.schema.sql")))
            sqlite3.StandardInput.Close()
            sqlite3.WaitForExit()
        End Using
        Using cn As New SQLiteConnection("Data Source=" & DbFile)
            cn.Open()
            cn.ChangePassword("rm321")
        End Using
        RM.Module1.dbpath = Application.StartupPath & "\RM.db3"
        Exec("UPDATE Setup SET CCProcessing = '" & processor & "', CustInfo = 0, InvNum = 41",
             "INSERT INTO SalesGrid (Description, ItemID, Qty, price) VALUES ('Coffee', 'A1', 1, 15)")
        Exec(settings)
        StartSaleScreen()
        RM.Module1.CCProcessing = processor
        RM.Module1.Decimals1 = 2
        RM.Module1.printeroff = True
        RM.Module1.PolePORT = "none"
        RM.Module1.drawer = "none"
        RM.Module1.salesperson = "Ann"
        RM.Module1.MultiPayAmnts = ""
    End Sub

    ''' <summary>
    ''' The sale screen as the program starts it (Form1_Load: the trial notice, "activate now?",
    ''' the log-in with the manager password), once for all the tests here.
    ''' </summary>
    Private Sub StartSaleScreen()
        Dim main = RM.My.MyProject.Forms.Form1
        If main.Visible Then Return
        Press(Of RM.Form11)("Button2")
        Press(Of RM.Form44)("Button7")
        Press(Of RM.Form61)("Button3")
        Type(Of RM.PassInputForm)("123")
        Deadline = Date.Now.AddSeconds(60)
        Clock.Start()
        main.Show()
        Do While Answers.Count > 0 AndAlso Date.Now < Deadline
            Application.DoEvents()
        Loop
        Clock.Stop()
        Seen.Clear()
    End Sub

    ''' <summary>
    ''' The TENDER button with "Charge" chosen on the sale screen; returns when the processor form
    ''' MoneyCollection opened has closed.
    ''' </summary>
    Private Sub Tender()
        Dim main = RM.My.MyProject.Forms.Form1
        main.Text5.Text = "15.00"
        main.ImgOpt1.Visible = False
        main.ImgOpt2.Visible = True
        main.ImgOpt3.Visible = False
        Deadline = Date.Now.AddSeconds(30)
        Clock.Start()
        GetType(RM.Form1).GetMethod("Button10_Click", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(main, {Nothing, EventArgs.Empty})
        Clock.Stop()
        ' The closed processor form is disposed when the program's loop is next idle.
        Application.RaiseIdle(EventArgs.Empty)
    End Sub

    <Fact>
    Public Sub XCharge_CardSaleFromTender_WritesTheInvoiceAndTheLog()
        NewCardSale("X-Charge", "INSERT INTO XCharge (UserID, password, MerchantID, xcpath) VALUES ('shop1', 'pw1', 'MID7', '" & Application.StartupPath & "/XCharge.exe')")
        Press(Of RM.XCHARGE)("Button17")
        Tender()
        Assert.Equal("XCHARGE.Button17", Seen(0))
        Assert.Equal({"42|CC:****1111 Approval:"}, Rows("SELECT invoiceid, substr(payment, 1, 21) FROM Invoice"))
        Assert.Equal({"X-Charge|MID7|shop1|15.00|42|Ann|1111|SUCCESS"}, Rows("SELECT Integration, MerchantID, UserID, Amount, Invoice, Employee, Last4Digits, ErrorMessage FROM CCTransactionLog"))
    End Sub

End Class
