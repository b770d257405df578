' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Class Form40
    Inherits Form
End Class
Class DbPathError
    Inherits Form
End Class
Class Form50
    Inherits Form
    Friend WithEvents Label6 As New Label
    Friend WithEvents Label8 As New Label
    Friend WithEvents Text4 As New TextBox
End Class
Class Form6
    Inherits Form
    Friend WithEvents List1 As New ListBox
    Friend WithEvents List2 As New ListBox
    Friend WithEvents List3 As New ListBox
    Friend WithEvents List7 As New ListBox
    Friend WithEvents List8 As New ListBox
    Friend WithEvents Label7 As New Label
    Friend WithEvents Label10 As New Label
    Friend WithEvents Label11 As New Label
    Friend WithEvents Label12 As New Label
    Friend WithEvents Label13 As New Label
    Friend WithEvents Label19 As New Label
    Friend WithEvents Label20 As New Label
    Friend WithEvents l4 As New Label
    Friend WithEvents Image8 As New PictureBox
    Sub PrintForm6()
    End Sub
End Class
Class DiscountOptions
    Inherits Form
    Friend WithEvents Button6 As New Button
End Class
Class GeneralWindow
    Inherits Form
    Friend WithEvents Label1 As New Label
    Friend WithEvents Label2 As New Label
    Friend WithEvents Label15 As New Label
    Friend WithEvents LinkLabel1 As New LinkLabel
    Friend WithEvents LinkLabel2 As New LinkLabel
    Friend WithEvents Button7 As New Button
End Class
Class GeneralGridWindow
    Inherits Form
    Friend WithEvents Label3 As New Label
    Friend WithEvents DataGridView1 As New DataGridView
    Friend WithEvents Button21 As New Button
End Class
Class Form11
    Inherits Form
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button
    Friend WithEvents Button3 As New Button
    Friend WithEvents Button8 As New Button
End Class
Module PendingDialogs
    Sub ActivateNowQuestion()
    End Sub
End Module
