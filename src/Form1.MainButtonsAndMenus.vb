' Fills the main-menu quick buttons from one setup-table row chosen by menu and page, and opens
' several management forms only for a permitted employee or the manager password.
' RefreshMainButtons hides every quick button and then copies captions and image paths into the
' LblCom and PicCom controls. ShowFullMainButtons then reveals only the buttons whose caption
' differs from its placeholder. Each permission handler runs two queries in the same order: an
' Employee lookup for LogIn with one flag column set, then the setup query whose first row's
' managerpass is compared with LogIn. The queries share the form-level result flag,
' BindingSource1, sqlconnectionstring, TableString and SqlCommandString, and each Open* helper is
' called just before the query that reads those fields.
Imports System.Security.Cryptography
Imports System.Text
Imports System.Data.SQLite

Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

#Region "Main Menu Functions"

    ''' <summary>
    ''' Everything is hidden first, so a page with fewer buttons leaves none from the previous page
    ''' on screen. Button13 and Button14 come back only when ShowFullMainButtons finds at least one
    ''' real caption.
    ''' </summary>
    Public Sub RefreshMainButtons()
        HideQuickButton5()
        HideQuickButton6()
        HideQuickButton7()
        HideQuickButton8()
        HideQuickButton10()
        HideQuickbutton11()
        HideQuickbutton12()
        HideQuickbutton14()
        HideQuickbutton15()
        HideQuickbutton16()
        HideQuickbutton17()
        Button14.Visible = False
        Button13.Visible = False

        ' OpenSetup2 runs before the connection and command are built, because both read
        ' sqlconnectionstring and TableString at construction time.
        OpenSetup2()
        ' Menu and page go in as parameters, but the table name is concatenated into the SQL text.
        ' If no row matches, the loop body never runs, the labels keep their previous captions,
        ' and ShowFullMainButtons works from those old captions.
        Using connection1 As New SQLiteConnection(sqlconnectionstring),
          command1 As New SQLiteCommand("SELECT * FROM " & TableString &
        " WHERE Menu = @MainSubMenu and Page = @mainMenuNum", connection1)
        command1.Parameters.AddWithValue("@MainSubMenu", MainSubMenu)
        command1.Parameters.AddWithValue("@mainMenuNum", mainMenuNum)
        connection1.Open()

        Using reader1 As SQLiteDataReader = command1.ExecuteReader()
        ' When several rows match, each one overwrites the controls, so the last row read wins.
        While reader1.Read()
            ' Columns button1 to button11 map in order to LblCom5–8, LblCom10–12 and LblCom14–17.
            ' The control numbering skips 9 and 13.
            LblCom5.Text = reader1("button1")
            LblCom6.Text = reader1("button2")
            LblCom7.Text = reader1("button3")
            LblCom8.Text = reader1("button4")
            LblCom10.Text = reader1("button5")
            LblCom11.Text = reader1("button6")
            LblCom12.Text = reader1("button7")
            LblCom14.Text = reader1("button8")
            LblCom15.Text = reader1("button9")
            LblCom16.Text = reader1("button10")
            LblCom17.Text = reader1("button11")

            ' Old images are disposed before new ones are loaded. Image.FromFile keeps its source
            ' file open until the image is disposed, so a reload would otherwise leak handles and
            ' keep the files locked.
            ClearPicImage(PicCom5)
            ClearPicImage(PicCom6)
            ClearPicImage(PicCom7)
            ClearPicImage(PicCom8)
            ClearPicImage(PicCom10)
            ClearPicImage(PicCom11)
            ClearPicImage(PicCom12)
            ClearPicImage(PicCom14)
            ClearPicImage(PicCom15)
            ClearPicImage(PicCom16)
            ClearPicImage(PicCom17)

            ' The value "none" marks a slot with no picture. VB's And does not short-circuit, so
            ' FExists is still called with "none". The FExists check keeps Image.FromFile from
            ' throwing on a missing file.
            If reader1("bp1") <> "none" And FExists(reader1("bp1")) Then
                PicCom5.Image = Image.FromFile(reader1("bp1"))
            Else
                PicCom5.Image = Nothing
            End If

            If reader1("bp2") <> "none" And FExists(reader1("bp2")) Then
                PicCom6.Image = Image.FromFile(reader1("bp2"))
            Else
                PicCom6.Image = Nothing
            End If

            If reader1("bp3") <> "none" And FExists(reader1("bp3")) Then
                PicCom7.Image = Image.FromFile(reader1("bp3"))
            Else
                PicCom7.Image = Nothing
            End If

            If reader1("bp4") <> "none" And FExists(reader1("bp4")) Then
                PicCom8.Image = Image.FromFile(reader1("bp4"))
            Else
                PicCom8.Image = Nothing
            End If

            If reader1("bp5") <> "none" And FExists(reader1("bp5")) Then
                PicCom10.Image = Image.FromFile(reader1("bp5"))
            Else
                PicCom10.Image = Nothing
            End If

            If reader1("bp6") <> "none" And FExists(reader1("bp6")) Then
                PicCom11.Image = Image.FromFile(reader1("bp6"))
            Else
                PicCom11.Image = Nothing
            End If

            If reader1("bp7") <> "none" And FExists(reader1("bp7")) Then
                PicCom12.Image = Image.FromFile(reader1("bp7"))
            Else
                PicCom12.Image = Nothing
            End If

            If reader1("bp8") <> "none" And FExists(reader1("bp8")) Then
                PicCom14.Image = Image.FromFile(reader1("bp8"))
            Else
                PicCom14.Image = Nothing
            End If

            If reader1("bp9") <> "none" And FExists(reader1("bp9")) Then
                PicCom15.Image = Image.FromFile(reader1("bp9"))
            Else
                PicCom15.Image = Nothing
            End If

            If reader1("bp10") <> "none" And FExists(reader1("bp10")) Then
                PicCom16.Image = Image.FromFile(reader1("bp10"))
            Else
                PicCom16.Image = Nothing
            End If

            If reader1("bp11") <> "none" And FExists(reader1("bp11")) Then
                PicCom17.Image = Image.FromFile(reader1("bp11"))
            Else
                PicCom17.Image = Nothing
            End If
        End While

        reader1.Close()
        End Using
        connection1.Close()
        End Using

        ' Runs after the connection is closed and works only from the label captions set above.
        ShowFullMainButtons()

    End Sub

    ''' <summary>
    ''' The PictureBox is detached from the image before the image is disposed, so it never paints a
    ''' disposed image. A box that is already empty is left as it is.
    ''' </summary>
    Private Sub ClearPicImage(ByVal pic As PictureBox)
        Dim oldImage As Image = pic.Image
        pic.Image = Nothing
        If oldImage IsNot Nothing Then oldImage.Dispose()
    End Sub

    ''' <summary>
    ''' Each label is compared with "Button" plus the number of the column it was loaded from, not
    ''' the number in the control's name. For example, LblCom10 holds column button5, so its
    ''' placeholder is "Button5".
    ''' </summary>
    Private Sub ShowFullMainButtons()

        ' Starts False, and any shown button sets it.
        Dim AnyButtonShown As Boolean

        If LblCom5.Text <> "Button1" Then
            ShowQuickButton5()
            AnyButtonShown = True
        End If

        If LblCom6.Text <> "Button2" Then
            ShowQuickButton6()
            AnyButtonShown = True
        End If

        If LblCom7.Text <> "Button3" Then
            ShowQuickButton7()
            AnyButtonShown = True
        End If

        If LblCom8.Text <> "Button4" Then
            ShowQuickButton8()
            AnyButtonShown = True
        End If

        If LblCom10.Text <> "Button5" Then
            ShowQuickButton10()
            AnyButtonShown = True
        End If

        If LblCom11.Text <> "Button6" Then
            ShowQuickButton11()
            AnyButtonShown = True
        End If

        If LblCom12.Text <> "Button7" Then
            ShowQuickButton12()
            AnyButtonShown = True
        End If

        If LblCom14.Text <> "Button8" Then
            ShowQuickButton14()
            AnyButtonShown = True
        End If

        If LblCom15.Text <> "Button9" Then
            ShowQuickButton15()
            AnyButtonShown = True
        End If

        If LblCom16.Text <> "Button10" Then
            ShowQuickButton16()
            AnyButtonShown = True
        End If

        If LblCom17.Text <> "Button11" Then
            ShowQuickButton17()
            AnyButtonShown = True
        End If

        ' The paging buttons Button13 and Button14 appear only when at least one quick button is
        ' shown, so an empty page shows no navigation.
        If AnyButtonShown = True Then
            Button14.Visible = True
            Button13.Visible = True
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Trims CompanyName1, upper-cases it with the invariant culture, hashes its UTF-8 bytes with
    ''' SHA-1 and keeps the first 8 hex characters. The same name therefore always gives the same
    ''' result, whatever its case or surrounding spaces: "  shop " and "SHOP" give equal output.
    ''' </summary>
    Function ThePasswordShouldBe() As String
        Dim bytes As Object
        Dim hashBytes As Object

        bytes = UTF8Encoding.UTF8.GetBytes(Trim(CompanyName1).ToUpperInvariant())
        ' The hash object and the byte buffers are typed as Object, so ComputeHash is late bound.
        Dim HashTool As Object = SHA1.Create()
        hashBytes = HashTool.ComputeHash(bytes)
        ' BitConverter writes upper-case hex pairs joined by dashes; for example, bytes 3F A0
        ' become "3F-A0". Removing the dashes and taking 8 characters keeps exactly the first four
        ' bytes of the 20-byte digest.
        ThePasswordShouldBe = BitConverter.ToString(hashBytes).Replace("-", "").Substring(0, 8)

    End Function

    ''' <summary>
    ''' Reads the pass column of the first row that LIMIT 1 returns from the setup table. With no
    ''' rows, ExecuteScalar returns Nothing, so the form-level pass keeps whatever it held before
    ''' and that value is returned. A NULL column comes back as DBNull, whose ToString is empty.
    ''' </summary>
    Private Function CheckEnteredPassword() As String
        OpenSetup()
        Dim sql = "SELECT pass FROM " & TableString & " LIMIT 1"

        Using connection As New SQLiteConnection(sqlconnectionstring)
            Using command As New SQLiteCommand(sql, connection)

                connection.Open()
                Dim o As Object = command.ExecuteScalar()

                If o IsNot Nothing Then
                    pass = o.ToString()
                End If
            End Using
        End Using
        CheckEnteredPassword = pass
    End Function


    ''' <summary>
    ''' Access is granted when either the Employee table has a row for LogIn with pass12 true, or
    ''' LogIn equals the setup row's managerpass; on success Form9 is shown. Several handlers below
    ''' repeat this pattern with another flag column and target form.
    ''' </summary>
    Sub Gi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Gi.Click

        OpenEmployee()
        ' result is a shared field, so it is cleared here and a grant left by an earlier handler
        ' cannot carry over.
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
        command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        ' The flag is bound as the Boolean True, so the match depends on how SQLite stores the
        ' flag column.
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()
        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)
        ' Any matching employee row grants access. The row itself, drv2, is not read in this step.
        If BindingSource1.Count > 0 Then
            result = True
        End If

        reader2.Close()
        connection1.Close()

        ' OpenSetupNT prepares SqlCommandString for the setup row. The connection is rebuilt here
        ' because sqlconnectionstring is read again after that call.
        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()

        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        ' The setup query must return at least one row; otherwise Current is Nothing and reading
        ' drv2.Row fails.
        drv2 = CType(BindingSource1.Current, DataRowView)

        ' A match on the manager password grants access even when the employee flag check failed.
        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()

        If result = True Then
            With Form9
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Opens Form30 without any permission check.
    ''' </summary>
    Sub ins_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ins.Click

        With Form30
            .Show()
            .Activate()
        End With
    End Sub

    ''' <summary>
    ''' Same two-step check as Gi_Click, using flag column pass10; on success Form46 is shown.
    ''' </summary>
    Sub ix_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ix.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
        command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass10 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()

        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()

        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form46
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Opens Form15 in search mode. q1 is shared and is set before it is copied into Label1, and
    ''' three of Form15's buttons are hidden.
    ''' </summary>
    Sub lpi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lpi.Click

        With Form15
            .Show()
            .Activate()
            q1 = "Input the search word here:"
            .Button17.Visible = False
            .Button3.Visible = False
            .Button2.Visible = False
            .Label1.Text = q1
        End With

    End Sub

    ''' <summary>
    ''' Opens Form45 without any permission check.
    ''' </summary>
    Sub lsr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles lsr.Click

        With Form45
            .Show()
            .Activate()
        End With

    End Sub

    ''' <summary>
    ''' Same check using flag column pass11; on success Form13 is shown.
    ''' </summary>
    Sub mr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles mr.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
       command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()

        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()


        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form13
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Opens Form15 with Frame1 and two of its buttons hidden, without any permission check.
    ''' </summary>
    Sub pi_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pi.Click

        With Form15
            .Show()
            .Activate()
            .Frame1.Visible = False
            .Button3.Visible = False
            .Button2.Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Same check using pass11, the flag mr_Click also uses; on success Form28 is shown.
    ''' </summary>
    Sub pr_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles pr.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
         command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass11 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()

        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()

        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form28
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Same check using pass12; on success Form37 is shown.
    ''' </summary>
    Sub qmb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles qmb.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
         command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()

        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()

        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form37
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Same check using pass12; on success Form52 is shown.
    ''' </summary>
    Sub rdfv_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rdfv.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
         command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()
        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()


        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form52
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Same check using flag column pass6. On success Form15 opens with Button17 and Frame1 hidden,
    ''' which is a different layout from lpi_Click and pi_Click.
    ''' </summary>
    Sub ref_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ref.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
    command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass6 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()
        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()


        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form15
                .Show()
                .Activate()
                .Button17.Visible = False
                .Frame1.Visible = False
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

    ''' <summary>
    ''' Same check using pass12; on success Form8 is shown.
    ''' </summary>
    Sub ri_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ri.Click

        OpenEmployee()
        result = False
        Dim connection1 As New SQLiteConnection(sqlconnectionstring),
    command1 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass12 = @pass", connection1)
        command1.Parameters.AddWithValue("@LogIn", LogIn)
        command1.Parameters.AddWithValue("@pass", True)
        connection1.Open()
        Dim reader2 As SQLiteDataReader = command1.ExecuteReader()
        Dim DT1 As New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        Dim drv2 As DataRowView = CType(BindingSource1.Current, DataRowView)

        If BindingSource1.Count > 0 Then

            result = True
        End If

        reader2.Close()
        connection1.Close()

        OpenSetupNT()
        connection1 = New SQLiteConnection(sqlconnectionstring)
        command1 = New SQLiteCommand(SqlCommandString, connection1)
        connection1.Open()


        reader2 = command1.ExecuteReader()
        DT1 = New DataTable(TableString)
        DT1.Load(reader2)
        BindingSource1.DataSource = DT1
        drv2 = CType(BindingSource1.Current, DataRowView)

        If (drv2.Row.Item("managerpass") = LogIn) Then
            result = True
        End If

        reader2.Close()
        connection1.Close()
        If result = True Then
            With Form8
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If

    End Sub

End Class
