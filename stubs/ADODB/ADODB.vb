' Stand-in for ADODB (classic ADO, a Windows COM library that can't be had here). The program
' uses it only to read the old Access file through the ODBC Access driver, which doesn't exist
' here either: Connection.Open fails with a message that says so.
Namespace Global.ADODB

    Public Class Connection
        Public Sub Open(Optional ByVal ConnectionString As String = "", Optional ByVal UserID As String = "",
                        Optional ByVal Password As String = "", Optional ByVal Options As Integer = -1)
            Throw New NotSupportedException("ADO and the ODBC Microsoft Access driver are not available on this system, so the Access database can't be opened (" & ConnectionString & ").")
        End Sub

        Public Function Execute(ByVal CommandText As String) As Recordset
            Throw New InvalidOperationException("Operation is not allowed when the object is closed.")
        End Function

        Public Sub Close()
        End Sub

        ''' <summary>Open never succeeds here, so a connection is always closed.</summary>
        Public ReadOnly Property State As ObjectStateEnum = ObjectStateEnum.adStateClosed
    End Class

    Public Enum ObjectStateEnum
        adStateClosed = 0
        adStateOpen = 1
    End Enum

    Public Class Command
    End Class

    ''' <summary>Holds the rows of a query; nothing here fills one.</summary>
    Public Class Recordset
    End Class

End Namespace
