Option Strict Off
Option Explicit On
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports Interop.DAO
Imports ADODB
Imports System.Xml.Serialization
Imports System.Data.SQLite
''' <summary>
''' Shows the open orders, lets staff choose delivery or pickup, and takes a phone number that
''' either opens an existing order in Form53 or starts a new one in Form56. Load fills List1 with
''' the distinct tablename values read with SqlCommandString after OpenTableGrid runs. Picking a
''' list entry copies it into Text3, which both order buttons read. Delivery or pickup is kept only
''' in which of the ImgOpt/ImgUnOpt picture pairs is visible. A new order is checked first against
''' the t1 to t54 and b1 to b13 columns read with SqlCommandString after OpenFloor runs.
''' </summary>
Friend Class Form55
	Inherits System.Windows.Forms.Form
	
	''' <summary>
	''' Opens an existing order by passing the trimmed phone number to Form53, running Form53's own
	''' Button4_Click as though it were pressed, and then closing this form.
	''' </summary>
	Private Sub Button4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button4.Click

        ' Moves the button down one pixel for Pause(0.04) and back up, as a press effect; this
        ' runs even when the box is empty.
        Button4.Top = Button4.Top + 1
            Pause(0.04)
            Button4.Top = Button4.Top - 1
        ' Blank or whitespace-only input ends the click here, so Form53 is never opened with an
        ' empty number.
        If VB.Trim(Text3.Text) = "" Then Exit Sub

        Form53.Show()
        Form53.Activate()
            Form53.Text3.Text = VB.Trim(Text3.Text)
                ' The text is set first so that Form53's handler sees the number when it runs; the
                ' sender passed is Nothing.
                Form53.Button4_Click(Nothing, New System.EventArgs())
                Close()

    End Sub

    ''' <summary>
    ''' Starts a new order only when the trimmed phone text matches no table or bar stool column in
    ''' the row read below.
    ''' </summary>
    Private Sub Button3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button3.Click

        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1
        If VB.Trim(Text3.Text) = "" Then Exit Sub

        Dim foundName As Boolean = False

        ' OpenFloor runs before SqlCommandString is read on the next lines.
        OpenFloor()

        Dim sqlConnection As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand(SqlCommandString, sqlConnection)


        sqlConnection.Open()

        Dim reader As SQLiteDataReader = cmd.ExecuteReader()


        ' Only the first row is compared, because the loop exits after one pass; with no rows
        ' foundName stays False and the new order goes ahead.
        While reader.Read()


            ' Both sides are trimmed and uppercased, so a column holding "Bar One " matches typed
            ' "bar one". A null column gives an empty string, which never matches because empty
            ' input has already been refused.
            If UCase(VB.Trim(reader("t1").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t2").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t3").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t4").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t5").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t6").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t7").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t8").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t9").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t10").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t11").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t12").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t13").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t14").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t15").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t16").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t17").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t18").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t19").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t20").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t21").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t22").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t23").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t24").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t25").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t26").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t27").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t28").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t29").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t30").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t31").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t32").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t33").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t34").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t35").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t36").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t37").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t38").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t39").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t40").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t41").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t42").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t43").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t44").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t45").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t46").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t47").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t48").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t49").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t50").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t51").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t52").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t53").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("t54").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            ' The b1 to b13 columns are compared the same way; one match is enough, and a later
            ' mismatch never sets the flag back to False.
            If UCase(VB.Trim(reader("b1").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b2").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b3").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b4").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b5").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b6").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b7").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b8").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b9").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b10").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b11").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b12").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            If UCase(VB.Trim(reader("b13").ToString())) = UCase(VB.Trim(Text3.Text)) Then foundName = True
            ' Leaves after the first row, so any later rows the query returns are never checked.
            Exit While

        End While
        reader.Close()
        sqlConnection.Close()

            ' On a clash the form stays open with the text in place so another name can be typed;
            ' it closes only after handing off to Form56.
            If Not foundName Then


                Form56.Show()
                Form56.Activate()
                ' The mode comes from which picture is visible: ImgOpt1 shown means DELIVERY,
                ' otherwise PICKUP. ImgOpt1 starts visible, so delivery is the default.
                If ImgOpt1.Visible = True Then
                    Form56.DeliveryOrPickup = "DELIVERY"
                Else
                    Form56.DeliveryOrPickup = "PICKUP"
                End If

                ' Text3_Leave is called directly, with Nothing as the sender, so Form56 processes
                ' the number as though focus had left its box.
                Form56.Text3.Text = VB.Trim(Text3.Text)
                Form56.Text3_Leave(Nothing, New System.EventArgs())

                Close()
            Else
                MsgBox("The name or designation you have used for this order is conflicting with a name of a table / bar stool!", MsgBoxStyle.OkOnly + MsgBoxStyle.Critical, "Name Conflict Error")
            End If

    End Sub

    ''' <summary>
    ''' Back button: closes this form and brings Form1 to the front.
    ''' </summary>
    Private Sub Button17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button17.Click

        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1

        Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Selects delivery. Each selected and unselected picture share a location, (32,296) and
    ''' (128,296), so swapping their visibility makes them act as a pair of radio buttons.
    ''' </summary>
    Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
        ImgUnOpt1.Visible = False
        ImgOpt1.Visible = True
        ImgOpt2.Visible = False
        ImgUnOpt2.Visible = True
    End Sub

    ''' <summary>
    ''' Selects pickup, the mirror of the delivery handler; afterwards exactly one Opt picture is
    ''' visible.
    ''' </summary>
    Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
        ImgUnOpt2.Visible = False
        ImgOpt2.Visible = True
        ImgOpt1.Visible = False
        ImgUnOpt1.Visible = True
    End Sub

    ''' <summary>
    ''' Copies the selected entry's text into Text3. If several items were selected, the last one
    ''' wins. Clearing the selection leaves Text3 unchanged.
    ''' </summary>
    Private Sub List1_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles List1.SelectedIndexChanged
        Dim i As Short
        For i = 0 To List1.Items.Count - 1
            If List1.GetSelected(i) Then
                Text3.Text = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(List1, i)
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Centres the form, then fills List1 with each distinct tablename the query returns, in the
    ''' order they are read.
    ''' </summary>
    Private Sub Form55_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        Call CenterForm(Me)

        Dim j As Short
        Dim foundExisting As Boolean = True

        ' The list is emptied so that only rows from this read appear.
        List1.Items.Clear()
        ' OpenTableGrid runs before SqlCommandString is read below.
        OpenTableGrid()

        Dim sqlConnection1 As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand
        Dim reader As SQLiteDataReader

        cmd.CommandText = SqlCommandString
        cmd.CommandType = CommandType.Text
        cmd.Connection = sqlConnection1

        sqlConnection1.Open()


        reader = cmd.ExecuteReader()

        ' BeginUpdate holds off repainting until EndUpdate, so the list does not redraw for every
        ' added row.
        List1.BeginUpdate()
        Do While reader.Read()

            ' Reset for every row, so each tablename is judged on its own. Rows reading "555",
            ' "555", "777" give two entries. The match is exact and case-sensitive, unlike the
            ' comparison in Button3_Click.
            foundExisting = True
            ' With an empty list there is nothing to compare, so the first row is added directly.
            If List1.Items.Count > 0 Then
                For j = 0 To List1.Items.Count - 1
                    If reader("tablename").ToString() = Microsoft.VisualBasic.Compatibility.VB6.Support.GetItemString(List1, j) Then
                        foundExisting = False
                        ' Setting j to the item count ends the For loop after this pass, since
                        ' Next moves it past the upper bound.
                        j = List1.Items.Count
                    End If
                Next j
                If foundExisting Then
                    List1.Items.Add(reader("tablename").ToString())
                End If
            Else
                List1.Items.Add(reader("tablename").ToString())
            End If
        Loop

        List1.EndUpdate()

        reader.Close()
        sqlConnection1.Close()

    End Sub
End Class
