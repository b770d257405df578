Imports System.Data.SQLite

Partial Friend Class CustomerImport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports customers from the first sheet of an Excel workbook into Customer, the customer
    ''' twin of Form46. Row 1 names the columns (any of CustomerColumns, in any order) and each
    ''' following row is a customer, up to the first empty row. Each one gets the next customer
    ''' number from Setup.CustNum, as a customer added by hand does; an empty cell is "none".
    ''' </summary>
    Private ReadOnly CustomerColumns() As String = {"FName", "LName", "MI", "Address", "City", "State", "Zip", "Country", "Home", "Cell", "Work", "email", "Birthdate", "Carrier", "comments"}

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub CustomerImport_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Label1.Text = "The first row of the first sheet names the columns, one customer per row below it:" & vbCrLf & Join(CustomerColumns, ", ") & vbCrLf & "(FName and LName are the first and last name, Home, Cell and Work the phones, Carrier the SMS gateway such as @vtext.com.)"
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim n As Integer
        Try
            n = ImportWorkbook(OpenFileDialog1.FileName)
        Catch ex As Exception
            MsgBox("The workbook could not be imported: " & ex.Message, MsgBoxStyle.Critical, "Error")
            Exit Sub
        End Try
        Label2.Text = n & " customers imported from " & OpenFileDialog1.FileName
        MsgBox(n & " customers were imported.", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>
    ''' Reads the workbook through Excel and inserts its customers; returns the number inserted.
    ''' </summary>
    Friend Function ImportWorkbook(ByVal FileName As String) As Integer
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlBook As Object = xlApp.Workbooks.Open(FileName)
        Dim xlSheet As Object = xlBook.Worksheets(1)
        Dim count As Integer = 0
        Try
            Dim names As New List(Of String)
            Dim cols As New List(Of Integer)
            Form46.SheetColumns(xlSheet, CustomerColumns, names, cols)
            If names.Count = 0 Then Throw New Exception("row 1 of the first sheet names no customer column.")

            ' The last customer number given out; each imported customer takes the next one.
            Call OpenSetupNT()
            Dim cn As New SQLiteConnection(SQLConnectionString)
            cn.Open()
            Dim cmd As New SQLiteCommand(SqlCommandString, cn)
            Dim custnum As Integer = 0
            Dim dr As SQLiteDataReader = cmd.ExecuteReader()
            If dr.Read() Then custnum = CInt(dr("CustNum").ToString)
            dr.Close()

            Call OpenCustomer()
            Dim r As Integer = 2
            Do
                cmd = New SQLiteCommand("INSERT INTO " & TableString & " (CustomerID, " & Join(names.ToArray(), ", ") & ") VALUES (@CustomerID, @" & Join(names.ToArray(), ", @") & ")", cn)
                Dim blank As Boolean = True
                For i As Integer = 0 To names.Count - 1
                    Dim v As String = Trim("" & xlSheet.Cells(r, cols(i)).Value)
                    If v <> "" Then blank = False Else v = "none"
                    ' The program keeps e-mail addresses as a list, each ended by ";".
                    If names(i) = "email" And v <> "none" And Not v.EndsWith(";") Then v = v & ";"
                    cmd.Parameters.AddWithValue("@" & names(i), v)
                Next
                If blank Then Exit Do
                custnum = custnum + 1
                cmd.Parameters.AddWithValue("@CustomerID", custnum)
                cmd.ExecuteNonQuery()
                count = count + 1
                r = r + 1
            Loop

            Call OpenSetupNT()
            cmd = New SQLiteCommand("UPDATE " & TableString & " SET CustNum = @CustNum", cn)
            cmd.Parameters.AddWithValue("@CustNum", custnum)
            cmd.ExecuteNonQuery()
            cn.Close()
        Finally
            xlBook.Close(False)
            xlApp.Quit()
        End Try
        Return count
    End Function
End Class
