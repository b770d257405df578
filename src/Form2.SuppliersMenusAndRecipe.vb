Option Strict Off
Option Explicit On
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic.ControlChars
Imports Microsoft.Office.Interop
Partial Friend Class Form2
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Renames the supplier shown in Combo2 everywhere. It asks for the new name, then updates or
    ''' merges the supplier row, then moves every inventory row from the old name to the new one.
    ''' AutoComplete and Timer1 stay off for the whole operation. Timer1 is switched back on even
    ''' when the user cancels or answers No, and AutoComplete is only restored when
    ''' AutoCompleteSetting is on.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        ' Both tests are always evaluated because this uses And rather than AndAlso. The
        ' placeholder prompt text counts as no selection.
        If Not Trim(Combo2.Text) = "" And Not Trim(Combo2.Text) = "Select or create a new supplier" Then
            Dim SupplierReplacementInput As String
            Dim SupplierString As String
            Dim a, MatchingSuppliers As Integer
            SupplierString = Combo2.Text
            AutoComplete = False
            Timer1.Enabled = False
            ' The new name is stored trimmed and upper-cased, so "bolt co " becomes "BOLT CO".
            ' CnclChck is read on the next line to tell a cancelled prompt from an answer.
            SupplierReplacementInput = Trim(UCase(inputbox1("Please enter the new Supplier name (to replace """ & SupplierString & """):", "")))
            If CnclChck = False And Not Trim(SupplierReplacementInput) = "" Then
                If msgboxYN("Are you sure you want to do this? This option will change this Supplier name for all purposes, everywhere it is used and for all instances (past and future)!", "Yes", "No", False) = "vbYes" Then
                    ' Only the first entry that exactly matches the untrimmed Combo2 text is
                    ' removed. Setting a to the item count ends the loop, so later indexes are
                    ' never read after the removal has shifted them.
                    For a = 0 To Combo2.Items.Count - 1
                        If GetItemString(Combo2, a) = SupplierString Then
                            Combo2.Items.RemoveAt(a)
                            a = Combo2.Items.Count
                        End If
                    Next
                    ' TableString is read right after OpenSupplier here and right after
                    ' OpenInventory further down. Each call must therefore run before the
                    ' statements that follow it.
                    Call OpenSupplier()
                    Dim objConn2 As New Data.SQLite.SQLiteConnection(SQLConnectionString)
                    objConn2.Open()
                    ' Counts supplier rows already named with the replacement, matching
                    ' case-insensitively through upper(). A count above zero means the rename is
                    ' really a merge into an existing supplier.
                    Dim MyCommandToFindSupplierNumber As New Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(supplierid) = @supplierid AND upper(supplierid) <> @supplierid2", objConn2)
                    MyCommandToFindSupplierNumber.Parameters.AddWithValue("@supplierid", Trim(UCase(SupplierReplacementInput)))
                    MyCommandToFindSupplierNumber.Parameters.AddWithValue("@supplierid2", Trim(UCase(SupplierString)))
                    MatchingSuppliers = MyCommandToFindSupplierNumber.ExecuteScalar
                    ' Example: renaming "ACME" to "BOLT" while "BOLT" already exists gives
                    ' MatchingSuppliers 1. The ACME row is deleted, BOLT keeps its own web, service and
                    ' comment values, and ACME's inventory is moved to BOLT below.
                    If MatchingSuppliers > 0 Then
                        Dim MyCommand3 As New Data.SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE upper(supplierid) = @supplierid", objConn2)
                        MyCommand3.Parameters.AddWithValue("@supplierid", Trim(UCase(SupplierString)))
                        MyCommand3.ExecuteNonQuery()
                    Else
                        ' The new name is added to Combo2 only when no row had it, so merging into
                        ' an existing supplier adds no duplicate entry. Clearing Text before
                        ' setting SelectedText leaves the new name as the whole edit text.
                        Combo2.Items.Add(SupplierReplacementInput)
                        Combo2.Text = ""
                        Combo2.SelectedText = SupplierReplacementInput
                        ' The old name is matched through @supplierid2. In the same statement the
                        ' row's web, service and comment fields are overwritten with the current
                        ' contents of Text16, Text17 and Text18.
                        Dim MyCommand2 As New Data.SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierid = @supplierid, supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid2", objConn2)
                        MyCommand2.Parameters.AddWithValue("@supplierid", Trim(UCase(SupplierReplacementInput)))
                        MyCommand2.Parameters.AddWithValue("@supplierweb", Text16.Text)
                        MyCommand2.Parameters.AddWithValue("@supplierservice", Text17.Text)
                        MyCommand2.Parameters.AddWithValue("@Comments", Trim(Text18.Text))
                        MyCommand2.Parameters.AddWithValue("@supplierid2", Trim(UCase(SupplierString)))
                        MyCommand2.ExecuteNonQuery()
                    End If
                    ' This runs in both branches, so inventory rows follow the supplier whether it
                    ' was renamed or merged.
                    Call OpenInventory()
                    Dim MyCommand4 As New Data.SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierid = @supplierid WHERE upper(supplierid) = @supplierid2", objConn2)
                    MyCommand4.Parameters.AddWithValue("@supplierid", Trim(UCase(SupplierReplacementInput)))
                    MyCommand4.Parameters.AddWithValue("@supplierid2", Trim(UCase(SupplierString)))
                    MyCommand4.ExecuteNonQuery()
                    objConn2.Close()
                End If
            End If
            If AutoCompleteSetting = True Then
                AutoComplete = True
            End If
            Timer1.Enabled = True
        Else
            MsgBox("You must select a Supplier first in order to Edit it!", MsgBoxStyle.Critical, "Error")
            Combo2.Focus()
        End If
    End Sub
	
	''' <summary>
	''' Deletes the supplier by folding it into a single shared "DELETED" supplier. Its inventory
	''' rows are reassigned to that name rather than removed. Selecting "DELETED" itself is refused
	''' in any letter case.
	''' </summary>
	Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Not Trim(Combo2.Text) = "" And Not Trim(Combo2.Text) = "Select or create a new supplier" And Not Trim(UCase(Combo2.Text)) = "DELETED" Then
            Timer1.Enabled = False
            AutoComplete = False
            If msgboxYN("Are you sure you want to do this?" & vbCrLf & "This option will delete this Supplier, not only for all future purposes, but also in the past instances where it could have been potentially used already!", "Yes", "No", False) = "vbYes" Then
                Dim MatchingSuppliers As Integer
                Call OpenSupplier()
                Dim objConn2 As New Data.SQLite.SQLiteConnection(SQLConnectionString)
                objConn2.Open()
                ' Checks whether a "DELETED" supplier row already exists. If one does, the current
                ' row is simply removed. If none does, the current row becomes the "DELETED" row
                ' with its fields set to "none". Either way at most one such row is produced by
                ' this path.
                Dim MyCommandToFindSupplierNumber As New Data.SQLite.SQLiteCommand("SELECT COUNT(*) FROM " & TableString & " WHERE upper(supplierid) = @supplierid", objConn2)
                MyCommandToFindSupplierNumber.Parameters.AddWithValue("@supplierid", "DELETED")
                MatchingSuppliers = MyCommandToFindSupplierNumber.ExecuteScalar
                If MatchingSuppliers > 0 Then
                    Dim MyCommand3 As New Data.SQLite.SQLiteCommand("DELETE FROM " & TableString & " WHERE upper(supplierid) = @supplierid", objConn2)
                    MyCommand3.Parameters.AddWithValue("@supplierid", Trim(UCase(Combo2.Text)))
                    MyCommand3.ExecuteNonQuery()
                Else
                    Dim MyCommand2 As New Data.SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierid = @supplierid, supplierweb = @supplierweb, supplierservice = @supplierservice, Comments = @Comments WHERE upper(supplierid) = @supplierid2", objConn2)
                    MyCommand2.Parameters.AddWithValue("@supplierid", "DELETED")
                    MyCommand2.Parameters.AddWithValue("@supplierweb", "none")
                    MyCommand2.Parameters.AddWithValue("@supplierservice", "none")
                    MyCommand2.Parameters.AddWithValue("@Comments", "none")
                    MyCommand2.Parameters.AddWithValue("@supplierid2", Trim(UCase(Combo2.Text)))
                    MyCommand2.ExecuteNonQuery()
                End If
                ' The inventory update matches the trimmed, upper-cased Combo2 text, so it reaches
                ' rows stored in any letter case of that name.
                Call OpenInventory()
                Dim MyCommand4 As New Data.SQLite.SQLiteCommand("UPDATE " & TableString & " SET supplierid = @supplierid WHERE upper(supplierid) = @supplierid2", objConn2)
                MyCommand4.Parameters.AddWithValue("@supplierid", "DELETED")
                MyCommand4.Parameters.AddWithValue("@supplierid2", Trim(UCase(Combo2.Text)))
                MyCommand4.ExecuteNonQuery()
                objConn2.Close()
            End If
            ' Button20's handler runs with a fresh EventArgs whether or not the user confirmed the
            ' deletion.
            Call Button20_Click(Button20, New System.EventArgs())
            If AutoCompleteSetting = True Then
                AutoComplete = True
            End If
            Timer1.Enabled = True
        Else
            MsgBox("You must select a Supplier first in order to Delete it!", MsgBoxStyle.Critical, "Error")
            Combo2.Focus()
        End If
	End Sub
	
	Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
		' Button4 - Remove Selected Product
        If List1.SelectedIndex <> -1 Then
            ' Nothing happens when no product is selected, because SelectedIndex is then -1.
            List1.Items.RemoveAt(List1.SelectedIndex)
        End If
    End Sub


    ''' <summary>
    ''' Each ImgChk/ImgUnChk pair acts as one check box. Exactly one image of the pair is visible,
    ''' and clicking the visible one swaps them, so the visible image holds the state.
    ''' </summary>
    Private Sub ImgChk5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk5.Click
        ImgChk5.Visible = False
        ImgUnChk5.Visible = True
    End Sub

    Private Sub ImgChk6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgChk6.Click
        ImgChk6.Visible = False
        ImgUnChk6.Visible = True
    End Sub

    Private Sub ImgUnChk5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk5.Click
        ImgChk5.Visible = True
        ImgUnChk5.Visible = False
    End Sub

    Private Sub ImgUnChk6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnChk6.Click
        ImgChk6.Visible = True
        ImgUnChk6.Visible = False
    End Sub

    ''' <summary>
    ''' List2 holds product names and List3 holds their quantities at the same index. Mirroring the
    ''' clicked selection keeps a row and its quantity highlighted together.
    ''' </summary>
    Private Sub List2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List2.Click
        List3.SelectedIndex = List2.SelectedIndex
    End Sub

    Private Sub List3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List3.Click
        List2.SelectedIndex = List3.SelectedIndex
    End Sub

    ''' <summary>
    ''' Each list is checked on its own, so if only one list has a selection, only that list loses
    ''' an item and the name/quantity pairing shifts.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        If List2.SelectedIndex <> -1 Then
            List2.Items.RemoveAt(List2.SelectedIndex)
        End If
        If List3.SelectedIndex <> -1 Then
            List3.Items.RemoveAt(List3.SelectedIndex)
        End If
    End Sub

    ''' <summary>
    ''' Adds the chosen Combo4 product to List2 with a quantity in List3, unless it is already
    ''' listed. Duplicates are found by trimmed, upper-cased comparison, so picking "BOLT " when
    ''' "Bolt" is listed adds nothing. A non-numeric text21 such as "abc" gives a quantity of "1". A
    ''' numeric value such as " 5" is stored trimmed as "5".
    ''' </summary>
    Private Sub Combo4_SelectedValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Combo4.SelectedValueChanged
        Dim x As Short
        Dim IsDuplicate As Boolean
        Dim CurrentItemText As String
        For x = 0 To List2.Items.Count - 1
            CurrentItemText = Trim(UCase(GetItemString(List2, x)))
            If CurrentItemText = Trim(UCase(Combo4.SelectedItem)) Then IsDuplicate = True
        Next
        If IsDuplicate = False Then
            List2.Items.Add(Trim(Combo4.SelectedItem))
            If IsNumeric(text21.Text) Then
                List3.Items.Add(Trim(text21.Text))
            Else
                List3.Items.Add("1")
            End If
        End If
    End Sub

    Private Sub List3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles List3.SelectedIndexChanged

    End Sub
End Class
