' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Partial Class Form13
    Friend WithEvents Button9 As New Button
    Friend WithEvents Command8 As New Button
    Friend WithEvents Command11 As New Button
    Friend WithEvents Label17 As New Label
    Friend WithEvents Label18 As New Label
    Friend WithEvents Label19 As New Label
    Friend WithEvents Label21 As New Label
    Friend WithEvents Label22 As New Label
End Class
Partial Class Form15
    Friend WithEvents Button2 As New Button
    Friend WithEvents Frame1 As New GroupBox
    Friend WithEvents Label1 As New Label
    Sub Button25_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
Partial Class Form21
    Friend WithEvents ImgUnOpt1 As New PictureBox
    Friend WithEvents ImgUnOpt2 As New PictureBox
    Friend WithEvents Image1 As New PictureBox
    Sub ImgUnOpt1_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Sub ImgUnOpt2_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Sub Button20_Click(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Sub Text3_Leave(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
    Sub Text5_Leave(ByVal sender As Object, ByVal e As EventArgs)
    End Sub
End Class
Partial Class Form2
    Friend WithEvents Label16 As New Label
    Friend WithEvents Label7 As New Label
    Dim LastListPosition As Integer
End Class
