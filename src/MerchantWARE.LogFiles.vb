Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    Public WithEvents Frame1 As System.Windows.Forms.GroupBox
    Public WithEvents Label1 As System.Windows.Forms.Label
    Public WithEvents TextBox3 As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents TextBox2 As System.Windows.Forms.TextBox
    Public WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents Command18 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents TextBox1 As System.Windows.Forms.TextBox
    Public WithEvents TextAmount As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Combo1 As System.Windows.Forms.ComboBox
    Public WithEvents LabelKey As System.Windows.Forms.Label
    Public WithEvents LabelSiteID As System.Windows.Forms.Label
    Public WithEvents LabelAmount As System.Windows.Forms.Label
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents Label3 As System.Windows.Forms.Label

#Region "Log Files"
    ''' <summary>
    ''' Removes the response file that sits next to the executable; the existence check comes first
    ''' because Kill raises an error when no file matches the path.
    ''' </summary>
    Sub KillOutputFile()
        ' Application.StartupPath has no trailing backslash, so the separator is written at the
        ' start of the file name string.
        If FExists(Application.StartupPath + "\CayGenOutput.txt") = True Then
            Kill(Application.StartupPath + "\CayGenOutput.txt")
        End If
    End Sub

    ''' <summary>
    ''' OpenMode.Output creates the file or truncates an existing one, so the request log only ever
    ''' holds the latest message, not a history of requests.
    ''' </summary>
    Sub InputLog(ByVal LogMessage As String)
        ' File number 1 is fixed; if that number is already open elsewhere in the program,
        ' FileOpen raises an error instead of logging.
        FileOpen(1, Application.StartupPath + "\CayGenInput.txt", OpenMode.Output)
        ' Print writes the text without a line terminator; PrintLine would add one.
        Print(1, LogMessage)
        ' Closing releases file number 1 and the file handle so the next call can open the log
        ' again.
        FileClose(1)
    End Sub
#End Region

End Class
