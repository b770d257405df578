Imports System.Data.SQLite

Partial Friend Class Form46
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Imports items from the first sheet of an Excel workbook into Inventory. Row 1 names the
    ''' columns (any of ItemColumns, in any order; ItemID is required) and each following row is an
    ''' item, up to the first row without an ItemID. An item already in the inventory is updated
    ''' with the columns the sheet has, a new one is inserted.
    ''' </summary>
    Private ReadOnly ItemColumns() As String = {"ItemID", "ItemDescription", "SupplyPrice", "Markup", "Class", "SupplierID", "Stock", "Comm"}

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub Form46_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Label1.Text = "The first row of the first sheet names the columns, one item per row below it:" & vbCrLf & Join(ItemColumns, ", ") & vbCrLf & "(ItemID is required, the others are optional; SupplyPrice is the cost, Markup the profit %.)"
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
        Label2.Text = n & " items imported from " & OpenFileDialog1.FileName
        MsgBox(n & " items were imported into the inventory.", MsgBoxStyle.Information, "Information")
    End Sub

    ''' <summary>
    ''' Reads the workbook through Excel and writes its items; returns the number of items.
    ''' </summary>
    Friend Function ImportWorkbook(ByVal FileName As String) As Integer
        Dim xlApp As Object = CreateObject("Excel.Application")
        Dim xlBook As Object = xlApp.Workbooks.Open(FileName)
        Dim xlSheet As Object = xlBook.Worksheets(1)
        Dim count As Integer = 0
        Try
            ' The column names of row 1 that are inventory columns, and where they stand.
            Dim names As New List(Of String)
            Dim cols As New List(Of Integer)
            SheetColumns(xlSheet, ItemColumns, names, cols)
            If Not names.Contains("ItemID") Then Throw New Exception("row 1 of the first sheet has no ItemID column.")

            ' The UPDATE sets and the INSERT columns of this sheet.
            Dim sets As String = ""
            Dim insCols As String = "ItemID, DateSupplied"
            Dim insVals As String = "@ItemID, @DateSupplied"
            For Each nm As String In names
                If nm <> "ItemID" Then
                    sets = sets & ", " & nm & " = @" & nm
                    insCols = insCols & ", " & nm
                    insVals = insVals & ", @" & nm
                End If
            Next
            ' An item given a stock count has its stock kept (dtq = 0), as Form2 stores it.
            If names.Contains("Stock") Then
                sets = sets & ", dtq = @dtq"
                insCols = insCols & ", dtq"
                insVals = insVals & ", @dtq"
            End If

            Call OpenInventory()
            Dim cn As New SQLiteConnection(SQLConnectionString)
            cn.Open()
            Dim r As Integer = 2
            Do
                Dim cmd As New SQLiteCommand("", cn)
                For i As Integer = 0 To names.Count - 1
                    Dim v As Object = xlSheet.Cells(r, cols(i)).Value
                    Select Case names(i)
                        Case "ItemID", "Class", "SupplierID"
                            cmd.Parameters.AddWithValue("@" & names(i), UCase(Trim("" & v)))
                        Case "ItemDescription"
                            cmd.Parameters.AddWithValue("@" & names(i), Strings.Left(Trim("" & v), 50))
                        Case Else
                            cmd.Parameters.AddWithValue("@" & names(i), If(IsNumeric(v), CDbl(v), 0))
                    End Select
                Next
                If cmd.Parameters("@ItemID").Value = "" Then Exit Do
                cmd.Parameters.AddWithValue("@dtq", False)
                cmd.Parameters.AddWithValue("@DateSupplied", CDate(Today.ToShortDateString))
                ' A blank description, class or supplier is stored as the program's "none".
                For Each nm As String In New String() {"@ItemDescription", "@Class", "@SupplierID"}
                    If cmd.Parameters.Contains(nm) AndAlso cmd.Parameters(nm).Value = "" Then cmd.Parameters(nm).Value = "none"
                Next

                ' "SET ItemID = @ItemID" keeps the statement whole when the sheet has no other column.
                cmd.CommandText = "UPDATE " & TableString & " SET ItemID = @ItemID" & sets & " WHERE ItemID = @ItemID"
                If cmd.ExecuteNonQuery() = 0 Then
                    cmd.CommandText = "INSERT INTO " & TableString & " (" & insCols & ") VALUES (" & insVals & ")"
                    cmd.ExecuteNonQuery()
                End If
                ' The sale screen takes the item's taxes from its class's Markup row, which Form2
                ' writes with each item: a class new to Markup gets one, untaxed.
                cmd.CommandText = "INSERT INTO Markup (Class, Tax, Tax2) SELECT Class, 0, 0 FROM " & TableString & " WHERE ItemID = @ItemID AND Class NOT IN (SELECT Class FROM Markup)"
                cmd.ExecuteNonQuery()
                count = count + 1
                r = r + 1
            Loop
            cn.Close()
        Finally
            xlBook.Close(False)
            xlApp.Quit()
        End Try
        Return count
    End Function

    ''' <summary>
    ''' Adds to names and cols the headings of row 1 of the sheet that are among Columns (in any
    ''' case, as Columns spells them) and the columns they head, up to the first empty heading.
    ''' CustomerImport reads its sheet's headings the same way.
    ''' </summary>
    Friend Shared Sub SheetColumns(ByVal xlSheet As Object, ByVal Columns() As String, ByVal names As List(Of String), ByVal cols As List(Of Integer))
        Dim c As Integer = 1
        Do While Trim("" & xlSheet.Cells(1, c).Value) <> ""
            For Each nm As String In Columns
                If UCase(nm) = UCase(Trim("" & xlSheet.Cells(1, c).Value)) Then
                    names.Add(nm)
                    cols.Add(c)
                End If
            Next
            c = c + 1
        Loop
    End Sub
End Class
