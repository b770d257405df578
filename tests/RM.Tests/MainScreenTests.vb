''' <summary>
''' Form1's window images: Image2 between minimize (Image1) and exit (Image3).
''' </summary>
Public Class MainScreenTests

    <Fact>
    Public Sub Image2_MaximizesTheWindow_AndRestoresItOnTheNextClick()
        Using main As New RM.Form1()
            FormsCTestData.Click(main.Image2)
            Assert.Equal(FormWindowState.Maximized, main.WindowState)
            FormsCTestData.Click(main.Image2)
            Assert.Equal(FormWindowState.Normal, main.WindowState)
        End Using
    End Sub
End Class
