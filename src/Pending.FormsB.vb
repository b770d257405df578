' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Partial Class Form37
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button15 As New Button
    Friend WithEvents Button16 As New Button
    Friend WithEvents PictureBox1 As New PictureBox
    Friend WithEvents PictureBox2 As New PictureBox
    Friend WithEvents PicCom8 As New PictureBox
    Friend WithEvents PicCom9 As New PictureBox
    Friend WithEvents PicCom10 As New PictureBox
    Friend WithEvents PicCom11 As New PictureBox
    Friend WithEvents PicCom12 As New PictureBox
    Friend WithEvents PicCom13 As New PictureBox
    Friend WithEvents PicCom14 As New PictureBox
    Friend WithEvents PicCom15 As New PictureBox
    Friend WithEvents PicCom16 As New PictureBox
    Friend WithEvents PicCom17 As New PictureBox
    Friend WithEvents ImgCom8 As New PictureBox
    Friend WithEvents ImgCom9 As New PictureBox
    Friend WithEvents ImgCom10 As New PictureBox
    Friend WithEvents ImgCom11 As New PictureBox
    Friend WithEvents ImgCom12 As New PictureBox
    Friend WithEvents ImgCom13 As New PictureBox
    Friend WithEvents ImgCom14 As New PictureBox
    Friend WithEvents ImgCom15 As New PictureBox
    Friend WithEvents ImgCom16 As New PictureBox
    Friend WithEvents ImgCom17 As New PictureBox
    Friend WithEvents ClkImgCom8 As New PictureBox
    Friend WithEvents ClkImgCom9 As New PictureBox
    Friend WithEvents ClkImgCom10 As New PictureBox
    Friend WithEvents ClkImgCom11 As New PictureBox
    Friend WithEvents ClkImgCom12 As New PictureBox
    Friend WithEvents ClkImgCom13 As New PictureBox
    Friend WithEvents ClkImgCom14 As New PictureBox
    Friend WithEvents ClkImgCom15 As New PictureBox
    Friend WithEvents ClkImgCom16 As New PictureBox
    Friend WithEvents ClkImgCom17 As New PictureBox
    Dim mainMenuNum As Short
End Class
Partial Class Form51
    Public Sub RefreshTables()
    End Sub
End Class
Partial Class Form53
    Dim x As Integer
    Sub InitializeComponent()
    End Sub
End Class
