' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Partial Class Form53
    Dim x As Integer
    Sub InitializeComponent()
    End Sub
End Class
