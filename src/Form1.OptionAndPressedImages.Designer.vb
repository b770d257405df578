Partial Class Form1
    Inherits System.Windows.Forms.Form

    Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents Image4 As System.Windows.Forms.PictureBox
    Public WithEvents Image5 As System.Windows.Forms.PictureBox
    Public WithEvents Image6 As System.Windows.Forms.PictureBox
End Class
