' PLACEHOLDER, not part of the program: lets the build reach the method bodies until My.Resources lands.
Namespace My.Resources
    Friend Module Resources
        Friend ReadOnly Property Button1 As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property
        Friend ReadOnly Property Button5 As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property
    End Module
End Namespace
