' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Class Form8
    Inherits Form
End Class
Class Form9
    Inherits Form
End Class
Class Form10
    Inherits Form
End Class
Class Form41
    Inherits Form
End Class
Class Form12
    Inherits Form
End Class
Class Form25
    Inherits Form
End Class
Class Form33
    Inherits Form
End Class
Class Form58
    Inherits Form
End Class
Class Form18
    Inherits Form
End Class
Class DataRestorePoints
    Inherits Form
End Class
Class BulkDeletion
    Inherits Form
End Class
Class Form19
    Inherits Form
    Friend WithEvents Text1 As New TextBox
End Class
Class CCProcessingLog
    Inherits Form
    Friend WithEvents Button9 As New Button
    Friend WithEvents Button17 As New Button
    Friend WithEvents Button20 As New Button
End Class
