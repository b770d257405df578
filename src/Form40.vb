''' <summary>
''' The splash screen Form1_Load shows for three seconds before it builds the main screen.
''' </summary>
Partial Friend Class Form40
End Class
