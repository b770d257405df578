''' <summary>
''' The About box (Help menu: Button8 and Button3 shown) and the trial notice Form1_Load shows to
''' a copy that is not activated (Button1 and Button2 shown). Button1 and Button8 ask for the
''' registration key through EnterRegistrationKey, which stores it only when it is the right one;
''' Button2 and Button3 close.
''' </summary>
Partial Friend Class Form11

    Private Sub Form11_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Me.Visible Then
            If DEMO Then
                Label2.Text = "Version " & Application.ProductVersion & vbCrLf & vbCrLf & "This copy is not activated and runs as a trial of 60 sales. To activate it, enter the registration key issued for: " & Trim(CompanyName1)
            Else
                Label2.Text = "Version " & Application.ProductVersion & vbCrLf & vbCrLf & "Licensed to: " & Trim(CompanyName1)
            End If
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If EnterRegistrationKey() Then Me.Close()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If EnterRegistrationKey() Then Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
