' Holds the Form1 helpers for database repair, menu handlers that check the logged-in password
' before opening other forms, a font check, function-key shortcuts and the pole display writer.
' The repair helpers take a connection the caller has already opened and report each failure in a
' message box instead of throwing. The menu handlers share the result field and BindingSource1:
' they call OpenEmployee or OpenSetupNT before running their queries, then bind each query's rows
' to BindingSource1 to test them. ShowChangeDueonPoleDisplay opens SerialPort1 itself and closes
' it after writing.
Imports System.Data.SQLite

Partial Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns True only when the query's first column in its first row is a non-null value. For
    ''' example, "SELECT 1 FROM t WHERE ..." returns False with no match and True with one. Any
    ''' exception shows the SQL in a warning and returns False, so callers handle a failed probe the
    ''' same way as a missing row.
    ''' </summary>
    Private Function ExistsRow(conn As SQLiteConnection, sql As String, Optional tx As SQLiteTransaction = Nothing) As Boolean
        Try
            Using cmd As New SQLiteCommand(sql, conn)
                ' Attaching tx lets the probe run inside a transaction that the caller already
                ' holds open.
                If tx IsNot Nothing Then cmd.Transaction = tx

                Dim v = cmd.ExecuteScalar()
                If v Is Nothing OrElse IsDBNull(v) Then Return False
                Return True
            End Using
        Catch ex As Exception
            MsgBox("Database Repair: Probe query failed (skipping that repair step)." & vbCrLf & _
                   ex.Message & vbCrLf & vbCrLf & "SQL:" & vbCrLf & sql, _
                   Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Database Repair")
            Return False
        End Try
    End Function
    ''' <summary>
    ''' Sets ButtonOrder to 1..n in the order that orderByClause gives. The table name and clause
    ''' are joined straight into the SQL, so they must be SQL fragments and not user input. The
    ''' connection must already be open.
    ''' </summary>
    Private Sub RenumberButtonOrder_FallbackOnly(conn As SQLiteConnection, tableName As String, orderByClause As String)
        Dim ordered As New List(Of Integer)()

        Try
            ' All ids are read and the reader is closed before the transaction starts, so no
            ' reader is still open while the updates run. If this read fails, the method exits
            ' before writing anything.
            Using cmdSel As New SQLiteCommand("SELECT IdentityColumn FROM " & tableName & " ORDER BY " & orderByClause & ";", conn)
                Using r = cmdSel.ExecuteReader()
                    While r.Read()
                        ordered.Add(Convert.ToInt32(r("IdentityColumn")))
                    End While
                End Using
            End Using
        Catch ex As Exception
            MsgBox("Database Repair: Failed reading IdentityColumn order for " & tableName & "." & vbCrLf & ex.Message, _
                   Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Database Repair")
            Exit Sub
        End Try

        Try
            ' If any update throws, Commit is skipped and disposing the transaction rolls it back,
            ' so no partial renumbering is kept.
            Using tx = conn.BeginTransaction()
                Using cmdUpd As New SQLiteCommand("UPDATE " & tableName & " SET ButtonOrder = @ButtonOrder WHERE IdentityColumn = @IdentityColumn;", conn)
                    cmdUpd.Transaction = tx
                    ' The two parameters are created once and only their values change for each
                    ' row.
                    Dim pButtonOrder = cmdUpd.Parameters.Add("@ButtonOrder", DbType.Int32)
                    Dim pIdCol = cmdUpd.Parameters.Add("@IdentityColumn", DbType.Int32)

                    ' Ids read in the order 7, 3, 9 get ButtonOrder 1, 2, 3. An empty table runs
                    ' no updates and commits an empty transaction.
                    Dim newOrder As Integer = 1
                    For Each idCol As Integer In ordered
                        pButtonOrder.Value = newOrder
                        pIdCol.Value = idCol
                        cmdUpd.ExecuteNonQuery()
                        newOrder += 1
                    Next
                End Using
                tx.Commit()
            End Using
        Catch ex As Exception
            MsgBox("Database Repair: Failed updating ButtonOrder for " & tableName & "." & vbCrLf & ex.Message, _
                   Microsoft.VisualBasic.MsgBoxStyle.Exclamation, "Database Repair")
        End Try
    End Sub


    ''' <summary>
    ''' Access is granted only when the managerpass of the current bound row, which is the first row
    ''' after binding, equals LogIn.
    ''' </summary>
    Private Sub PostAuthorizationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PostAuthorizationToolStripMenuItem.Click
        ' result is shared, so it is reset here to keep an earlier grant from carrying over.
        result = False
        OpenSetupNT()
        Dim conn As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLite.SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader()
        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        Dim drv As DataRowView = BindingSource1.Current
        If drv.Row.Item("managerpass") = LogIn Then result = True
        reader.Close()
        conn.Close()


        If result = True Then
            With CCProcessingLog
                .Button9.Visible = True
                .Button17.Visible = False
                .Button20.Visible = False
                .Show() : .Activate()
            End With
        Else

            MsgBox("Access Denied!" & vbNewLine & "Manager-Only Function.", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Access is granted when either check passes. The first is an Employee row whose EmpPass
    ''' equals LogIn and whose pass12 is true. The second is the managerpass match in the setup
    ''' query.
    ''' </summary>
    Private Sub EmailAndSMSSetupToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmailAndSMSSetupToolStripMenuItem.Click
        OpenEmployee()
        result = False

        Dim conn As New SQLite.SQLiteConnection(SQLConnectionString)
        ' LogIn is bound as a parameter rather than concatenated into the SQL text.
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", conn)
        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader()
        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        Dim drv As DataRowView = BindingSource1.Current
        If BindingSource1.Count > 0 Then result = True
        reader.Close()
        conn.Close()
        OpenSetupNT()

        ' The second query rebinds BindingSource1 and replaces the employee rows, so Count is not
        ' checked after this point.
        conn = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader()
        dt = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        drv = BindingSource1.Current
        ' This line can only set result to True, so a grant from the employee check is kept.
        If drv.Row.Item("managerpass") = LogIn Then result = True

        reader.Close()
        conn.Close()


        If result = True Then
            With emailSetup
                .Show() : .Activate()
            End With
        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub


    ''' <summary>
    ''' When the requested family is missing, the Font constructor substitutes another family. The
    ''' case-insensitive name comparison detects that: "arial" returns True if Arial is present, and
    ''' an unknown name returns False because the fallback name differs.
    ''' </summary>
    Public Shared Function IsFontInstalled(ByVal FontName As String) As Boolean
        Try
            Using TestFont As New System.Drawing.Font(FontName, 10)
                Return String.Compare(FontName, TestFont.Name, _
                       System.StringComparison.InvariantCultureIgnoreCase) = 0
            End Using
        Catch ex As Exception
            ' Some installed fonts have no Regular style and make the constructor throw. A message
            ' whose last 33 characters, trimmed and lowercased, match this text counts as
            ' installed. Any other exception returns False.
            If Trim(LCase(Microsoft.VisualBasic.Right(ex.Message.ToString, 33))) = "does not support style 'regular'." Then
                Return True
            Else
                Return False
            End If
        End Try
    End Function

    ''' <summary>
    ''' Keys F1 through F9 call the matching click handlers with new EventArgs. All other keys are
    ''' ignored.
    ''' </summary>
    Private Sub Form1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then 'F1 RShift
            Button10_Click(Button10, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F2 Then 'CashIn
            Button7_Click(Button7, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F3 Then 'PLI
            PLI_Click(PLI, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F4 Then 'Other
            Button1_Click(Button1, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F5 Then 'Img1
            ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F6 Then 'Img2
            ImgUnOpt2_Click(ImgUnOpt1, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F7 Then 'Img3
            ImgUnOpt3_Click(ImgUnOpt1, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F8 Then 'Img4
            ImgUnOpt4_Click(ImgUnOpt1, New System.EventArgs())
        ElseIf e.KeyCode = Keys.F9 Then
            Button12_Click(Button12, New System.EventArgs())
        End If
    End Sub


    ''' <summary>
    ''' Writes two lines, each padded or truncated to exactly PoleChars characters. For example,
    ''' with PoleChars 20, "Collected:" (10) and "$12.50" (6) give 10+6+1=17, which is under 20. The
    ''' pad is then 20-16=4 spaces, so the line totals 20.
    ''' </summary>
    Public Sub ShowChangeDueonPoleDisplay()
        SerialPort1.PortName = PolePORT
        SerialPort1.Open()
        Try

        'ChangeDue
        Dim str1, str2, str3, str4 As String, i, j As Int16


        str2 = "Collected:"

        str3 = Trim(Label11.Text) & FormatNumber(amtcol, Decimals1)

        ' When a line is too long, only the label is shortened, to PoleChars minus the amount
        ' length minus 1, so the amount is always shown in full.
        If Len(Trim(str2)) + Len(Trim(str3)) + 1 > PoleChars Then
            ' The prefix bytes differ between the first and second line and are sent before the
            ' text. Keep them exactly as they are.
            SerialPort1.Write(Chr(11) + Chr(24) + Microsoft.VisualBasic.Left(Trim(str2), PoleChars - (Len(Trim(str3))) - 1) & " " & str3)
        ElseIf Len(Trim(str2)) + Len(Trim(str3)) + 1 < PoleChars Then
            str4 = ""
            For i = 1 To PoleChars - (Len(Trim(str2)) + Len(Trim(str3)))
                str4 &= " "
            Next
            SerialPort1.Write(Chr(11) + Chr(24) + str2 & str4 & str3)
        Else
            SerialPort1.Write(Chr(11) + Chr(24) + str2 & " " & str3)
        End If


        str1 = "Change Due:"


        ' Text5.Text is converted implicitly in the subtraction. Non-numeric text throws, and the
        ' Finally block still closes the port.
        str2 = Trim(Label11.Text) & FormatNumber(amtcol - Text5.Text, Decimals1)

        If Len(Trim(str1)) + Len(Trim(str2)) + 1 > PoleChars Then
            SerialPort1.Write(Chr(31) + Chr(66) + Chr(24) + Chr(13) + Microsoft.VisualBasic.Left(Trim(str1), PoleChars - (Len(Trim(str2))) - 1) & " " & str2)
        ElseIf Len(Trim(str1)) + Len(Trim(str2)) + 1 < PoleChars Then
            str4 = ""
            For j = 1 To PoleChars - (Len(Trim(str1)) + Len(Trim(str2)))
                str4 &= " "
            Next
            SerialPort1.Write(Chr(31) + Chr(66) + Chr(24) + Chr(13) + str1 & str4 & str2)
        Else
            SerialPort1.Write(Chr(31) + Chr(66) + Chr(24) + Chr(13) + str1 & " " & str2)
        End If


        Finally
        ' Closing in Finally releases the port for the next call even when a write throws.
        SerialPort1.Close()
        End Try



    End Sub

    Private Sub SalesAutomatedDiscountsToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SalesAutomatedDiscountsToolStripMenuItem.Click
        With Sales
            .Show() : .Activate()
        End With

    End Sub

    ''' <summary>
    ''' Uses the same two checks as the email setup handler, but the employee check tests the pass2
    ''' column and success opens CustomerImport.
    ''' </summary>
    Private Sub ImportCustomerInfoFromExcelToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImportCustomerInfoFromExcelToolStripMenuItem.Click
        OpenEmployee()
        result = False

        Dim conn As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLite.SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass2 = @pass", conn)
        cmd.Parameters.AddWithValue("@LogIn", LogIn)
        cmd.Parameters.AddWithValue("@pass", True)
        conn.Open()
        Dim reader As SQLite.SQLiteDataReader = cmd.ExecuteReader()
        Dim dt As DataTable = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        Dim drv As DataRowView = BindingSource1.Current

        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader.Close()
        conn.Close()
        OpenSetupNT()
        conn = New SQLite.SQLiteConnection(SQLConnectionString)
        cmd = New SQLite.SQLiteCommand(SqlCommandString, conn)
        conn.Open()
        reader = cmd.ExecuteReader()
        dt = New DataTable(TableString)
        dt.Load(reader)
        BindingSource1.DataSource = dt
        drv = BindingSource1.Current
        If drv.Row.Item("managerpass") = LogIn Then result = True

        reader.Close()
        conn.Close()


        If result = True Then
            With CustomerImport
                .Show() : .Activate()
            End With
        Else

            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    ''' <summary>
    ''' Labels 16 to 19 forward to the matching ImgUnOpt handlers, so clicking a caption acts like
    ''' clicking its image.
    ''' </summary>
    Private Sub Label16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label16.Click
        ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs())
    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click
        ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())
    End Sub

    Private Sub Label18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label18.Click
        ImgUnOpt3_Click(ImgUnOpt3, New System.EventArgs())
    End Sub

    Private Sub Label19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label19.Click
        ImgUnOpt4_Click(ImgUnOpt4, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' A WebClient that applies _timeout to every request it creates.
    ''' </summary>
    Public Class WebClientWithTimeout
        Inherits System.Net.WebClient

        Private _timeout As Integer

        Public Sub New(ByVal timeout As Integer)
            _timeout = timeout
        End Sub

        Protected Overrides Function GetWebRequest(ByVal address As System.Uri) As System.Net.WebRequest
            Dim w As System.Net.WebRequest = MyBase.GetWebRequest(address)
            ' WebRequest.Timeout is in milliseconds, so New WebClientWithTimeout(5000) limits each
            ' request to 5 seconds.
            w.Timeout = _timeout
            Return w
        End Function
    End Class
End Class
