Imports System.Globalization
Imports System.Reflection
Imports System.Threading

''' <summary>
''' Form22 "Reservations/Scheduling", opened from Form1's menu handler (ap_Click).
''' </summary>
Public Class ReservationsTests
    Implements IDisposable

    Private ReadOnly Culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    Public Sub New()
        ' The day grid's time slots are matched in the "hh:mm AM" form of an en-US machine.
        Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
        SharedTestData.MakeDatabase()
        SharedTestData.Run("INSERT INTO Employee (EmpNumber, EmpFN, EmpLN) VALUES ('1', 'Ann', 'Lee'), ('2', 'Bob', 'Stone')",
                           "INSERT INTO Customer (FName, LName, Home) VALUES ('John', 'Smith', '555-1234'), ('Mary', 'Jones', '555-9876')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RM.My.MyProject.Forms.Form22.Dispose()
        Thread.CurrentThread.CurrentCulture = Culture
    End Sub

    Private Shared Function OpenFromMenu() As RM.Form22
        Call New RM.Form1().ap_Click(Nothing, EventArgs.Empty)
        Return RM.My.MyProject.Forms.Form22
    End Function

    <Fact>
    Public Sub Menu_OpensForm22_LoadListsTheEmployeesAndTodaysDayGrid()
        Dim f = OpenFromMenu()
        Assert.True(f.Visible)
        Assert.Equal({"Ann Lee", "Bob Stone"}, f.Combo1.Items.Cast(Of String)())
        Assert.Equal(CStr(Today), f.Text1.Text)
        Assert.Equal("Ann Lee", f.DataGridView1.Columns(0).HeaderText)
        ' AppointmentsSetup says "none": 9:00 AM to 5:00 PM in quarter hours.
        Assert.Equal(33, f.DataGridView1.Rows.Count)
        Assert.Equal("9:00 AM", f.DataGridView1.Rows(0).HeaderCell.Value)
    End Sub

    <Fact>
    Public Sub AddingAnAppointment_SavesItAndShowsItInTheEmployeesColumnAtItsTime()
        Dim f = OpenFromMenu()
        f.Text2.Text = "10" : f.Text7.Text = "30"
        SharedTestData.Click(f.ImgUnChk1)
        f.Text9.Text = "11" : f.Text8.Text = "00"
        SharedTestData.Click(f.ImgUnChk3)
        f.Combo1.Text = "Bob Stone"
        f.Text4.Text = "Mary Jones" : f.Text6.Text = "555-9876" : f.Text5.Text = "Haircut"
        Assert.Empty(SharedTestData.DialogsShownBy(AddressOf f.Button17.PerformClick))

        Assert.Equal(1L, SharedTestData.Scalar("SELECT COUNT(*) FROM Appointments WHERE Name = 'Mary Jones' AND employee = '2' AND FromTime = '10:30 AM'"))
        Dim row = f.DataGridView1.Rows.Cast(Of DataGridViewRow)().First(Function(r) CStr(r.HeaderCell.Value) = "10:30 AM")
        Assert.Equal("Mary Jones", row.Cells(1).Value)
        Assert.Equal("Haircut", f.DataGridView1.Rows(row.Index + 1).Cells(1).Value)
    End Sub

    ''' <summary>
    ''' Times typed end first, from 1:00 PM to 11:00 AM, are stored swapped with their AM and PM.
    ''' </summary>
    <Fact>
    Public Sub AnAppointmentTypedEndFirst_IsStoredWithItsTimesSwapped()
        Dim f = OpenFromMenu()
        f.Text2.Text = "1" : f.Text7.Text = "00"
        SharedTestData.Click(f.ImgUnChk2)
        f.Text9.Text = "11" : f.Text8.Text = "00"
        SharedTestData.Click(f.ImgUnChk3)
        f.Combo1.Text = "Bob Stone"
        f.Text4.Text = "Mary Jones" : f.Text6.Text = "555-9876" : f.Text5.Text = "Haircut"
        Assert.Empty(SharedTestData.DialogsShownBy(AddressOf f.Button17.PerformClick))
        Assert.Equal({"11:00 AM|01:00 PM"}, SharedTestData.Rows("SELECT FromTime, ToTime FROM Appointments"))
    End Sub

    <Fact>
    Public Sub LeavingThePhoneBox_FillsTheNameOfTheCustomerWithThatPhone()
        Dim f = OpenFromMenu()
        f.Text6.Text = "555-1234"
        SharedTestData.Raise(f.Text6, "OnLeave")
        Assert.Equal("John Smith", f.Text4.Text)
    End Sub

    ''' <summary>
    ''' "Working Hours" asks for the first and the last time of the day (Form43); they are kept in
    ''' AppointmentsSetup and the day grid runs between them.
    ''' </summary>
    <Fact>
    Public Sub WorkingHours_AreKeptAndTheDayGridRunsBetweenThem()
        Dim f = OpenFromMenu()
        Using dialogs As New DialogsTests()
            dialogs.Type(Of RM.Form43)("8:00 AM")
            dialogs.Type(Of RM.Form43)("12:00 PM")
            dialogs.Clock.Start()
            f.Button1.PerformClick()
        End Using
        Assert.Equal("8:00 AM", SharedTestData.Scalar("SELECT TimeFrom FROM AppointmentsSetup"))
        Assert.Equal("12:00 PM", SharedTestData.Scalar("SELECT TimeTo FROM AppointmentsSetup"))
        Assert.Equal(17, f.DataGridView1.Rows.Count)
        Assert.Equal("8:00 AM", f.DataGridView1.Rows(0).HeaderCell.Value)
    End Sub

    ''' <summary>
    ''' Button19 sets up the column arrays and prints; a machine without a printer refuses the
    ''' job, so the pages are then asked for here as the print job would.
    ''' </summary>
    <Fact>
    Public Sub PrintingALongSchedule_PagesThroughEveryRowAndEnds()
        SharedTestData.Run("UPDATE AppointmentsSetup SET TimeFrom = '12:00 AM', TimeTo = '11:45 PM'")
        Dim f = OpenFromMenu()
        Assert.Equal(96, f.DataGridView1.Rows.Count)
        Try
            SharedTestData.DialogsShownBy(AddressOf f.Button19.PerformClick)
        Catch ex As Printing.InvalidPrinterException
        End Try
        Dim doc = f.PrintDocument1
        Dim onPrint = Function(name As String, e As EventArgs) GetType(Printing.PrintDocument).GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(doc, {e})
        onPrint("OnBeginPrint", New Printing.PrintEventArgs())
        Dim pages As Integer, page As Printing.PrintPageEventArgs
        Do
            page = New Printing.PrintPageEventArgs(Graphics.FromImage(New Bitmap(850, 1100)), New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), Nothing)
            onPrint("OnPrintPage", page)
            pages += 1
        Loop While page.HasMorePages And pages < 50
        Assert.InRange(pages, 2, 10)
    End Sub
