''' <summary>
''' Form17, the employee and permissions form that Form16's "Edit Table" shows.
''' </summary>
Public Class EmployeesTests

    <Fact>
    Public Sub PermissionBox_TicksAndClearsAgain_AndLoadCentersTheForm()
        Using f As New RM.Form17()
            f.Show()
            ' Load centers the form on the primary screen's full bounds. The one-pixel slack
            ' allows for the integer halving: a 1920-wide screen and an 801-wide form give a left
            ' edge of (1920 - 801) \ 2 = 559.
            Assert.InRange(f.Left - (Screen.PrimaryScreen.Bounds.Width - f.Width) \ 2, -1, 1)
            Assert.True(f.ImgUnChk5.Visible)
            ' The two images act as one permission box. A click on the visible image hides it and
            ' shows the other.
            SharedTestData.Click(f.ImgUnChk5)
            Assert.True(f.ImgChk5.Visible)
            Assert.False(f.ImgUnChk5.Visible)
            SharedTestData.Click(f.ImgChk5)
            Assert.False(f.ImgChk5.Visible)
            Assert.True(f.ImgUnChk5.Visible)
        End Using
    End Sub
End Class
