Imports System.Data.SQLite
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Office.Interop
Partial Friend Class Form2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Combo1 holds the item type that the code compares against "MODIFIER" and sets to "Service";
    ''' Combo2 receives the setup CompanyName.
    ''' </summary>
    Public WithEvents Combo2 As System.Windows.Forms.ComboBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Text19 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Text1's trimmed, uppercased text is treated as the item ID being edited or renamed.
    ''' </summary>
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Renames the current item ID. It checks the new ID against inventory and coupons, asks for
    ''' confirmation, then rewrites the ID in modifiers, recipe deductions, inventory,
    ''' cross-references and sales. Each table is reached by calling its Open routine first, which
    ''' sets TableString and SQLConnectionString.
    ''' </summary>
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        Dim connection As SQLiteConnection
        Dim IdInUseMessage As String
        Dim IDExists As Boolean
        ' The reserved-ID check trims and ignores case, so " deleted item " is refused too.
        If Trim(UCase(Text1.Text)) = "DELETED ITEM" Or Trim(UCase(Text1.Text)) = "PARTIAL APPROVAL" Then
            MsgBox("This is a 'special' ItemId to be used only by the software, it cannot be edited!", MsgBoxStyle.Critical, "Error")
        Else
            Dim OldID, NewID As String
            Dim ConfirmMessage As String
            Dim command As SQLiteCommand
            Dim n As Integer
            Dim updateCommand, updateCommand2, updateCommand3, deleteModif As SQLiteCommand
            OldID = Trim(UCase(Text1.Text))
            ' Timer1 and AutoComplete stay off until the end of the method. AutoComplete comes
            ' back only when AutoCompleteSetting is True.
            Timer1.Enabled = False
            AutoComplete = False
            NewID = Trim(inputbox1("Please enter the new item ID (to replace """ & OldID & """):", ""))

            OpenInventory()
            connection = New SQLiteConnection(SQLConnectionString)
            ' Duplicate detection is case-insensitive: upper(itemid) is compared with the trimmed,
            ' uppercased new ID. If the inventory already holds "abc", a new ID of "Abc " counts
            ' as existing.
            command = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(itemid) = @itemid", connection)
            command.Parameters.AddWithValue("@itemid", Trim(UCase(NewID)))
            connection.Open()
            n = command.ExecuteScalar()
            If n > 0 Then
                IDExists = True
                IdInUseMessage = "The ItemID """ & NewID & """ already exists in Inventory, you cannot use it twice!"
            End If
            connection.Close()

            ' The coupon check always runs after the inventory check. If the new ID matches both
            ' an item and a coupon, the inventory message in IdInUseMessage is overwritten, so only
            ' the coupon message is shown.
            OpenCoupons()
            connection = New SQLiteConnection(SQLConnectionString)
            command = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(cpncode) = @cpncode", connection)
            command.Parameters.AddWithValue("@cpncode", Trim(UCase(NewID)))
            connection.Open()
            n = command.ExecuteScalar()
            If n > 0 Then
                IDExists = True
                IdInUseMessage = "You cannot create an Item in Inventory using an ItemID that matches a Coupon Code in Coupons!"
            End If
            connection.Close()


            ' Both lookups above run even when the prompt was cancelled or left blank. Nothing is
            ' changed in those cases, and no error is shown.
            If CnclChck = False And Trim(NewID) <> "" Then
                ConfirmMessage = "Are you sure you want to do this? This option will change the unique ID of the item, not only for all the future sales, but for the past ones as well!"
                If IDExists = False Then
                    If msgboxYN(ConfirmMessage, "Yes", "No", False) = "vbYes" Then
                        ' For a modifier, the rows keyed by the old ID are deleted outright rather
                        ' than renamed. This uses Text1 before it is reassigned below.
                        If UCase(Trim(Combo1.Text)) = "MODIFIER" Then
                            OpenModifiers()
                            connection = New SQLiteConnection(SQLConnectionString)
                            command = New SQLiteCommand(SqlCommandString, connection)
                            connection.Open()
                            deleteModif = New SQLiteCommand("DELETE FROM " & TableString & " WHERE modifier = @modifier", connection)
                            deleteModif.Parameters.AddWithValue("@modifier", UCase(Trim(Text1.Text)))
                            deleteModif.ExecuteNonQuery()
                            connection.Close()
                        End If

                        ' The updates run in this order: recipe deductions, inventory,
                        ' cross-references, then sales. Each uses its own connection, and there is
                        ' no enclosing transaction. If a later step throws, the tables already
                        ' updated keep the new ID while the rest keep the old one.
                        OpenRecipeDeductions()
                        connection = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, connection)
                        connection.Open()
                        ' Rows are matched exactly on OldID, which is already trimmed and
                        ' uppercased. The replacement value is the uppercased new ID.
                        updateCommand2 = New SQLiteCommand("UPDATE " & TableString & " SET MainItem = @MainItem WHERE MainItem = @MainItem2", connection)
                        updateCommand2.Parameters.AddWithValue("@MainItem", UCase(NewID))
                        updateCommand2.Parameters.AddWithValue("@MainItem2", Trim(OldID))
                        updateCommand2.ExecuteNonQuery()
                        connection.Close()
                        ' Text1 shows the new ID as soon as the recipe deductions are updated. The
                        ' later updates still use OldID, which was captured earlier.
                        Text1.Text = NewID

                        OpenInventory()
                        connection = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, connection)
                        connection.Open()
                        updateCommand = New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid WHERE upper(itemid) = @itemid2", connection)
                        updateCommand.Parameters.AddWithValue("@itemid", UCase(NewID))
                        updateCommand.Parameters.AddWithValue("@itemid2", Trim(OldID))
                        updateCommand.ExecuteNonQuery()
                        connection.Close()

                        OpenCross()
                        connection = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, connection)
                        connection.Open()
                        updateCommand2 = New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid WHERE upper(itemid) = @itemid2", connection)
                        updateCommand2.Parameters.AddWithValue("@itemid", UCase(NewID))
                        updateCommand2.Parameters.AddWithValue("@itemid2", Trim(OldID))
                        updateCommand2.ExecuteNonQuery()
                        connection.Close()

                        ' Past sales records are rewritten as well, so history reports the item
                        ' under its new ID.
                        OpenSalesGrid()
                        connection = New SQLiteConnection(SQLConnectionString)
                        command = New SQLiteCommand(SqlCommandString, connection)
                        connection.Open()
                        updateCommand3 = New SQLiteCommand("UPDATE " & TableString & " SET itemid = @itemid WHERE upper(itemid) = @itemid2", connection)
                        updateCommand3.Parameters.AddWithValue("@itemid", UCase(NewID))
                        updateCommand3.Parameters.AddWithValue("@itemid2", Trim(OldID))
                        updateCommand3.ExecuteNonQuery()
                        connection.Close()
                    End If
                Else
                    MsgBox(IdInUseMessage, MsgBoxStyle.Critical, "Error")
                    Text1.Focus()
                End If
            End If

            If AutoCompleteSetting = True Then AutoComplete = True
            Timer1.Enabled = True
        End If
    End Sub

    
    ''' <summary>
    ''' Quick-creates a service item. It prompts for a name and a description, fixes the type to
    ''' "Service", and fills the company from the setup table. Cancelling either prompt stops the
    ''' process before any field beyond that prompt is set.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        ' The button moves down one pixel, waits 0.04 seconds and moves back, which gives a visual
        ' press effect.
        Button23.Top = Button23.Top + 1
        Dim connection As SQLiteConnection
        Dim reader As SQLiteDataReader
        Dim table As DataTable
        Dim row As DataRowView
        Dim command As SQLiteCommand
        Pause(0.04)
        Button23.Top = Button23.Top - 1
        Text1.Text = inputbox1("Please input the service name:", "")
        If CnclChck = False Then
            ' The Leave handlers are invoked directly so that the same processing as leaving each
            ' field by hand runs on the typed name and the fixed type.
            Text1_Leave(Text1, New System.EventArgs)
            Text2.Text = inputbox1("Please input the service description:", "")
            If CnclChck = False Then
                AutoComplete = False
                Timer1.Enabled = False
                Combo1.Text = "Service"
                Combo1_Leave(Combo1, New System.EventArgs)

                OpenSetup()
                connection = New SQLiteConnection(SQLConnectionString)
                command = New SQLiteCommand(SqlCommandString, connection)
                connection.Open()
                reader = command.ExecuteReader()
                table = New DataTable(TableString)
                table.Load(reader)

                BindingSource1.DataSource = table
                ' After the table is bound, Current is its first row, so the setup table needs at
                ' least one row for CompanyName to be read.
                row = BindingSource1.Current
                Me.Combo2.Text = row.Row.Item("CompanyName")

                reader.Close()
                connection.Close()
                ImgChk1.Visible = True
                ImgUnChk1.Visible = False
                ImgUnChk1_Click(ImgUnChk1, New System.EventArgs)
                Text3.Text = "0"
                Text19.Focus()
                ' The type combo is disabled and Button2/Button3 are hidden, so the item stays a
                ' service while the form is filled in.
                Combo1.Enabled = False
                Button3.Visible = False
                Button2.Visible = False
                If AutoCompleteSetting = True Then AutoComplete = True
                Timer1.Enabled = True
            End If
        End If
    End Sub

End Class
