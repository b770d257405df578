' Login form that lets the program continue only after a valid manager or employee password. The
' button click calls Managerpass, which reads the passwords and prompts for one. On success it
' shows Form1, runs pending maintenance once, and copies the matching employee's number and names
' into shared globals before disposing itself. Closing the form without a successful login ends
' the application.
Imports System.Data.SQLite
Imports Microsoft.VisualBasic.Compatibility.VB6
Friend Class Form61
	Inherits System.Windows.Forms.Form
    Dim LogedIn As Boolean

    Dim result As Boolean
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' Shift the button down one unit for 0.04 seconds, then back, to give a pressed look
        ' before the check runs.
        Button3.Top = Button3.Top + 1
        Pause(0.04F)

        Button3.Top = Button3.Top - 1
        Managerpass()
        If result = True Then
            LogedIn = True
            Form1.Show()
            Form1.Activate()
            Form1.Text1.Focus()
            ' DoMaintenance is cleared before Meintenance runs, so it runs at most once per flag
            ' set.
            If DoMaintenance = True Then
                DoMaintenance = False
                Form1.Meintenance()
            End If

            ' These globals are cleared first. If no Employee row has EmpPass equal to LogIn (the
            ' manager password, or "disabled"), they stay empty. If several rows match, the last
            ' one read wins.
            LoggedInSalesperson = ""
            LoggedInEmpFN = ""
            LoggedInEmpLN = ""
            salesperson = ""
            EmpFN = ""
            EmpLN = ""
            Dim cn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
            Dim cmd2 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass = @EmpPass", cn)
            cmd2.Parameters.AddWithValue("@EmpPass", LogIn)
            cn.Open()
            Dim dr As SQLiteDataReader
            dr = cmd2.ExecuteReader
            While dr.Read()
                salesperson = dr("empnumber")
                EmpFN = dr("empfn")
                EmpLN = dr("empln")
            End While
            dr.Close()
            cn.Close()
            LoggedInSalesperson = salesperson
            LoggedInEmpFN = EmpFN
            LoggedInEmpLN = EmpLN
            ' LogedIn is already True here, so FormClosed will not end the application.
            Me.Dispose()
        Else
            MsgBox("Access Denied!", MsgBoxStyle.Critical, "Error")
        End If
    End Sub

    Private Sub Form61_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim TempLeft As Single
        Dim TempTop As Single
        Dim HRatio As Single
        Dim VRatio As Single
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        TempTop = (Button3.Top)
        TempLeft = (Button3.Left)
        ' Screen size in pixels (twips divided by 15) relative to a 1024x768 layout. For example,
        ' 1920 wide at 15 twips per pixel gives 28800/15/1024 = 1.875, so a Left of 100 becomes
        ' 187.5.
        HRatio = (PixelsToTwipsX(Screen.PrimaryScreen.Bounds.Width) / 15) / 1024
        VRatio = (PixelsToTwipsY(Screen.PrimaryScreen.Bounds.Height) / 15) / 768
        Button3.Left = (TempLeft * HRatio)
        Button3.Top = (TempTop * VRatio)


        ' Button4 and Image1 are positioned from Button3's scaled position using fixed offsets, so
        ' they keep their layout relative to it.
        Button4.Left = Button3.Left - 96
        Button4.Top = Button3.Top

        Image1.Top = Button3.Top - 608

        LogedIn = False


    End Sub

    Private Sub Form61_FormClosed(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' End terminates the whole program, so dismissing the login without success leaves nothing
        ' running.
        If LogedIn = False Then
            End
        End If


    End Sub
    Private Sub Managerpass()
        Dim cn As New SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        'Grab value
        Dim cmd115 As New SQLiteCommand("SELECT COUNT(*) FROM Employee WHERE EmpPass <> @EmpPass", cn)
        cmd115.Parameters.AddWithValue("@EmpPass", "none")
        Dim cmd17 As New SQLiteCommand("SELECT * FROM Employee WHERE EmpPass <> @EmpPass", cn)
        cmd17.Parameters.AddWithValue("@EmpPass", "none")

        cn.Open()
        Dim dr As SQLiteDataReader

        Dim tmpint As Short
        Dim tmpints As Short
        Dim arreeurr2() As String
        tmpint = cmd115.ExecuteScalar()
        dr = cmd17.ExecuteReader
        ' ReDim (n) gives indices 0 to n, one more than the employee count. With 3 employees,
        ' slots 0 to 2 are filled, tmpints ends at 3, and slot 3 is left for the Setup manager
        ' password.
        ReDim arreeurr2(tmpint)

        While dr.Read()

            arreeurr2(tmpints) = dr("EmpPass")
            tmpints = tmpints + 1

        End While
        dr.Close()
        cn.Close()

        Dim password As String
        Dim cmd2 As New SQLiteCommand("SELECT * FROM Setup", cn)
        Dim q As Short

        cn.Open()
        Dim myr As SQLiteDataReader
        myr = cmd2.ExecuteReader
        While myr.Read()
            ' A manager password of "disabled" grants access without prompting. LogIn then holds
            ' "disabled" for the employee lookup.
            If myr("Managerpass") = "disabled" Then
                result = True
                LogIn = myr("Managerpass")
            Else
                If myr("Managerpass") = "123" Then
                    password = PassInputBox1("Please enter a Manager or Employee Password:", "123")
                Else
                    password = PassInputBox1("Please enter a Manager or Employee Password:", "")
                End If
                CnclChck = False 'a cancelled login is a wrong password; the flag must not reach the next prompt
                result = False
                arreeurr2(tmpints) = myr("Managerpass")
                LogIn = password
                ' Access is granted if the entry matches any employee password except "none", or
                ' the manager password stored in slot tmpints.
                For q = 0 To tmpints
                    If LogIn = arreeurr2(q) Then

                        result = True
                    End If
                Next

            End If
        End While
        myr.Close()
        cn.Close()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Button4.Top = Button4.Top + 1
        Pause(0.04F)

        Button4.Top = Button4.Top - 1
        ' Button4 reuses the same login path as Button3.
        Button3_Click(Button3, New System.EventArgs())
    End Sub

End Class
