' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Class ChargeItPro
    Inherits Form
    Friend WithEvents TextAmount As New TextBox
    Friend WithEvents Text3 As New TextBox
    Friend WithEvents TextBox_UniqueTransRef As New TextBox
    Friend WithEvents Button5 As New Button
    Friend WithEvents Button8 As New Button
    Friend WithEvents Button17 As New Button
    Friend WithEvents Button18 As New Button
    Friend WithEvents Button19 As New Button
    Friend WithEvents Button20 As New Button
    Friend WithEvents Button21 As New Button
    Friend WithEvents Button22 As New Button
End Class
Class MercuryPay2
    Inherits Form
    Friend WithEvents TextAmount As New TextBox
    Friend WithEvents TextBox1 As New TextBox
    Friend WithEvents Text2 As New TextBox
    Friend WithEvents txtRefNum As New TextBox
    Friend WithEvents Button1 As New Button
    Friend WithEvents Button2 As New Button
    Friend WithEvents Button4 As New Button
    Friend WithEvents Button6 As New Button
    Friend WithEvents Button7 As New Button
    Friend WithEvents Button8 As New Button
    Friend WithEvents Button9 As New Button
    Friend WithEvents Button13 As New Button
    Friend WithEvents Button17 As New Button
    Friend WithEvents Button19 As New Button
    Friend WithEvents Button21 As New Button
    Friend WithEvents Button22 As New Button
End Class
