Imports System.Data.SqlClient
Imports cipeinet
Imports Microsoft.Win32
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Math


Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Migrates the database in place over one connection. It creates QuickButtons and
    ''' QuickSubMenuButtons, stamps the version, rebuilds SalesGrid, copies the legacy page layouts
    ''' into QuickButtons and the legacy sub-menu names into QuickSubMenuButtons, rebuilds Markup
    ''' with printer flags, deletes duplicate buttons, then closes the connection and refreshes the
    ''' menus. Almost every statement runs in its own Try with an empty Catch, so a failing step is
    ''' skipped silently and the next one still runs. No transaction is opened, so each statement
    ''' commits by itself and an interrupted run keeps the steps it finished.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2347()
        ' Single connection shared by every command in the method. It is opened once before the
        ' first statement and closed only at the end, after all commands and readers are done and
        ' before the refresh calls.
        Dim cn1 As SQLite.SQLiteConnection
        ' The file path comes from the dbpath field. The Password option must match the one the
        ' database file uses, or the Open call below fails.
        cn1 = New SQLite.SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")
        ' rd reads setup2 only. rd2 is reused in turn for MainSubMenuButtons, the setup3/4/5 join
        ' and the setup query, and each of those readers is closed before rd2 is assigned again.
        Dim rd, rd2 As SQLite.SQLiteDataReader
        ' Set True when any legacy layout page belongs to "Sub Menu 1". The sub-menu passes check
        ' it when button1 reads "Sub Menu 1" and clear it there. It starts False and is never
        ' reset between the two layout passes, so its value carries from one pass to the next.
        Dim Includes1 As Boolean
        ' Running ButtonOrder for QuickButtons across both layout passes. It is never reset, so
        ' orders continue from the setup2 pass into the setup3/4/5 pass: if setup2 yields 12
        ' buttons, the first copied setup3/4/5 button gets ButtonOrder 13. It also decides whether
        ' each sub-menu pass runs at all.
        Dim ButtonCount As Integer = 0
        ' Running ButtonOrder for QuickSubMenuButtons. Each sub-menu pass sets it back to 0 before
        ' reading, so it counts only the names inserted by the current pass.
        Dim CurrentButtonCount As Integer = 0
        'Create new table for Main Menu Buttons
        Dim cmd As New SQLite.SQLiteCommand("CREATE TABLE QuickButtons (ButtonPicture text NOT NULL DEFAULT none, ButtonName text NOT NULL DEFAULT none, " &
                                            "SubMenu text NOT NULL DEFAULT none, ButtonOrder integer NULL DEFAULT 0, " &
                                            "IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL)", cn1)
        'Create new table for Sub Menu Buttons
        Dim cmd2 As New SQLite.SQLiteCommand("CREATE TABLE QuickSubMenuButtons (ButtonName text NOT NULL DEFAULT none, ButtonOrder integer NULL DEFAULT 0, " &
                                            "IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL)", cn1)

        ' cmd3 first carries the version stamp, then is rebuilt for every QuickButtons insert, and
        ' finally holds the Markup copy. cmd4, cmd5 and cmd6 are also reassigned several times, so
        ' each execution uses only the most recent assignment.
        Dim cmd3, cmd4, cmd5, cmd6 As SQLite.SQLiteCommand
        'drop SalesGrid, recreate with additional column for printer assignment
        Dim cmdA As New SQLite.SQLiteCommand("DROP TABLE SalesGrid", cn1)
        ' The recreated SalesGrid starts empty, because the DROP before it removes every row the
        ' old table held. PrintTo is the added per-line column. ItemNo, declared as integer
        ' primary key, becomes SQLite's rowid alias.
        Dim cmd7 As New SQLite.SQLiteCommand("CREATE TABLE SalesGrid (ItemNo integer primary key NOT NULL DEFAULT '0', " &
                                              "Description text NULL DEFAULT 'none', " &
                                                    "ItemID text NULL DEFAULT 'none', " &
                                                    "Qty real NOT NULL DEFAULT '0', " &
                                                    "price real NOT NULL DEFAULT '0', " &
                                                    "tax real NOT NULL DEFAULT '0', " &
                                                    "tax2 real NOT NULL DEFAULT '0', " &
                                                    "Supply real NOT NULL DEFAULT '0', " &
                                                    "PrintTo text NULL DEFAULT '')", cn1)


        ' Stamps every Setup row, because the UPDATE has no WHERE. It executes right after the two
        ' CREATE TABLE statements and before any data is moved, so dbver reads 2.347 even if later
        ' steps fail.
        cmd3 = New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver", cn1)
        cmd3.Parameters.AddWithValue("@dbver", "2.347")

        ' Every command above has only been built so far. Nothing touches the database until this
        ' Open call.
        cn1.Open()

        Try
            ' CREATE TABLE fails if QuickButtons already exists, for example on a second run. The
            ' empty Catch then lets the method continue, and the inserts below append to the
            ' existing table; the duplicate cleanup at the end is what removes repeats.
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Same pattern for QuickSubMenuButtons. An existing table is kept and its rows stay
            ' alongside the ones added below.
            cmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            ' Runs the version stamp prepared above. If Setup has no rows, nothing changes and no
            ' error is raised.
            cmd3.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' The DROP has to run before the CREATE below. If SalesGrid does not exist, the error
            ' is swallowed and the CREATE still builds the new table.
            cmdA.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' If the table still exists because the DROP failed, this CREATE fails silently and
            ' the old SalesGrid stays without the PrintTo column.
            cmd7.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Reads one row per legacy page, ordered by Menu and then Page, so ButtonOrder grows menu
        ' by menu and page by page. Example: rows (Sub Menu 1, page 1), (Sub Menu 1, page 2) and
        ' (Sub Menu 2, page 1) are copied in that order.
        cmd4 = New SQLite.SQLiteCommand("SELECT * FROM setup2 ORDER BY Menu, Page", cn1)

        ' No Try guards this reader. If setup2 or one of the columns read below is missing, the
        ' exception leaves the method, skips every later step and leaves cn1 open.
        rd = cmd4.ExecuteReader
        ' insert 17 buttons previously stored in dbtables.setup2 to dbtables.QuickButtons
        While rd.Read
            ' Each setup2 row holds one page of 17 slots: BpN is the picture and ButtonN is the
            ' caption for slot N. ToString turns a NULL cell into an empty string, so no value
            ' here is Nothing.
            Dim Bp1 As String = rd.Item("Bp1").ToString
            Dim BText1 As String = rd.Item("Button1").ToString
            ' Menu names the sub-menu that the page belongs to. Its trimmed value is stored in the
            ' SubMenu column of every button copied from this row.
            Dim Menu As String = rd.Item("Menu").ToString
            Dim Bp2 As String = rd.Item("Bp2").ToString
            Dim BText2 As String = rd.Item("Button2").ToString
            Dim Bp3 As String = rd.Item("Bp3").ToString
            Dim BText3 As String = rd.Item("Button3").ToString
            Dim Bp4 As String = rd.Item("Bp4").ToString
            Dim BText4 As String = rd.Item("Button4").ToString
            Dim Bp5 As String = rd.Item("Bp5").ToString
            Dim BText5 As String = rd.Item("Button5").ToString
            Dim Bp6 As String = rd.Item("Bp6").ToString
            Dim BText6 As String = rd.Item("Button6").ToString
            Dim Bp7 As String = rd.Item("Bp7").ToString
            Dim BText7 As String = rd.Item("Button7").ToString
            Dim Bp8 As String = rd.Item("Bp8").ToString
            Dim BText8 As String = rd.Item("Button8").ToString
            Dim Bp9 As String = rd.Item("Bp9").ToString
            Dim BText9 As String = rd.Item("Button9").ToString
            Dim Bp10 As String = rd.Item("Bp10").ToString
            Dim BText10 As String = rd.Item("Button10").ToString
            Dim Bp11 As String = rd.Item("Bp11").ToString
            Dim BText11 As String = rd.Item("Button11").ToString
            Dim Bp12 As String = rd.Item("Bp12").ToString
            Dim BText12 As String = rd.Item("Button12").ToString
            Dim Bp13 As String = rd.Item("Bp13").ToString
            Dim BText13 As String = rd.Item("Button13").ToString
            Dim Bp14 As String = rd.Item("Bp14").ToString
            Dim BText14 As String = rd.Item("Button14").ToString
            Dim Bp15 As String = rd.Item("Bp15").ToString
            Dim BText15 As String = rd.Item("Button15").ToString
            Dim Bp16 As String = rd.Item("Bp16").ToString
            Dim BText16 As String = rd.Item("Button16").ToString
            Dim Bp17 As String = rd.Item("Bp17").ToString
            Dim BText17 As String = rd.Item("Button17").ToString
            ' Only the exact, untrimmed value "Sub Menu 1" sets the flag. A padded value such as
            ' "Sub Menu 1 " does not set it, even though its SubMenu is stored trimmed.
            If Menu = "Sub Menu 1" Then
                Includes1 = True

            End If
            ' A slot that still holds its default caption "Button1" counts as unused and is
            ' skipped. Any other text is copied, including an empty caption from a NULL cell. The
            ' test uses the trimmed text, so " Button1 " is skipped as well.
            If Not Trim(BText1) = "Button1" Then

                ' A fresh command is built for each insert, so AddWithValue always starts from an
                ' empty parameter list.
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp1))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                ' ButtonOrder is ButtonCount + 1, a 1-based position across all pages of all menus
                ' rather than within one page.
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    ' A failing insert, such as one that breaks the NOT NULL rules, is discarded
                    ' silently.
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ' The count rises even when the insert threw, so a failed insert leaves a gap in
                ' ButtonOrder rather than moving later buttons up.
                ButtonCount += 1
            End If
            ' Each slot is compared with the placeholder that carries its own number. A caption of
            ' "Button1" sitting in slot 2 does not match "Button2", so it is copied.
            If Not Trim(BText2) = "Button2" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp2))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText2))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Example: with slots 1 and 3 customised and slot 2 still reading "Button2", slot 1
            ' gets ButtonOrder 1 and slot 3 gets ButtonOrder 2, because a skipped slot does not
            ' advance ButtonCount.
            If Not Trim(BText3) = "Button3" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp3))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText3))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Slots 4 to 16 repeat the same test, insert and increment. Only the slot number
            ' changes, and every inserted row gets the same SubMenu from this page.
            If Not Trim(BText4) = "Button4" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp4))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText4))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText5) = "Button5" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp5))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText5))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText6) = "Button6" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp6))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText6))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Picture and caption always come from the same slot number, so the picture stays
            ' paired with its caption in the new row.
            If Not Trim(BText7) = "Button7" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp7))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText7))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText8) = "Button8" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp8))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText8))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText9) = "Button9" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp9))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText9))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText10) = "Button10" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp10))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText10))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText11) = "Button11" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp11))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText11))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Trim is applied to the picture value as well as the caption, so stored picture names
            ' carry no surrounding spaces.
            If Not Trim(BText12) = "Button12" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp12))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText12))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText13) = "Button13" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp13))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText13))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText14) = "Button14" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp14))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText14))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText15) = "Button15" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp15))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText15))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText16) = "Button16" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp16))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText16))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Slot 17 is the last slot on a setup2 page. The next row, which may belong to another
            ' menu, continues from the same ButtonCount.
            If Not Trim(BText17) = "Button17" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp17))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText17))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
        End While
        ' Closed before any further reader runs, so the next reader starts with the setup2 reader
        ' released.
        rd.Close()
        'insert 8 buttons previously stored in dbtables.MainSubMenuButtons to dbtables.QuickSubMenuButtons
        If ButtonCount > 0 Then
            ' This only runs when at least one button was copied from setup2. If every setup2 slot
            ' still held its placeholder, MainSubMenuButtons is never read. Rows are read in
            ' insertion order by IdentityColumn.
            cmd5 = New SQLite.SQLiteCommand("SELECT * FROM MainSubMenuButtons ORDER BY IdentityColumn", cn1)
            rd2 = cmd5.ExecuteReader
            ' Starting at 0 gives the first sub-menu name ButtonOrder 1.
            CurrentButtonCount = 0
            While rd2.Read
                ' Each MainSubMenuButtons row holds eight sub-menu names, button1 to button8, and
                ' each one becomes its own QuickSubMenuButtons row.
                Dim BText1 As String = rd2.Item("button1").ToString
                Dim BText2 As String = rd2.Item("button2").ToString
                Dim BText3 As String = rd2.Item("button3").ToString
                Dim BText4 As String = rd2.Item("button4").ToString
                Dim BText5 As String = rd2.Item("button5").ToString
                Dim BText6 As String = rd2.Item("button6").ToString
                Dim BText7 As String = rd2.Item("button7").ToString
                Dim BText8 As String = rd2.Item("button8").ToString
                ' Both branches insert button1 with the next order number. A button1 still reading
                ' "Sub Menu 1" is copied only while Includes1 is True. With Includes1 True and
                ' button1 reading "Sub Menu 1", the flag drops to False, and a later row with the
                ' same text is skipped.
                If Trim(BText1) = "Sub Menu 1" And Includes1 = True Then
                    Includes1 = False

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                ElseIf Not Trim(BText1) = "Sub Menu 1" Then

                    ' ElseIf branch: the same insert for any other button1 text. A button1 still
                    ' reading "Sub Menu 1" when Includes1 is already False is skipped.
                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                ' Slots 2 to 8 are skipped when they still hold the placeholder "Sub Menu N" with
                ' their own number. Unlike button1, they are not tested against Includes1.
                If Not Trim(BText2) = "Sub Menu 2" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText2))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                ' Example: a row reading "Sub Menu 1", "Drinks", "Sub Menu 3", "Sauces" gives the
                ' orders 1, 2, skipped, 3. The next row continues from 4, because
                ' CurrentButtonCount carries across rows.
                If Not Trim(BText3) = "Sub Menu 3" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText3))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText4) = "Sub Menu 4" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText4))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    ' A name is inserted even if the same name was already inserted from an
                    ' earlier row. Repeats are left for the GROUP BY cleanup at the end.
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText5) = "Sub Menu 5" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText5))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText6) = "Sub Menu 6" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText6))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText7) = "Sub Menu 7" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText7))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText8) = "Sub Menu 8" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText8))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    ' Like the QuickButtons loop, the counter rises even when the insert throws,
                    ' so a failed insert leaves a gap in ButtonOrder.
                    CurrentButtonCount += 1
                End If

            End While
            ' Closed before rd2 is reassigned to the join query below.
            rd2.Close()

        End If
        'insert 24 buttons previously stored in dbtables.setup3,4,5 into dbtables.QuickButtons
        cmd4 = New SQLite.SQLiteCommand("SELECT setup3.Bp1 as Bp1,setup3.Bp2 as Bp2,setup3.Bp3 as Bp3," &
                                        "setup3.Bp4 as Bp4,setup3.Bp5 as Bp5,setup3.Bp6 as Bp6," &
                                        "setup3.Bp7 as Bp7, setup3.Bp8 as Bp8,setup3.Bp9 as Bp9," &
                                        "setup3.Bp10 as Bp10,setup3.Bp11 as Bp11,setup3.Bp12 as Bp12," &
                                        "setup3.Bp13 as Bp13,setup3.Bp14 as Bp14, setup3.Bp15 as Bp15," &
                                        "setup3.Bp16 as Bp16,setup5.Bp17 as Bp17,setup5.Bp18 as Bp18," &
                                        "setup5.Bp19 as Bp19,setup5.Bp20 as Bp20,setup5.Bp21 as Bp21, " &
                                        "setup5.Bp22 as Bp22,setup5.Bp23 as Bp23,setup5.Bp24 as Bp24," &
                                        "Setup4.Button1 as Button1,Setup4.Button2 as Button2,Setup4.Button3 as Button3, " &
                                        "Setup4.Button4 as Button4,Setup4.Button5 as Button5,Setup4.Button6 as Button6," &
                                        "Setup4.Button7 as Button7,Setup4.Button8 as Button8, " &
                                        "Setup4.Button9 as Button9,Setup4.Button10 as Button10,Setup4.Button11 as Button11," &
                                        "Setup4.Button12 as Button12,Setup4.Button13 as Button13, " &
                                        "Setup4.Button14 as Button14,Setup4.Button15 as Button15,Setup4.Button16 as Button16," &
                                        "Setup4.Button17 as Button17,Setup4.Button18 as Button18, " &
                                        "Setup4.Button19 as Button19,Setup4.Button20 as Button20,Setup4.Button21 as Button21," &
                                        "Setup4.Button22 as Button22,Setup4.Button23 as Button23, " &
                                        "Setup4.Button24 as Button24,Setup3.Menu as Menu1, Setup3.Page as Page1 " &
                                        "FROM setup3, setup4, setup5 WHERE setup3.menu=setup4.menu and setup3.menu=setup5.menu " &
                                        "and setup3.page=setup4.page and setup3.page=setup5.page ORDER BY Menu1, Page1", cn1)
        ' The join built above merges three tables for each (menu, page): pictures 1 to 16 from
        ' setup3, pictures 17 to 24 from setup5, and captions 1 to 24 from setup4. A page appears
        ' only when all three tables have a row with the same menu and page, so a page missing
        ' from any one of them is not copied. Rows are ordered by Menu1 and then Page1, and this
        ' call has no Try.
        rd2 = cmd4.ExecuteReader
        While rd2.Read
            ' Values are read by the aliases given in the query, so slot N's picture and caption
            ' line up whichever table supplied them.
            Dim Bp1 As String = rd2.Item("Bp1").ToString
            Dim BText1 As String = rd2.Item("Button1").ToString
            ' Menu1 is setup3's menu. The join makes it equal to the menu in setup4 and setup5.
            Dim Menu As String = rd2.Item("Menu1").ToString
            Dim Bp2 As String = rd2.Item("Bp2").ToString
            Dim BText2 As String = rd2.Item("Button2").ToString
            Dim Bp3 As String = rd2.Item("Bp3").ToString
            Dim BText3 As String = rd2.Item("Button3").ToString
            Dim Bp4 As String = rd2.Item("Bp4").ToString
            Dim BText4 As String = rd2.Item("Button4").ToString
            Dim Bp5 As String = rd2.Item("Bp5").ToString
            Dim BText5 As String = rd2.Item("Button5").ToString
            Dim Bp6 As String = rd2.Item("Bp6").ToString
            Dim BText6 As String = rd2.Item("Button6").ToString
            Dim Bp7 As String = rd2.Item("Bp7").ToString
            Dim BText7 As String = rd2.Item("Button7").ToString
            Dim Bp8 As String = rd2.Item("Bp8").ToString
            Dim BText8 As String = rd2.Item("Button8").ToString
            Dim Bp9 As String = rd2.Item("Bp9").ToString
            Dim BText9 As String = rd2.Item("Button9").ToString
            Dim Bp10 As String = rd2.Item("Bp10").ToString
            Dim BText10 As String = rd2.Item("Button10").ToString
            Dim Bp11 As String = rd2.Item("Bp11").ToString
            Dim BText11 As String = rd2.Item("Button11").ToString
            Dim Bp12 As String = rd2.Item("Bp12").ToString
            Dim BText12 As String = rd2.Item("Button12").ToString
            Dim Bp13 As String = rd2.Item("Bp13").ToString
            Dim BText13 As String = rd2.Item("Button13").ToString
            Dim Bp14 As String = rd2.Item("Bp14").ToString
            Dim BText14 As String = rd2.Item("Button14").ToString
            Dim Bp15 As String = rd2.Item("Bp15").ToString
            Dim BText15 As String = rd2.Item("Button15").ToString
            Dim Bp16 As String = rd2.Item("Bp16").ToString
            Dim BText16 As String = rd2.Item("Button16").ToString
            Dim Bp17 As String = rd2.Item("Bp17").ToString
            Dim BText17 As String = rd2.Item("Button17").ToString
            ' From slot 18 onward, slots exist only on these joined pages. setup2 pages stop at
            ' 17.
            Dim Bp18 As String = rd2.Item("bp18").ToString
            Dim BText18 As String = rd2.Item("button18").ToString
            Dim Bp19 As String = rd2.Item("bp19").ToString
            Dim BText19 As String = rd2.Item("button19").ToString
            Dim Bp20 As String = rd2.Item("bp20").ToString
            Dim BText20 As String = rd2.Item("button20").ToString
            Dim Bp21 As String = rd2.Item("bp21").ToString
            Dim BText21 As String = rd2.Item("button21").ToString
            Dim Bp22 As String = rd2.Item("bp22").ToString
            Dim BText22 As String = rd2.Item("button22").ToString
            Dim Bp23 As String = rd2.Item("bp23").ToString
            Dim BText23 As String = rd2.Item("button23").ToString
            Dim Bp24 As String = rd2.Item("bp24").ToString
            Dim BText24 As String = rd2.Item("button24").ToString
            ' Sets Includes1 again if any joined page belongs to "Sub Menu 1". Because it is never
            ' cleared here, a value left True by setup2, or cleared by the first sub-menu pass,
            ' combines with this result.
            If Menu = "Sub Menu 1" Then
                Includes1 = True

            End If

            ' Same placeholder rule as the setup2 pass. ButtonCount continues from where that pass
            ' stopped, so these buttons sort after all setup2 buttons.
            If Not Trim(BText1) = "Button1" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp1))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                ' Example: if the setup2 pass inserted 30 buttons, the first customised slot of
                ' the first joined page gets ButtonOrder 31.
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText2) = "Button2" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp2))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText2))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText3) = "Button3" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp3))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText3))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText4) = "Button4" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp4))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText4))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText5) = "Button5" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp5))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText5))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText6) = "Button6" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp6))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText6))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText7) = "Button7" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp7))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText7))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Slot 8 follows the same rule. Its picture comes from setup3 and its caption from
            ' setup4.
            If Not Trim(BText8) = "Button8" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp8))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText8))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText9) = "Button9" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp9))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText9))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText10) = "Button10" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp10))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText10))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText11) = "Button11" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp11))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText11))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText12) = "Button12" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp12))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText12))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText13) = "Button13" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp13))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText13))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText14) = "Button14" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp14))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText14))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText15) = "Button15" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp15))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText15))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText16) = "Button16" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp16))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText16))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' From slot 17 onward the picture comes from setup5, not setup3. The caption still
            ' comes from setup4.
            If Not Trim(BText17) = "Button17" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp17))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText17))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Slots 18 to 24 follow the identical pattern. Their placeholders run from "Button18"
            ' to "Button24".
            If Not Trim(BText18) = "Button18" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp18))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText18))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText19) = "Button19" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp19))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText19))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText20) = "Button20" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp20))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText20))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText21) = "Button21" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp21))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText21))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText22) = "Button22" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp22))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText22))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            If Not Trim(BText23) = "Button23" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp23))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText23))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If
            ' Slot 24 is the last slot on a joined page. ButtonCount now holds the total of both
            ' layout passes.
            If Not Trim(BText24) = "Button24" Then

                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn1)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp24))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(BText24))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(Menu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonCount + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                ButtonCount += 1
            End If


        End While
        ' Closed before the next sub-menu reader is opened.
        rd2.Close()

        ' ButtonCount includes the buttons from both layout passes, so this runs when either pass
        ' copied at least one button.
        If ButtonCount > 0 Then
            'insert 8 buttons previously stored in dbtables.SubMenuButtons to dbtables.QuickSubMenuButtons
            Dim cmd8 As New SQLite.SQLiteCommand("SELECT * FROM SubMenuButtons ORDER BY IdentityColumn", cn1)
            ' Reads SubMenuButtons in IdentityColumn order, the same way MainSubMenuButtons was
            ' read.
            Dim rd4 As SQLite.SQLiteDataReader = cmd8.ExecuteReader
            ' Resetting to 0 makes this pass's names start again at ButtonOrder 1, so they reuse
            ' the numbers already given to the MainSubMenuButtons names.
            CurrentButtonCount = 0
            While rd4.Read
                Dim BText1 As String = rd4.Item("button1").ToString
                Dim BText2 As String = rd4.Item("button2").ToString
                Dim BText3 As String = rd4.Item("button3").ToString
                Dim BText4 As String = rd4.Item("button4").ToString
                Dim BText5 As String = rd4.Item("button5").ToString
                Dim BText6 As String = rd4.Item("button6").ToString
                Dim BText7 As String = rd4.Item("button7").ToString
                Dim BText8 As String = rd4.Item("button8").ToString
                ' Same rule as in the first sub-menu pass. If that pass cleared Includes1 and no
                ' joined page belonged to "Sub Menu 1", that placeholder is skipped. Both
                ' branches insert button1.
                If Trim(BText1) = "Sub Menu 1" And Includes1 = True Then
                    Includes1 = False

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                ElseIf Not Trim(BText1) = "Sub Menu 1" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText1))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                ' Slots 2 to 8 again skip their "Sub Menu N" placeholders.
                If Not Trim(BText2) = "Sub Menu 2" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText2))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText3) = "Sub Menu 3" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText3))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText4) = "Sub Menu 4" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText4))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText5) = "Sub Menu 5" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText5))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText6) = "Sub Menu 6" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText6))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText7) = "Sub Menu 7" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText7))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
                If Not Trim(BText8) = "Sub Menu 8" Then

                    cmd4 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn1)
                    cmd4.Parameters.AddWithValue("@ButtonName", Trim(BText8))
                    cmd4.Parameters.AddWithValue("@ButtonOrder", CurrentButtonCount + 1)
                    Try
                        cmd4.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    CurrentButtonCount += 1
                End If
            End While
            ' Closed before the Markup work begins. Both sub-menu passes are finished at this
            ' point.
            rd4.Close()

        End If


        'Setup Markup Table
        ' add the fields KitchenPrinter, BarPrinter and ReceiptPrinter
        cmd = New SQLite.SQLiteCommand("ALTER TABLE Markup RENAME TO MarkupOld", cn1)

        ' The rename built just above, and the commands from here on, are only prepared at this
        ' point. They run later in a fixed order: rename, create, copy, drop, then the printer
        ' updates. The three printer columns hold booleans and default to '0' for any row that is
        ' not updated. Class stays the primary key.
        cmd2 = New SQLite.SQLiteCommand("CREATE TABLE Markup (Class text NOT NULL DEFAULT none, " &
                                            "Tax real NOT NULL DEFAULT 0, Tax2 real NOT NULL DEFAULT 0, " &
                                            "KitchenPrinter logical NOT NULL DEFAULT '0', " &
                                            "BarPrinter logical NOT NULL DEFAULT '0', ReceiptPrinter logical NOT NULL DEFAULT '0', " &
                                            "PRIMARY KEY('Class'))", cn1)
        ' create new tax and tax2 data only - printer settings are new
        cmd3 = New SQLite.SQLiteCommand("INSERT INTO Markup (Class, Tax, Tax2) SELECT Class, Tax, Tax2 FROM MarkupOld", cn1)
        ' get rid of old table, except for tax and tax2
        cmd4 = New SQLite.SQLiteCommand("DROP TABLE MarkupOld", cn1)

        'read the setup to move the existing printer choices to the new Markup table
        Call OpenSetup()
        ' Runs the query held in SqlCommandString, which is read right after OpenSetup returns.
        ' Its first row must expose ReceiptPrinter, KitchenPrinter and BarPrinter, or Item throws.
        ' There is no Try around this.
        cmd5 = New SQLite.SQLiteCommand(SqlCommandString, cn1)
        rd2 = cmd5.ExecuteReader
        ' All three flags start False and stay False when the query returns no rows.
        Dim ReceiptPrinterIsValid As Boolean
        Dim KitchenPrinterIsValid As Boolean
        Dim BarPrinterIsValid As Boolean
        While rd2.Read
            ' A printer counts as set when its stored value parses as a number. Example: "3" gives
            ' True, while "none" or an empty cell gives False.
            If IsNumeric(rd2.Item("ReceiptPrinter").ToString) Then
                ReceiptPrinterIsValid = True
            End If
            If IsNumeric(rd2.Item("KitchenPrinter").ToString) Then
                KitchenPrinterIsValid = True
            End If
            If IsNumeric(rd2.Item("BarPrinter").ToString) Then
                BarPrinterIsValid = True
            End If
            ' Only the first row is examined, because Exit While leaves the loop after it.
            Exit While
        End While
        rd2.Close()

        ' The UPDATE has no WHERE, so every tax class copied into Markup gets the same three
        ' flags.
        cmd6 = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, " &
                                        "BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter", cn1)
        cmd6.Parameters.AddWithValue("@KitchenPrinter", KitchenPrinterIsValid)
        cmd6.Parameters.AddWithValue("@BarPrinter", BarPrinterIsValid)
        cmd6.Parameters.AddWithValue("@ReceiptPrinter", ReceiptPrinterIsValid)
        'set TIP and Service charge kitchen and bar printing to false
        Dim cmd9 As SQLite.SQLiteCommand = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, " &
                                                        "BarPrinter = @BarPrinter WHERE upper(Class) = @Class1 or " &
                                                        "upper(Class) = @Class2", cn1)
        ' These parameters force kitchen and bar printing off for the two classes matched below.
        ' ReceiptPrinter keeps the value that cmd6 set.
        cmd9.Parameters.AddWithValue("@KitchenPrinter", False)
        cmd9.Parameters.AddWithValue("@BarPrinter", False)
        ' Comparing upper(Class) with upper-case constants makes the match ignore case. "Tip",
        ' "tip" and "TIP" all match, and "Service Charge" is compared as "SERVICE CHARGE".
        cmd9.Parameters.AddWithValue("@Class1", UCase("Service Charge"))
        cmd9.Parameters.AddWithValue("@Class2", "TIP")
        Dim MarkupCopied As Boolean

        Try
            ' The rename frees the name Markup for the new table. If Markup does not exist, the
            ' rename fails silently, the create then makes an empty table, and the copy finds no
            ' MarkupOld to read.
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Fails silently if the rename did not happen, because a table named Markup still
            ' exists. In that case the updates below act on the old table.
            cmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Copies Class, Tax and Tax2 only, so the printer columns take their defaults until
            ' cmd6 runs. Under SQLite's default conflict handling, a repeated Class would abort
            ' the whole INSERT…SELECT.
            cmd3.ExecuteNonQuery()
            MarkupCopied = True
        Catch ex As Exception

        End Try
        Try
            ' Dropping only after the copy keeps the tax data. Running the drop earlier would lose
            ' it.
            If MarkupCopied Then cmd4.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Executes the setup command once more, this time as a non-query. Any error is
            ' discarded.
            cmd5.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Sets all three flags on every Markup row from the first-row readings above.
            cmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Must run after cmd6. Otherwise cmd6's blanket update would switch kitchen and bar
            ' printing back on for the Service Charge and TIP classes.
            cmd9.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        'remove possible duplicates from QuickButtons and QuickSubMenuButtons
        cmd = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE " &
                              "IdentityColumn NOT in (SELECT MAX(IdentityColumn) " &
                              "FROM QuickButtons GROUP BY ButtonName,SubMenu)", cn1)

        ' Both deletes keep one row per group: the row with the highest IdentityColumn.
        ' AUTOINCREMENT gives later inserts higher ids, so the copy inserted last survives.
        ' QuickButtons groups by ButtonName and SubMenu, so the same caption under two menus keeps
        ' both rows. Example: "Burger" under Sub Menu 1 stored as ids 4 and 27 keeps id 27.
        ' QuickSubMenuButtons groups by ButtonName alone. Surviving rows keep their ButtonOrder,
        ' so gaps can remain.
        cmd2 = New SQLite.SQLiteCommand("DELETE FROM QuickSubMenuButtons WHERE " &
                              "IdentityColumn NOT in (SELECT MAX(IdentityColumn) " &
                              "FROM QuickSubMenuButtons GROUP BY ButtonName)", cn1)
        Try
            ' Removes the QuickButtons duplicates. If this fails, repeated buttons stay in the
            ' table.
            cmd.ExecuteNonQuery()
        Catch ex As Exception

        End Try
        Try
            ' Removes the QuickSubMenuButtons duplicates by name. This includes repeats between
            ' the two sub-menu passes, which also overlap in ButtonOrder.
            cmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' All work on cn1 ends here. Every statement has already committed on its own by the time
        ' the refresh calls run.
        cn1.Close()
        ' Called only after the connection is closed and every migration step has either finished
        ' or been skipped.
        RefreshSubMenuButtons()
        RefreshModifiers()
    End Sub


End Class
