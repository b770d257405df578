''' <summary>
''' Form1's window images: Image2 between minimize (Image1) and exit (Image3); its OnScreen
''' Keyboard button.
''' </summary>
Public Class MainScreenTests

    <Fact>
    Public Sub Image2_MaximizesTheWindow_AndRestoresItOnTheNextClick()
        Using main As New RM.Form1()
            SharedTestData.Click(main.Image2)
            Assert.Equal(FormWindowState.Maximized, main.WindowState)
            SharedTestData.Click(main.Image2)
            Assert.Equal(FormWindowState.Normal, main.WindowState)
        End Using
    End Sub

    ''' <summary>
    ''' OnScreen Keyboard starts KeyboardExecuter.exe beside the program, which opens the on-screen
    ''' keyboard (xvkbd) on this display; the keyboard is closed again here.
    ''' </summary>
    <Fact>
    Public Sub OnScreenKeyboard_OpensTheKeyboardOnThisDisplay()
        Dim onThisDisplay = Function() Diagnostics.Process.GetProcessesByName("xvkbd").Where(
            Function(p) File.ReadAllText("/proc/" & p.Id & "/environ").Split(ChrW(0)).Contains("DISPLAY=" & Environment.GetEnvironmentVariable("DISPLAY"))).ToList()
        Dim before = onThisDisplay().Select(Function(p) p.Id).ToList()
        Using main As New RM.Form1()
            SharedTestData.Click(main.Button2)
        End Using
        Dim opened As New List(Of Diagnostics.Process)
        Dim waited = Diagnostics.Stopwatch.StartNew()
        Do Until opened.Count > 0 OrElse waited.Elapsed.TotalSeconds > 20
            Threading.Thread.Sleep(200)
            opened = onThisDisplay().Where(Function(p) Not before.Contains(p.Id)).ToList()
        Loop
        opened.ForEach(Sub(p) p.Kill())
        Assert.NotEmpty(opened)
    End Sub
End Class
