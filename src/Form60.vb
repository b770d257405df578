Imports System.Data.SQLite
Imports System.Data.OleDb
Imports ADODB
Imports System.Runtime.InteropServices
''' <summary>
''' Edits receipt and kitchen/bar printing settings stored in SQLite and applies them by restarting
''' the application. On load it reads the print-width reduction from the table chosen after
''' OpenSetup. It reads the fonts and yes/no flags from the table chosen after OpenSetup6, and shows
''' each flag by calling the matching image click handler. Each yes/no choice is a pair of stacked
''' picture images, and only the visibility of the ImgOpt images carries the chosen state. Submit
''' reads that state back, writes both tables, and restarts the application.
''' </summary>
Friend Class Form60
    Inherits System.Windows.Forms.Form

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' Shifts the button down one pixel, pauses, then shifts it back, which looks like a press.
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1

        ' The form closes before Form1 is shown and activated, so only the main screen stays open.
        Me.Close()
        Form1.Show()
        Form1.Activate()

    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        Dim CString As String
        ' SQLConnectionString, SqlCommandString and TableString are read right after this call, so
        ' it must come before the connection is built.
        OpenSetup()
        Dim SQLConnection6 As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim sqlCommand6 As New SQLite.SQLiteCommand(SqlCommandString, SQLConnection6)
        SQLConnection6.Open()

        ' The UPDATE has no WHERE clause, so every row of the table gets the trackbar value. With
        ' the default TrackBar range this value is 0 to 10.
        CString = "UPDATE " + TableString + " SET horizontalreceiptmargin = @horizontalreceiptmargin"
        Dim updateCommand As New SQLiteCommand(CString, SQLConnection6)
        updateCommand.Parameters.AddWithValue("@horizontalreceiptmargin", Me.TrackBar1.Value)
        updateCommand.ExecuteNonQuery()

        SQLConnection6.Close()


        ' The connection string and table name are read again after OpenSetup6, so the second
        ' update can go to a different database or table than the first.
        OpenSetup6()

        Dim SQLConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim sqlCommand As New SQLite.SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()
        Dim ReceiptFontName, ReceiptFontSize, KitchenBarFontName, KitchenBarFontSize As String
        Dim ReceiptLogo, ReceiptBarcode, ReceiptCustomerName, ReceiptCustomerAddress, ReceiptCustomerPhone, CompressReceipt As Boolean

        ' Blank or whitespace-only input falls back to "Arial" and "8", the same values Restore
        ' Defaults sets. The size is saved as a string and is never checked as a number, so "abc"
        ' is stored unchanged.
        If Trim(Text1.Text) <> "" Then ReceiptFontName = Trim(Text1.Text) Else ReceiptFontName = "Arial"
        If Trim(Text2.Text) <> "" Then ReceiptFontSize = Trim(Text2.Text) Else ReceiptFontSize = "8"

        If Trim(TextBox1.Text) <> "" Then KitchenBarFontName = Trim(TextBox1.Text) Else KitchenBarFontName = "Arial"
        If Trim(TextBox2.Text) <> "" Then KitchenBarFontSize = Trim(TextBox2.Text) Else KitchenBarFontSize = "8"


        ' A flag is True only when the "Opt" image of the Yes pair is visible. The pair handlers
        ' keep exactly one image of each pair visible.
        If ImgOpt1.Visible = True Then ReceiptLogo = True Else ReceiptLogo = False
        If ImgOpt3.Visible = True Then ReceiptBarcode = True Else ReceiptBarcode = False
        If ImgOpt5.Visible = True Then ReceiptCustomerName = True Else ReceiptCustomerName = False
        If ImgOpt7.Visible = True Then ReceiptCustomerAddress = True Else ReceiptCustomerAddress = False
        If ImgOpt9.Visible = True Then ReceiptCustomerPhone = True Else ReceiptCustomerPhone = False

        If ImgOpt11.Visible = True Then CompressReceipt = True Else CompressReceipt = False

        ' This UPDATE also has no WHERE clause, so all rows of this table get the same fonts and
        ' flags.
        CString = "UPDATE " + TableString + " SET ReceiptFontName = @ReceiptFontName, ReceiptFontSize = @ReceiptFontSize, KitchenBarFontName = @KitchenBarFontName, KitchenBarFontSize = @KitchenBarFontSize, ReceiptLogo = @ReceiptLogo, ReceiptBarcode = @ReceiptBarcode, ReceiptCustomerName = @ReceiptCustomerName, ReceiptCustomerAddress = @ReceiptCustomerAddress, ReceiptCustomerPhone = @ReceiptCustomerPhone, CompressReceipt = @CompressReceipt"
        Dim updateCommand2 As New SQLiteCommand(CString, SQLConnection)
        updateCommand2.Parameters.AddWithValue("@ReceiptFontName", ReceiptFontName)
        updateCommand2.Parameters.AddWithValue("@ReceiptFontSize", ReceiptFontSize)
        updateCommand2.Parameters.AddWithValue("@KitchenBarFontName", KitchenBarFontName)
        updateCommand2.Parameters.AddWithValue("@KitchenBarFontSize", KitchenBarFontSize)
        updateCommand2.Parameters.AddWithValue("@ReceiptLogo", ReceiptLogo)
        updateCommand2.Parameters.AddWithValue("@ReceiptBarcode", ReceiptBarcode)
        updateCommand2.Parameters.AddWithValue("@ReceiptCustomerName", ReceiptCustomerName)
        updateCommand2.Parameters.AddWithValue("@ReceiptCustomerAddress", ReceiptCustomerAddress)
        updateCommand2.Parameters.AddWithValue("@ReceiptCustomerPhone", ReceiptCustomerPhone)
        updateCommand2.Parameters.AddWithValue("@CompressReceipt", CompressReceipt)
        updateCommand2.ExecuteNonQuery()

        SQLConnection.Close()


        MsgBox("Info updated succesfully!" + vbLf + "The software will restart now, in order for this change(s) to take effect.", vbInformation + MsgBoxStyle.OkOnly, "Information")


        ' Form1's handler is called directly with a Nothing sender before the restart.
        ' Application.Restart then shuts this instance down and starts a new one, which takes up
        ' the saved settings.
        Form1.Button7_Click(Nothing, New System.EventArgs())

        Application.Restart()
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' Only the controls change here; nothing is written until Submit Changes is pressed.
        Text1.Text = "Arial"
        Text2.Text = "8"

        TextBox1.Text = "Arial"
        TextBox2.Text = "8"

        ' Calling the handlers directly sets logo, barcode, customer name, address and phone to
        ' No, and sets the compression choice to combining lines.
        ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())

        ImgUnOpt4_Click(ImgUnOpt4, New System.EventArgs())

        ImgUnOpt6_Click(ImgUnOpt6, New System.EventArgs())

        ImgUnOpt8_Click(ImgUnOpt8, New System.EventArgs())

        ImgUnOpt10_Click(ImgUnOpt10, New System.EventArgs())

        ImgUnOpt11_Click(ImgUnOpt11, New System.EventArgs())

        ' A value of 0 means no reduction of the print width.
        TrackBar1.Value = 0

    End Sub

    Private Sub Form60_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)

        OpenSetup()
        Dim SQLConnection As New SQLite.SQLiteConnection(SQLConnectionString)
        Dim sqlCommand As New SQLite.SQLiteCommand(SqlCommandString, SQLConnection)

        SQLConnection.Open()
        Dim sqlReader As SQLiteDataReader = sqlCommand.ExecuteReader
        Dim sqlDataTable As New DataTable(TableString)

        sqlDataTable.Load(sqlReader)

        BindingSource1.DataSource = sqlDataTable
        ' After a new DataSource is assigned, Current is the first row of the table. If the table
        ' is empty, Current is Nothing and the next line fails.
        Dim rd5 As DataRowView = BindingSource1.Current
        ' The stored value must lie within the TrackBar range. The designer sets no Minimum or
        ' Maximum, so the range is 0 to 10, and any other value makes the assignment throw.
        Me.TrackBar1.Value = rd5.Row.Item("horizontalreceiptmargin")
        sqlReader.Close()
        SQLConnection.Close()


        OpenSetup6()

        SQLConnection = New SQLite.SQLiteConnection(SQLConnectionString)
        sqlCommand = New SQLite.SQLiteCommand(SqlCommandString, SQLConnection)
        SQLConnection.Open()


        sqlReader = sqlCommand.ExecuteReader
        sqlDataTable = New DataTable(TableString)

        sqlDataTable.Load(sqlReader)

        ' The same BindingSource is reused, so rd5 no longer matches its Current row after this
        ' line.
        BindingSource1.DataSource = sqlDataTable
        Dim rd6 As DataRowView = BindingSource1.Current

        Me.Text1.Text = rd6.Row.Item("ReceiptFontName")
        Me.Text2.Text = rd6.Row.Item("ReceiptFontSize")
        Me.TextBox1.Text = rd6.Row.Item("KitchenBarFontName")
        Me.TextBox2.Text = rd6.Row.Item("KitchenBarFontSize")

        ' CBool of the stored value picks a handler. For example, a stored 1 calls ImgUnOpt1_Click
        ' and shows Yes, while 0 calls ImgUnOpt2_Click and shows No.
        If CBool(rd6.Row.Item("ReceiptLogo")) Then ImgUnOpt1_Click(ImgUnOpt1, New System.EventArgs()) Else ImgUnOpt2_Click(ImgUnOpt2, New System.EventArgs())

        If CBool(rd6.Row.Item("ReceiptBarcode")) Then ImgUnOpt3_Click(ImgUnOpt3, New System.EventArgs()) Else ImgUnOpt4_Click(ImgUnOpt4, New System.EventArgs())

        If CBool(rd6.Row.Item("ReceiptCustomerName")) Then ImgUnOpt5_Click(ImgUnOpt5, New System.EventArgs()) Else ImgUnOpt6_Click(ImgUnOpt6, New System.EventArgs())

        If CBool(rd6.Row.Item("ReceiptCustomerAddress")) Then ImgUnOpt7_Click(ImgUnOpt7, New System.EventArgs()) Else ImgUnOpt8_Click(ImgUnOpt8, New System.EventArgs())

        If CBool(rd6.Row.Item("ReceiptCustomerPhone")) Then ImgUnOpt9_Click(ImgUnOpt9, New System.EventArgs()) Else ImgUnOpt10_Click(ImgUnOpt10, New System.EventArgs())

        If CBool(rd6.Row.Item("CompressReceipt")) Then ImgUnOpt11_Click(ImgUnOpt11, New System.EventArgs()) Else ImgUnOpt12_Click(ImgUnOpt12, New System.EventArgs())

        sqlReader.Close()
        SQLConnection.Close()

    End Sub

    ''' <summary>
    ''' Each pair's selected and unselected images sit at the same location. Clicking the visible
    ''' unselected image hides it and shows its selected image, and the partner pair is reset to
    ''' unselected. The ImgOpt images have no click handlers, so clicking a chosen option does
    ''' nothing.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgOpt1.Visible = True
        ImgUnOpt1.Visible = False

        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
    End Sub
    Private Sub ImgUnOpt10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt10.Click
        ImgOpt10.Visible = True
        ImgUnOpt10.Visible = False

        ImgOpt9.Visible = False
        ImgUnOpt9.Visible = True
    End Sub
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgOpt2.Visible = True
        ImgUnOpt2.Visible = False

        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
    End Sub
    Private Sub ImgUnOpt3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt3.Click
        ImgOpt3.Visible = True
        ImgUnOpt3.Visible = False

        ImgOpt4.Visible = False
        ImgUnOpt4.Visible = True
    End Sub
    Private Sub ImgUnOpt4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt4.Click
        ImgOpt4.Visible = True
        ImgUnOpt4.Visible = False

        ImgOpt3.Visible = False
        ImgUnOpt3.Visible = True
    End Sub
    Private Sub ImgUnOpt5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt5.Click
        ImgOpt5.Visible = True
        ImgUnOpt5.Visible = False

        ImgOpt6.Visible = False
        ImgUnOpt6.Visible = True
    End Sub
    Private Sub ImgUnOpt6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt6.Click
        ImgOpt6.Visible = True
        ImgUnOpt6.Visible = False

        ImgOpt5.Visible = False
        ImgUnOpt5.Visible = True
    End Sub
    Private Sub ImgUnOpt7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt7.Click
        ImgOpt7.Visible = True
        ImgUnOpt7.Visible = False

        ImgOpt8.Visible = False
        ImgUnOpt8.Visible = True
    End Sub
    Private Sub ImgUnOpt8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt8.Click
        ImgOpt8.Visible = True
        ImgUnOpt8.Visible = False

        ImgOpt7.Visible = False
        ImgUnOpt7.Visible = True
    End Sub
    Private Sub ImgUnOpt9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt9.Click
        ImgOpt9.Visible = True
        ImgUnOpt9.Visible = False

        ImgOpt10.Visible = False
        ImgUnOpt10.Visible = True
    End Sub

    ''' <summary>
    ''' This pair sets receipt compression: 11 means combine lines with the same item, 12 means
    ''' leave them separate.
    ''' </summary>
    Private Sub ImgUnOpt11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt11.Click
        ImgOpt11.Visible = True
        ImgUnOpt11.Visible = False

        ImgOpt12.Visible = False
        ImgUnOpt12.Visible = True
    End Sub

    ''' <summary>
    ''' The same end state as the other handlers is reached, with the steps in a different order.
    ''' </summary>
    Private Sub ImgUnOpt12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt12.Click
        ImgOpt11.Visible = False
        ImgUnOpt11.Visible = True

        ImgOpt12.Visible = True
        ImgUnOpt12.Visible = False
    End Sub
End Class
