' Stand-in for DAO (the Jet data access objects, a Windows COM library that can't be had here).
' The program declares these types and never uses them; they are plain types.
Namespace Global.DAO

    Public Class DBEngine
    End Class

    Public Class Database
    End Class

    Public Class Recordset
    End Class

End Namespace

' The interop assembly is named Interop.DAO and a file imports that name; the namespace holds the
' engine under it too, so the name resolves.
Namespace Global.Interop.DAO

    Public Class DBEngine
        Inherits Global.DAO.DBEngine
    End Class

End Namespace
