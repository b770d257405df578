Partial Class Form64
    Inherits System.Windows.Forms.Form

    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents ImgOpt7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label16 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents ImgUnOpt7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label2 As System.Windows.Forms.Label
End Class
