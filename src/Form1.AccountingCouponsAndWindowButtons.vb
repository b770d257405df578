Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports SIM.SIM
Imports Newtonsoft.Json
Imports System.Data.SQLite
Imports Newtonsoft.Json.Converters

Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
	
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public Sub Acc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Acc.Click
        OpenEmployee()
        result = False
        Dim sqlconn As New SQLiteConnection(SQLConnectionString)
        ' Access needs pass13 to be set for the signed-in employee, which is why the True
        ' parameter is compared with that column. The table name is literal here, while
        ' TableString only names the DataTable.
        Dim Command As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @LogIn and pass13 = @pass", sqlconn)
        Command.Parameters.AddWithValue("@LogIn", LogIn)
        Command.Parameters.AddWithValue("@pass", True)
        sqlconn.Open()
        Dim Reader As SQLiteDataReader = Command.ExecuteReader
        Dim MyTable As New DataTable(TableString)
        MyTable.Load(Reader)
        Me.BindingSource1.DataSource = MyTable
        Dim myrowview As DataRowView = Me.BindingSource1.Current
        ' Any returned row grants access; for example, one matching employee gives Count = 1 and
        ' result = True.
        If Me.BindingSource1.Count > 0 Then
            result = True
        End If
        Reader.Close()
        sqlconn.Close()
        ' The manager check runs even when the employee check already succeeded, but it can only
        ' add access, since result is only ever set to True after this point.
        OpenSetupNT()
        sqlconn = New SQLiteConnection(SQLConnectionString)
        Command = New SQLiteCommand(SqlCommandString, sqlconn)
        sqlconn.Open()
        Reader = Command.ExecuteReader
        MyTable = New DataTable(TableString)
        MyTable.Load(Reader)
        Me.BindingSource1.DataSource = MyTable
        myrowview = Me.BindingSource1.Current
        ' Only the first row of the setup result, the BindingSource's current item, is compared
        ' with LogIn.
        If (myrowview.Row.Item("managerpass") = LogIn) Then
            result = True
        End If
        Reader.Close()
        sqlconn.Close()
        If result Then
            With Form33
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End If
    End Sub

	Public Sub cc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cc.Click
        ' Reuses the whole Acc check, so this entry needs the same pass13 permission or manager
        ' password and opens the same screen.
        Acc_Click(Acc, New System.EventArgs())
		
	End Sub
	
	Public Sub CD_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CD.Click
        With Form59
            .Show()
            .Activate()
        End With
		
	End Sub
	
	Public Sub cdb_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cdb.Click
        With Form58
            .Show()
            .Activate()
        End With
	End Sub
	
	Public Sub CPrnt_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CPrnt.Click
        With PrintCoupons
            .Show()
            .Activate()
        End With
	End Sub

    Public Sub CR_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles CR.Click
        With CouponRules
            .Show()
            .Activate()
        End With
    End Sub

	Public Sub Hs_Click(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Hs.Click
		result = False
		OpenEmployee()
        Dim sqlconn As New SQLiteConnection(SQLConnectionString)
        ' Follows the Acc_Click pattern but checks pass12 and uses COUNT(*), so no rows are
        ' loaded; here TableString is the table being queried.
        Dim Command As New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE EmpPass = @LogIn and pass12 = @pass", sqlconn)
            Command.Parameters.AddWithValue("@LogIn", LogIn)
            Command.Parameters.AddWithValue("@pass", True)
            sqlconn.Open()
            Dim Found As Integer = Command.ExecuteScalar()
            sqlconn.Close()
            If Found > 0 Then
                result = True
            End If
            OpenSetupNT()
            sqlconn = New SQLiteConnection(SQLConnectionString)
            ' Unlike Acc_Click, this counts every setup row whose Managerpass equals LogIn instead
            ' of checking only the first row.
            Command = New SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE Managerpass = @LogIn", sqlconn)
            Command.Parameters.AddWithValue("@LogIn", LogIn)
            sqlconn.Open()
            Found = Command.ExecuteScalar()
            sqlconn.Close()
            If Found > 0 Then
                result = True
            End If
        If result Then
            With Form54
                .Show()
                .Activate()
            End With
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Error")
        End If
	End Sub
	
	Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
		' Swapping in Image4 around Pause(0.1) gives a pressed look before the window state
		' changes.
		Image1.Visible = False
		Image4.Visible = True
		Pause(0.1)
		Image1.Visible = True
		Image4.Visible = False
		' Toggles the window: a minimised window is restored to Normal, and any other state,
		' including Maximized, becomes Minimized.
		If WindowState <> FormWindowState.Minimized Then
			WindowState = System.Windows.Forms.FormWindowState.Minimized
		Else
			WindowState = System.Windows.Forms.FormWindowState.Normal
		End If
	End Sub
	''' <summary>
	''' The middle window image: Image5 shows it pressed, as Image4 does for Image1, then the window
	''' is maximized, or restored when it already is.
	''' </summary>
	Private Sub Image2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image2.Click
		Image2.Visible = False
		Image5.Visible = True
		Pause(0.1)
		Image2.Visible = True
		Image5.Visible = False
		If WindowState = FormWindowState.Maximized Then
			WindowState = System.Windows.Forms.FormWindowState.Normal
		Else
			WindowState = System.Windows.Forms.FormWindowState.Maximized
		End If
	End Sub
	Private Sub Image3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image3.Click
        Image3.Visible = False
		Image6.Visible = True
		Pause(0.1)
		Image3.Visible = True
		Image6.Visible = False
        ' ext_Click runs only after the pressed image has been shown and the original image
        ' restored.
        ext_Click()
	End Sub
    Private Sub ImgChk3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk3.Click
        ' Swaps the checked image for the unchecked one and moves focus to Text1; nothing here
        ' swaps it back.
        ImgChk3.Visible = False
        ImgUnChk3.Visible = True
        Text1.Focus()
    End Sub
End Class
