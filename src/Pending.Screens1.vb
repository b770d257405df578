' PLACEHOLDER, not part of the program: declarations that let the build reach the method bodies
' until the real members land. The developer who writes a member below removes it from here;
' the file goes when it is empty.

Class Form3
    Inherits Form
End Class
Class Form14
    Inherits Form
End Class
Class Form30
    Inherits Form
End Class
Class Form31
    Inherits Form
End Class
Class Form45
    Inherits Form
End Class
Class Form46
    Inherits Form
End Class
Class CustomerImport
    Inherits Form
End Class
Class Form27
    Inherits Form
End Class
Class Form59
    Inherits Form
End Class
Class CouponRules
    Inherits Form
End Class
Class PrintCoupons
    Inherits Form
End Class
Class SMS
    Inherits Form
End Class
Class Form36
    Inherits Form
    Friend WithEvents Text3 As New TextBox
    Friend WithEvents Text4 As New TextBox
End Class
