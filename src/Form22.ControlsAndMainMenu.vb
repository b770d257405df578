Partial Friend Class Form22
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' From here most fields are Public, but since the class itself is Friend, they are still
    ''' reachable only from code inside this assembly.
    ''' </summary>
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents Frame2 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The ImgOpt and ImgUnOpt picture boxes come in numbered pairs, 1 to 5, matching the option
    ''' images of the window, and Frame1 and Frame2 are group boxes declared alongside them.
    ''' </summary>
    Public WithEvents ImgOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents Label21 As System.Windows.Forms.Label
    Public WithEvents Label20 As System.Windows.Forms.Label
    Public WithEvents ImgUnOpt5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt4 As System.Windows.Forms.PictureBox
    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents Label19 As System.Windows.Forms.Label
    Public WithEvents Label18 As System.Windows.Forms.Label
    Public WithEvents Label17 As System.Windows.Forms.Label
    Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
    Public WithEvents Text9 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text1 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label11 As System.Windows.Forms.Label
    Public WithEvents Label10 As System.Windows.Forms.Label
    Public WithEvents Label9 As System.Windows.Forms.Label
    ''' <summary>
    ''' The ImgChk and ImgUnChk picture boxes form numbered pairs 1 to 4, one pair per check image,
    ''' so any code that toggles them must keep each number matched in both sets.
    ''' </summary>
    Public WithEvents ImgChk2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk4 As System.Windows.Forms.PictureBox
    Public WithEvents Label8 As System.Windows.Forms.Label
    Public WithEvents Label15 As System.Windows.Forms.Label
    Public WithEvents Label14 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label6 As System.Windows.Forms.Label
    Public WithEvents Label4 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents ImgUnChk2 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Label7 As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label

    ''' <summary>
    ''' Closes this window and returns the user to Form1, after giving the button a brief pressed
    ''' look.
    ''' </summary>
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click

        ' The button drops one pixel, waits through Pause(0.04), then rises one pixel, so its Top
        ' ends exactly where it started; a click at Top 100 goes to 101 and back to 100.
        Button23.Top = Button23.Top + 1
        Pause(0.04)
        Button23.Top = Button23.Top - 1

        ' Close does not leave this method, so the lines after it still run and Form1 is shown and
        ' then activated to take focus.
        Close()
        Form1.Show()
        Form1.Activate()

    End Sub

End Class
