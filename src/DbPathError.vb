''' <summary>
''' Shown by Form1_Load when the databasepath stored in Setup (DBPathString) names no .db3 file
''' that exists; dbpath already points at RM.db3 in the program folder. Button1 keeps that local
''' database and Button2 picks another .db3; either sets ChangeDBpath so the caller stores dbpath
''' in Setup. Closed any other way, ChangeDBpath stays False: the local database serves this run
''' and the stored path is tried again at the next start.
''' </summary>
Partial Friend Class DbPathError

    Private Sub DbPathError_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ChangeDBpath = False
        Label1.Text = "The database set up for this station cannot be found:" & vbCrLf & DBPathString & vbCrLf & vbCrLf & "The network drive or folder may be unavailable. You can work with the local database (" & dbpath & ") or choose another database file."
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ChangeDBpath = True
        Me.Close()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            dbpath = OpenFileDialog1.FileName
            ChangeDBpath = True
            Me.Close()
        End If
    End Sub
End Class
