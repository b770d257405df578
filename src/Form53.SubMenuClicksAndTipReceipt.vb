Imports System.Data.OleDb.OleDbConnection
Imports System.Data.SqlServerCe
Imports System.Data.Common
Imports Excel = Microsoft.Office.Interop.Excel
Imports Word = Microsoft.Office.Interop.Word
Imports System.Management
Imports System.Web.Services.Protocols
Imports System.Data.SQLite
Imports System.Data.Odbc
Partial Class Form53
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The one-pixel drop, Pause and rise give the button a pressed look before any state changes.
    ''' </summary>
    Private Sub button17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1


        ' Assigned first, so the caption is already stored when the ClickSubMenu and ShowSubMenu
        ' routines below run.
        MainSubMenu = Button17.Text

        ' White on the clicked button triggers its own sub-menu routine. The clicked button is
        ' left out of the WhiteSmoke checks that follow, so it is never passed to its own
        ' ShowSubMenu routine here.
        If Button17.ForeColor = Color.White Then
            ClickSubMenuButton17()
        End If
        ' Each other category is tested separately in the fixed order 24, 18, 20, 19, 21, 22, 23,
        ' so several can be handled in one click. For example, clicking a White Button17 while
        ' Button20 is WhiteSmoke runs ClickSubMenuButton17 and then ShowSubMenuButton20.
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If
        ' Refreshing comes last so the quick buttons and modifiers are rebuilt after every
        ' category's state has been settled.
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub
    ''' <summary>
    ''' Same sequence as button17_Click with Button20 as the clicked category; Button17 takes
    ''' Button20's place among the buttons tested for WhiteSmoke.
    ''' </summary>
    Private Sub button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1


        MainSubMenu = Button20.Text

        If Button20.ForeColor = Color.White Then
            ClickSubMenuButton20()
        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If
        RefreshQuickButtons()
        RefreshModifiers()

    End Sub
    ''' <summary>
    ''' Same sequence with Button19 as the clicked category; Button17 replaces it in the WhiteSmoke
    ''' checks.
    ''' </summary>
    Private Sub button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1


        MainSubMenu = Button19.Text

        If Button19.ForeColor = Color.White Then
            ClickSubMenuButton19()
        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub
    ''' <summary>
    ''' Same sequence with Button21 as the clicked category; Button17 replaces it in the WhiteSmoke
    ''' checks.
    ''' </summary>
    Private Sub button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Button21.Top = Button21.Top + 1
        Pause(0.04)
        Button21.Top = Button21.Top - 1


        MainSubMenu = Button21.Text

        If Button21.ForeColor = Color.White Then
            ClickSubMenuButton21()
        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub
    ''' <summary>
    ''' Same sequence with Button22 as the clicked category; Button17 replaces it in the WhiteSmoke
    ''' checks.
    ''' </summary>
    Private Sub button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Button22.Top = Button22.Top + 1
        Pause(0.04)
        Button22.Top = Button22.Top - 1


        MainSubMenu = Button22.Text

        If Button22.ForeColor = Color.White Then
            ClickSubMenuButton22()
        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        If Button23.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton23()
        End If
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub
    ''' <summary>
    ''' Same sequence with Button23 as the clicked category; Button17 replaces it in the WhiteSmoke
    ''' checks, which here come last.
    ''' </summary>
    Private Sub button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        Button23.Top = Button23.Top + 1
        Pause(0.04)
        Button23.Top = Button23.Top - 1


        MainSubMenu = Button23.Text

        If Button23.ForeColor = Color.White Then
            ClickSubMenuButton23()
        End If
        If Button24.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton24()
        End If
        If Button18.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton18()
        End If
        If Button20.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton20()
        End If
        If Button19.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton19()
        End If
        If Button21.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton21()
        End If
        If Button22.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton22()
        End If
        If Button17.ForeColor = Color.WhiteSmoke Then
            ShowSubMenuButton17()
        End If
        RefreshQuickButtons()
        RefreshModifiers()
    End Sub


    ''' <summary>
    ''' Duplicate check over every row the query returns, with no filtering by row, so a name used
    ''' in any saved sub-menu counts as taken.
    ''' </summary>
    Private Sub CheckSameSubName()
        SameSubName = False
        ' The connection and command below are built from SQLConnectionString and SqlCommandString
        ' immediately after this call.
        OpenSubMenuButtons()
        Dim cn As SQLiteConnection = New SQLiteConnection(SQLConnectionString)
        Dim cmd As SQLiteCommand
        Dim myreader As SQLiteDataReader
        cmd = New SQLiteCommand(SqlCommandString, cn)
        'Open conn      
        cn.Open()
        myreader = cmd.ExecuteReader
        ' Columns button1 to button8 are checked in order on each row. Exit While ends the whole
        ' scan, not just the current row. For example, if NewName is "Drinks" and the first row's
        ' button3 holds "Drinks", the flag becomes True and no later rows are read. If the query
        ' returns no rows, the flag stays False.
        While (myreader.Read() = True)
            If (myreader("button1")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button2")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button3")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button4")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button5")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button6")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button7")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If
            If (myreader("button8")).ToString = NewName Then
                SameSubName = True
                Exit While

            End If

        End While
        ' The reader is closed before the connection, both after a match and after a full scan.
        myreader.Close()
        cn.Close()
    End Sub

    ''' <summary>
    ''' Adds a tip line by combining a flag with Button3's existing behaviour instead of repeating
    ''' that code here.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1
        ' The flag is set before the Button3 handler is invoked, so that handler runs with
        ' TipLineOnTblRcpt already True.
        TipLineOnTblRcpt = True
        ' Calls the handler directly with Button3 as sender and an empty EventArgs; no real click
        ' or pressed-look animation occurs on Button3 from here beyond what that handler itself
        ' does.
        Button3_Click(Button3, New System.EventArgs)
    End Sub
End Class
