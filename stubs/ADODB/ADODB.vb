' Stand-in for ADODB (classic ADO, a Windows COM library that can't be had here). The program
' uses it only to read the old Access file through the ODBC Access driver, which doesn't exist
' here either: Connection.Open fails with a message that says so.
Namespace Global.ADODB

    Public Class Connection
        Public Property ConnectionString As String
        Public Property State As Integer

        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "",
                        Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            If ConnectionString <> "" Then Me.ConnectionString = ConnectionString
            Throw New NotSupportedException("ADO and the ODBC Microsoft Access driver are not available on this system, so the Access database can't be opened (" & Me.ConnectionString & ").")
        End Sub

        Public Function Execute(ByVal CommandText As String, Optional ByRef RecordsAffected As Object = Nothing, Optional ByVal Options As Integer = -1) As Recordset
            Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Function

        Public Sub Close()
            State = 0
        End Sub
    End Class

    Public Class Command
        Public Property ActiveConnection As Connection
        Public Property CommandText As String
    End Class

    ''' <summary>Holds the rows of a query; nothing here fills one.</summary>
    Public Class Recordset
        Public Property Source As String

        Public Sub Close()
        End Sub
    End Class

End Namespace
