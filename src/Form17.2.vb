Partial Friend Class Form17
    Inherits System.Windows.Forms.Form

    Private Sub Form17_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
    End Sub

    ''' <summary>
    ''' The permission boxes in Frame1 (ImgChkN over ImgUnChkN, captions Label24 to Label37):
    ''' clicking a ticked box clears it.
    ''' </summary>
    Private Sub ImgChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgChk3.Click, ImgChk4.Click, ImgChk5.Click, ImgChk6.Click, ImgChk7.Click, ImgChk8.Click, ImgChk9.Click, ImgChk10.Click, ImgChk11.Click, ImgChk12.Click, ImgChk13.Click, ImgChk14.Click
        sender.Visible = False
        Frame1.Controls("ImgUnChk" & Mid(sender.Name, 7)).Visible = True
    End Sub

    ''' <summary>
    ''' Clicking a clear permission box ticks it.
    ''' </summary>
    Private Sub ImgUnChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk5.Click, ImgUnChk6.Click, ImgUnChk7.Click, ImgUnChk8.Click, ImgUnChk9.Click, ImgUnChk10.Click, ImgUnChk11.Click, ImgUnChk12.Click, ImgUnChk13.Click, ImgUnChk14.Click
        sender.Visible = False
        Frame1.Controls("ImgChk" & Mid(sender.Name, 9)).Visible = True
    End Sub
End Class
