Partial Class Form51
    Inherits System.Windows.Forms.Form

    Public WithEvents Image63 As System.Windows.Forms.PictureBox
    Public WithEvents Image62 As System.Windows.Forms.PictureBox
    Public WithEvents Image60 As System.Windows.Forms.PictureBox
    Public WithEvents Image59 As System.Windows.Forms.PictureBox
    Public WithEvents Image158 As System.Windows.Forms.PictureBox
    Public WithEvents Image161 As System.Windows.Forms.PictureBox
    Public WithEvents Image61 As System.Windows.Forms.PictureBox
    Public WithEvents Image155 As System.Windows.Forms.PictureBox
    Public WithEvents Image55 As System.Windows.Forms.PictureBox
    Public WithEvents Image156 As System.Windows.Forms.PictureBox
    Public WithEvents Image157 As System.Windows.Forms.PictureBox
    Public WithEvents Image56 As System.Windows.Forms.PictureBox
    Public WithEvents Image57 As System.Windows.Forms.PictureBox
    Public WithEvents Image58 As System.Windows.Forms.PictureBox
End Class