End Class

''' <summary>
''' Shared by the test classes: the fresh database, its queries, and events and dialogs raised as
''' the user would.
''' </summary>
Friend Module SharedTestData
    Private ReadOnly DbFile As String = Path.Combine(Application.StartupPath, "RM.db3")

    ''' <summary>A plain RM.db3 beside the program, made from src/RM.schema.sql with sqlite3.</summary>
    Sub MakePlainDatabase()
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
            Assert.Equal(0, sqlite3.ExitCode)
        End Using
        RM.Module1.dbpath = Application.StartupPath & "\RM.db3"
    End Sub

    ''' <summary>A fresh RM.db3 from src/RM.schema.sql, keyed as Form1_Load leaves it.</summary>
    Sub MakeDatabase()
        MakePlainDatabase()
        Using cn As New SQLiteConnection("Data Source=" & DbFile)
            cn.Open()
            cn.ChangePassword("rm321")
        End Using
        RM.Module1.AutoCompleteSetting = True
        RM.Module1.AutoComplete = True
    End Sub

    Sub Run(ParamArray sql() As String)
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            For Each s In sql
                Call New SQLiteCommand(s, cn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Function Scalar(sql As String) As Object
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Return New SQLiteCommand(sql, cn).ExecuteScalar()
        End Using
    End Function

    ''' <summary>The rows of a query, each as its values joined by "|".</summary>
    Function Rows(sql As String) As List(Of String)
        Dim result As New List(Of String)
        Using cn As New SQLiteConnection("Data Source=" & DbFile & ";Password=rm321")
            cn.Open()
            Using rd = New SQLiteCommand(sql, cn).ExecuteReader()
                While rd.Read()
                    Dim values As New List(Of String)
                    For i = 0 To rd.FieldCount - 1
                        values.Add(rd(i).ToString())
                    Next
                    result.Add(String.Join("|", values))
                End While
            End Using
        End Using
        Return result
    End Function

    ''' <summary>Raises an event of a control as the user would (OnClick, OnLeave...).</summary>
    Sub Raise(c As Control, method As String)
        GetType(Control).GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    Sub Click(c As Control)
        Raise(c, "OnClick")
    End Sub

    ''' <summary>Runs code that may show modal boxes; each is closed and its caption returned.</summary>
    Function DialogsShownBy(work As Action) As List(Of String)
        Dim shown As New List(Of String)
        Using watch As New System.Windows.Forms.Timer With {.Interval = 200}
            AddHandler watch.Tick, Sub()
                                       For Each f As Form In New ArrayList(Application.OpenForms)
                                           If f.Modal Then shown.Add(f.Text) : f.Close()
                                       Next
                                   End Sub
            watch.Start()
            work()
        End Using
        Return shown
    End Function

End Module
