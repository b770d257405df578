Imports System.Windows.Forms
Imports System.Data.SqlClient
Imports System.Math
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.FileIO
Partial Friend Class Sales
    Inherits System.Windows.Forms.Form

    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk4 As System.Windows.Forms.PictureBox
    Public WithEvents Frame4 As System.Windows.Forms.GroupBox
    Public WithEvents Command9 As System.Windows.Forms.Button
    Public WithEvents Command1 As System.Windows.Forms.Button
    Public WithEvents List2 As System.Windows.Forms.ListBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Frame3 As System.Windows.Forms.GroupBox
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Combo3 As System.Windows.Forms.ComboBox
    Public WithEvents Command7 As System.Windows.Forms.Button
    Public WithEvents Command6 As System.Windows.Forms.Button
    Public WithEvents List5 As System.Windows.Forms.ListBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Command5 As System.Windows.Forms.Button
    Public WithEvents Command4 As System.Windows.Forms.Button
    Public WithEvents List4 As System.Windows.Forms.ListBox
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Combo2 As System.Windows.Forms.ComboBox

    Private Sub Sales_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Assigning Today to the Text properties converts the date to its string form, so both
        ' boxes start on the current day.
        Text6.Text = Today
        Text1.Text = Today
        ' Both calendars start hidden; nothing in this file shows them again.
        Me.MonthView1.Visible = False
        Me.MonthView2.Visible = False

        Dim readerSql As SQLiteDataReader

        '######################################################################
        ' Call the subroutine that will open all databases
        '######################################################################
        OpenAutomatedSales()

        '##########################################################
        'Get Items from Automated Sale Database

        Dim cn = New SQLiteConnection(SQLConnectionString)
        ' Reads every row of the table named by TableString once OpenAutomatedSales has run, so
        ' this query follows whatever connection string and table that call leaves in the shared
        ' values.
        Dim cmd = New SQLiteCommand("SELECT * FROM " & TableString, cn)
        cn.Open()                                                            'open the connection

        ' Read the data and store them in the Combo2 list
        readerSql = cmd.ExecuteReader()

        ' BeginUpdate and EndUpdate stop the combo box from redrawing on each Add, so a long list
        ' fills in one repaint.
        Combo2.BeginUpdate()

        While (readerSql.Read() = True)
            ' Every row adds its SaleName, so the list holds one entry per stored sale in table
            ' order, with no sorting or duplicate check.
            Combo2.Items.Add(readerSql("SaleName"))
        End While

        Combo2.EndUpdate()

        readerSql.Close()
        cn.Close()                   'close the connection

        '################################################################################################
        ' Get the items from the Database
        '################################################################################################
        OpenMarkup() ' Markup Database

        ' The shared connection string and SqlCommandString are read again after OpenMarkup, so
        ' this reader works on the markup data rather than the sales data read above.
        Dim cn1 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmd1 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn1)
        cn1.Open()
        Dim readerSql1 As SQLiteDataReader = cmd1.ExecuteReader()

        Dim layawaySearch As String = "LAYAWAY"
        Dim deletedSearch As String = "DELETED"
        Dim tipSearch As String = "TIP"

        Combo1.BeginUpdate()
        While readerSql1.Read()
            'This statement verifies that the data is not a match for LAYAWAY or DELETED or TIP
            If (readerSql1("Class").ToString() <> layawaySearch) And (readerSql1("Class").ToString() <> deletedSearch) And (readerSql1("Class").ToString() <> tipSearch) Then
                Combo1.Items.Add(readerSql1("Class"))
            End If
        End While
        Combo1.EndUpdate()

        readerSql1.Close()
        cn1.Close()

        '###############################################################################################################################
        ' Get the items for COMBO 3 ==> layaway deposits from the Products Database
        '###############################################################################################################################
        OpenInventory() 'INVENTORY Database

        ' The same shared query string is used a third time, now pointing at the inventory data
        ' after OpenInventory.
        Dim cn3 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmd3 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn3)
        cn3.Open()
        Dim readerSql3 As SQLiteDataReader = cmd3.ExecuteReader()

        ' layaway search deposits
        Dim luDepositSearchString As String = "*LAYAWAY Deposit*"
        Dim luSearchString As String = "LAYAWAY"
        Dim luPlusSearchString As String = "+ APPLY DEPOSIT CREDIT"
        Dim luDeposit As String = "DEPOSIT"
        Dim luPickedUp As String = "LAYAWAY PICKED UP"
        Dim luDeleted As String = "DELETED ITEM"

        Combo3.BeginUpdate()

        While readerSql3.Read()
            'This statement verifies that the data is not a layaway, deposit or deleted entry
            If (readerSql3("itemid").ToString() <> luDepositSearchString) And (readerSql3("itemid").ToString() <> luSearchString) And (readerSql3("itemid").ToString() <> luPlusSearchString) And (readerSql3("itemid").ToString() <> luDeposit) And (readerSql3("itemid").ToString() <> luPickedUp) And (readerSql3("itemid").ToString() <> luDeleted) Then
                Combo3.Items.Add(readerSql3("itemid"))
            End If
        End While
        Combo3.EndUpdate()

        readerSql3.Close()
        cn3.Close()

    End Sub

    ''' <summary>
    ''' The button moves down one pixel and back around a call to Pause with 0.04, giving a pressed
    ''' look before the delete starts.
    ''' </summary>
    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Dim X As Short

        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' A blank entry or the combo box's own prompt text is refused, so DeleteSale only runs
        ' when a sale name has actually been typed or chosen.
        If (((((Trim(Combo2.Text)) <> "Name a New or Select an Existing Sale") And ((Trim(Combo2.Text)) <> ""))) = True) Then
            Call DeleteSale()
            ' Runs Button20's click handler directly, as if the user had pressed it, right after
            ' the delete.
            Button20_Click(Button20, New System.EventArgs())
        Else
            MsgBox("Please input the name of the Sale here!", MsgBoxStyle.Critical, "Error")
            Combo2.Focus()
        End If

        ' Removes the first item whose text equals Combo2.Text; this runs whether or not the
        ' delete above was attempted. Setting X to Count ends the loop: with 3 items and a match
        ' at X = 1, X becomes 3, Next raises it to 4, which is past the upper bound 2.
        For X = 0 To Combo2.Items.Count - 1
            If Compatibility.VB6.GetItemString(Combo2, X) = Combo2.Text Then
                Combo2.Items.RemoveAt(X)
                X = Combo2.Items.Count 'to end the for loop
            End If
        Next X
    End Sub

    ''' <summary>
    ''' Checks that the typed name is a stored sale, then clears that name from inventory items and
    ''' removes its rows from the sale, date, day and time tables, each through its own short-lived
    ''' connection.
    ''' </summary>
    Private Sub DeleteSale()
        ' The form field is reset here so a match left over from an earlier call cannot let this
        ' delete go ahead.
        found = False ' Initially no record has been found
        Dim saleName As String = Trim(Combo2.Text)

        OpenAutomatedSales() ' Automated Sales Database

        Dim cn1 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmd1 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn1)
        cn1.Open()
        Dim readerSql1 As SQLiteDataReader = cmd1.ExecuteReader()

        While (readerSql1.Read() = True)

            ' Both sides are trimmed and upper-cased, so "spring sale " matches a stored "Spring
            ' Sale"; the scan stops at the first match.
            If UCase(Trim(Combo2.Text)) = UCase(Trim(readerSql1("SaleName").ToString)) Then
                found = True
                saleName = readerSql1("SaleName").ToString
                Exit While
            End If

        End While

        readerSql1.Close()
        cn1.Close()

        ' When no row matched, nothing is changed in any table and only the error box is shown.
        If (found = False) Then
            MsgBox("The user chose not to delete the data or the data was not found in the database;" & vbLf & "therefore it was not deleted !", MsgBoxStyle.Critical, "Error")
        Else
            'OPEN INVENTORY DATABASE and update to none
            OpenInventory()
            Dim cn2 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
            Dim cmd2 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn2)
            cn2.Open()

            Dim cmd6 As New SQLiteCommand("UPDATE " & TableString & " SET AutomatedSale = 'none' WHERE AutomatedSale = @SaleName", cn2)
            ' The sale name goes in as a parameter, while the table name is joined into the SQL
            ' text from TableString.
            cmd6.Parameters.AddWithValue("@SaleName", saleName)
            cmd6.ExecuteNonQuery()
            cn2.Close()

            'DELETE FROM AUTOMATED SALES
            OpenAutomatedSales() ' automated sales
            Dim cn3 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
            Dim cmd3 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn3)
            cn3.Open()

            ' Deletes every row with this SaleName, not only the first one found by the scan
            ' above.
            Dim cmd1a As New SQLiteCommand("DELETE FROM " & TableString & " WHERE SaleName = @SaleName", cn3)
            cmd1a.Parameters.AddWithValue("@SaleName", saleName)
            cmd1a.ExecuteNonQuery()
            cn3.Close()

            'DELETE FROM AUTOMATED SALES Date
            OpenAutomatedSalesDate() ' date sales database
            Dim cn5 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
            Dim cmd5 As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn5)
            cn5.Open()

            Dim cmd2a As New SQLiteCommand("DELETE FROM " & TableString & " WHERE SaleName = @SaleName", cn5)
            cmd2a.Parameters.AddWithValue("@SaleName", saleName)
            cmd2a.ExecuteNonQuery()
            cn5.Close()

            'DELETE FROM AUTOMATED SALES DAY
            OpenAutomatedSalesDay() ' day of week sales database
            Dim cn6 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
            Dim cmd6aa As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn6)
            cn6.Open()

            Dim cmd3a As New SQLiteCommand("DELETE FROM " & TableString & " WHERE SaleName = @SaleName", cn6)
            cmd3a.Parameters.AddWithValue("@SaleName", saleName)
            cmd3a.ExecuteNonQuery()
            cn6.Close()

            OpenAutomatedSalesTime() ' time of day sales database
            Dim cn7 As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
            Dim cmd7aa As SQLiteCommand = New SQLiteCommand(SqlCommandString, cn7)
            cn7.Open()

            Dim cmd4a As New SQLiteCommand("DELETE FROM " & TableString & " WHERE SaleName = @SaleName", cn7)
            cmd4a.Parameters.AddWithValue("@SaleName", saleName)
            cmd4a.ExecuteNonQuery()
            cn7.Close()

            ' Removes the matching entry from the list so the deleted sale stops appearing without
            ' reloading the form.
            Combo2.Items.Remove(saleName)

            MsgBox("Data Deleted Succesfully!", MsgBoxStyle.Information, "Information")
        End If
    End Sub

End Class
