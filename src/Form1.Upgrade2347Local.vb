Partial Friend Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Upgrades the local rm.db3 database in a fixed order on one connection. It creates the two
    ''' quick-button tables, stamps the version and recreates SalesGrid. It copies button layouts
    ''' from setup2 and from the joined setup3/setup4/setup5 into QuickButtons, and sub-menu labels
    ''' into QuickSubMenuButtons. Then it rebuilds Markup with printer flags, deletes duplicate
    ''' buttons, and calls the two refresh routines after closing the connection. Every statement
    ''' sits in its own empty Try, so a failing step is skipped silently and later steps still run.
    ''' There is no transaction, so each statement commits on its own.
    ''' </summary>
    Private Sub ExecuteUpgradeDB2347Local()
        ' These printer flags come from the first row of the setup query further down. Each starts
        ' False and turns True only when that row's column text is numeric. Together they become
        ' the routing values written into every rebuilt Markup row.
        Dim BarPrinter As Boolean
        ' The picture locals are not numbered like the columns they receive. Bp3 holds column Bp1,
        ' Bp9 holds Bp2, Bp10 holds Bp3 and so on, while Bp18 to Bp24 match their columns. What
        ' matters is that each insert pairs label ButtonN with the picture from column BpN of the
        ' same row, so keep that pairing if an assignment changes.
        Dim Bp1, Bp2, Bp3, Bp4, Bp5, Bp6, Bp7, Bp8, Bp9, Bp10, Bp11, Bp12, Bp13, Bp14, Bp15, Bp16, Bp17, Bp18, Bp19, Bp20 As String
        Dim Bp21, Bp22, Bp23, Bp24 As String
        ' Button1 to Button17 are filled from setup2 in the first pass and filled again from
        ' setup4 in the second. Button18 to Button24 are used only in the second pass, because
        ' setup2 has seventeen slots.
        Dim Button1, Button2, Button3, Button4, Button5, Button6, Button7, Button8, Button9, Button10, Button11, Button12 As String
        Dim Button13, Button14, Button15, Button16, Button17, Button18, Button19, Button20, Button21, Button22, Button23, Button24 As String
        ' Connection to rm.db3 in the application's startup folder. It is opened once and shared
        ' by every command and reader below. Inserts run on it while a reader on the same
        ' connection is still open.
        Dim cn As New SQLite.SQLiteConnection("Data Source=" & Application.StartupPath & "\rm.db3;Password=rm321")
        Dim dr, dr2, dr3, dr4 As SQLite.SQLiteDataReader
        ' a8 turns True when a layout row belongs to the menu "Sub Menu 1". It is cleared the
        ' first time a sub-menu row whose first label is "Sub Menu 1" is copied. A first label
        ' still reading "Sub Menu 1" is copied only while a8 is True.
        Dim KitchenPrinter, a8 As Boolean
        Dim Menu1 As String
        ' counter is the running ButtonOrder for QuickButtons and is not reset between the setup2
        ' pass and the setup3/4/5 pass, so numbering continues: if the first pass inserts 5
        ' buttons, the second starts at 6. It also gates both sub-menu copies. It is reset to 0
        ' before the second sub-menu copy, where it then numbers QuickSubMenuButtons.
        Dim counter As Integer = 0
        Dim ReceiptPrinter1 As Boolean
        ' QuickButtons holds one row per used button slot: picture, label, owning menu and display
        ' order. IdentityColumn is AUTOINCREMENT, so later inserts always get larger ids. The
        ' duplicate cleanup at the end relies on this to keep the most recent copy of a button.
        Dim CMD2 As New SQLite.SQLiteCommand("CREATE TABLE QuickButtons (ButtonPicture text NOT NULL DEFAULT none, ButtonName text NOT NULL DEFAULT none, SubMenu text NOT NULL DEFAULT none, ButtonOrder integer NULL DEFAULT 0, IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL)", cn)
        ' QuickSubMenuButtons keeps only a label and an order number, with no column tying a label
        ' to a menu row.
        Dim CMD9 As New SQLite.SQLiteCommand("CREATE TABLE QuickSubMenuButtons (ButtonName text NOT NULL DEFAULT none, ButtonOrder integer NULL DEFAULT 0, IdentityColumn INTEGER PRIMARY KEY AUTOINCREMENT NOT NULL)", cn)
        Dim CMD3 As SQLite.SQLiteCommand
        Dim CMD5 As SQLite.SQLiteCommand
        Dim CMD4 As SQLite.SQLiteCommand
        Dim CMD6 As SQLite.SQLiteCommand
        ' SalesGrid is dropped and created again rather than altered, so any rows it held are
        ' lost; the new layout adds the PrintTo text column. If the drop fails, for example when
        ' the table is absent, the create still runs.
        Dim CMD8 As New SQLite.SQLiteCommand("DROP TABLE SalesGrid", cn)
        ' ItemNo is an integer primary key, so it numbers the grid rows. The default of every
        ' other column applies when a later insert leaves it out.
        Dim CMD10 As New SQLite.SQLiteCommand("CREATE TABLE SalesGrid (ItemNo integer primary key NOT NULL DEFAULT '0', Description text NULL DEFAULT 'none', ItemID text NULL DEFAULT 'none', Qty real NOT NULL DEFAULT '0', price real NOT NULL DEFAULT '0', tax real NOT NULL DEFAULT '0', tax2 real NOT NULL DEFAULT '0', Supply real NOT NULL DEFAULT '0', PrintTo text NULL DEFAULT '')", cn)

        ' The version stamp is prepared here and executed right after the two CREATE statements,
        ' before any data is copied. Setup.dbver therefore reads 2.347 even if later steps fail.
        ' The UPDATE has no WHERE clause, so it stamps every Setup row.
        CMD3 = New SQLite.SQLiteCommand("UPDATE Setup SET dbver = @dbver", cn)
        CMD3.Parameters.AddWithValue("@dbver", "2.347")

        ' Opened only now; the command objects above were built but not yet run.
        cn.Open()

        Try
            ' This throws if QuickButtons already exists. The empty Catch lets the method go on
            ' appending rows to the existing table, and the duplicate cleanup at the end then
            ' thins those out.
            CMD2.ExecuteNonQuery()
        Catch ex As Exception
        End Try
        Try
            ' Same behaviour as above for QuickSubMenuButtons: an existing table is kept and new
            ' labels are appended to it.
            CMD9.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            CMD3.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            ' Runs before the create at the next step, because both statements use the name
            ' SalesGrid.
            CMD8.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            CMD10.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' setup2 holds one row per menu page, with seventeen label columns and matching picture
        ' columns. Ordering by Menu then Page fixes the ButtonOrder numbers, so all pages of one
        ' menu are numbered before the next menu.
        CMD4 = New SQLite.SQLiteCommand("SELECT * FROM setup2 ORDER BY Menu, Page", cn)
        dr = CMD4.ExecuteReader
        Do While dr.Read()

            ' Column Bp1 goes into Bp3, so Button1's picture is read from the local Bp3 below.
            Bp3 = dr.Item("Bp1").ToString
            Button1 = dr.Item("Button1").ToString
            ' Menu1 is read once per row and becomes the SubMenu of every button inserted from
            ' that row.
            Menu1 = dr.Item("Menu").ToString

            Bp9 = dr.Item("Bp2").ToString
            Button2 = dr.Item("Button2").ToString
            Bp10 = dr.Item("Bp3").ToString
            Button3 = dr.Item("Button3").ToString
            Bp11 = dr.Item("Bp4").ToString
            Button4 = dr.Item("Button4").ToString
            Bp12 = dr.Item("Bp5").ToString
            Button5 = dr.Item("Button5").ToString
            Bp13 = dr.Item("Bp6").ToString
            Button6 = dr.Item("Button6").ToString
            Bp14 = dr.Item("Bp7").ToString
            Button7 = dr.Item("Button7").ToString
            Bp15 = dr.Item("Bp8").ToString
            Button8 = dr.Item("Button8").ToString
            Bp16 = dr.Item("Bp9").ToString
            Button9 = dr.Item("Button9").ToString
            Bp4 = dr.Item("Bp10").ToString
            Button10 = dr.Item("Button10").ToString
            Bp5 = dr.Item("Bp11").ToString
            Button11 = dr.Item("Button11").ToString
            Bp6 = dr.Item("Bp12").ToString
            Button12 = dr.Item("Button12").ToString
            Bp7 = dr.Item("Bp13").ToString
            Button13 = dr.Item("Button13").ToString
            Bp8 = dr.Item("Bp14").ToString
            Button14 = dr.Item("Button14").ToString
            Bp17 = dr.Item("Bp15").ToString
            Button15 = dr.Item("Button15").ToString
            Bp1 = dr.Item("Bp16").ToString
            Button16 = dr.Item("Button16").ToString
            Bp2 = dr.Item("Bp17").ToString
            Button17 = dr.Item("Button17").ToString

            ' The comparison uses the untrimmed value, unlike the SubMenu, which is stored
            ' trimmed. A padded "Sub Menu 1 " therefore does not set the flag. Once set, nothing
            ' in this pass clears it.
            If Menu1 = "Sub Menu 1" Then a8 = True
            ' A slot that still holds its own default label counts as unused and is skipped
            ' without using an order number. Example: counter = 0, Button1 = "Burger", Button2 =
            ' "Button2", Button3 = "Fries" gives Burger order 1, skips slot 2, and gives Fries
            ' order 2. Trim makes " Button1 " count as unused too. An empty label is inserted.
            If Trim(Button1) <> "Button1" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp3))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button1))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                ' The order is counter + 1, and counter is raised only after the Try. A failed
                ' insert still uses up its number and leaves a gap in the sequence.
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If


            ' Button2 pairs with Bp9, which holds column Bp2 of this row.
            If Trim(Button2) <> "Button2" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp9))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button2))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button3) <> "Button3" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp10))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button3))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button4) <> "Button4" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp11))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button4))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button5) <> "Button5" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp12))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button5))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button6) <> "Button6" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp13))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button6))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button7) <> "Button7" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp14))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button7))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button8) <> "Button8" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp15))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button8))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button9) <> "Button9" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp16))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button9))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            ' Button10 to Button14 pair with Bp4 to Bp8, which hold columns Bp10 to Bp14. Button15
            ' pairs with Bp17 (column Bp15), Button16 with Bp1 (column Bp16) and Button17 with Bp2
            ' (column Bp17).
            If Trim(Button10) <> "Button10" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp4))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button10))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button11) <> "Button11" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp5))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button11))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button12) <> "Button12" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp6))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button12))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button13) <> "Button13" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp7))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button13))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button14) <> "Button14" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp8))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button14))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button15) <> "Button15" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp17))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button15))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button16) <> "Button16" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp1))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button16))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button17) <> "Button17" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp2))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button17))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

        Loop
        ' Closed before the sub-menu reader opens. The local dr is later given a new reader for
        ' the setup query.
        dr.Close()

        ' The main sub-menu labels are copied only when the setup2 pass inserted at least one
        ' button. A database with no used setup2 slots gets no rows from MainSubMenuButtons.
        If counter > 0 Then
            ' Rows are read in IdentityColumn order, which sets the order numbers. Each row
            ' contributes up to eight labels.
            CMD5 = New SQLite.SQLiteCommand("SELECT * FROM MainSubMenuButtons ORDER BY IdentityColumn", cn)
            dr2 = CMD5.ExecuteReader
            Dim But1, But2, But3, But4, But5, But6, But7, But8 As String
            ' counter2 starts at 0, the default for an Integer local, and numbers these labels
            ' from 1 independently of counter.
            Dim counter2 As Integer

            Do While dr2.Read()

                But1 = dr2.Item("button1").ToString
                But2 = dr2.Item("button2").ToString
                But3 = dr2.Item("button3").ToString
                But4 = dr2.Item("button4").ToString
                But5 = dr2.Item("button5").ToString
                But6 = dr2.Item("button6").ToString
                But7 = dr2.Item("button7").ToString
                But8 = dr2.Item("button8").ToString


                ' The first label is inserted by either branch. A first label still reading
                ' "Sub Menu 1" is copied only while a8 is True; the first branch clears a8, so
                ' later rows starting with "Sub Menu 1" are skipped.
                If Trim(But1) = "Sub Menu 1" And a8 = True Then
                    a8 = False
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But1))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                ElseIf Trim(But1) <> "Sub Menu 1" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But1))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                ' Labels 2 to 8 are skipped while they still equal their default "Sub Menu N"
                ' text. Example: with counter2 = 0, a row "Drinks", "Sub Menu 2", "Desserts" with
                ' the rest at their defaults gives Drinks order 1 and Desserts order 2.
                If Trim(But2) <> "Sub Menu 2" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But2))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But3) <> "Sub Menu 3" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But3))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But4) <> "Sub Menu 4" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But4))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But5) <> "Sub Menu 5" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But5))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But6) <> "Sub Menu 6" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But6))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But7) <> "Sub Menu 7" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But7))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

                If Trim(But8) <> "Sub Menu 8" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But8))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter2 + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter2 = counter2 + 1
                End If

            Loop
            ' Closed before the second layout reader is opened on the same connection.
            dr2.Close()
        End If

        ' The second layout is spread across three tables joined on both menu and page. setup3
        ' supplies pictures 1 to 16 plus the menu and page, setup5 supplies pictures 17 to 24, and
        ' setup4 supplies the twenty-four labels. A page missing from any of the three produces no
        ' row, so its buttons are not copied. Rows are ordered by menu then page, as in the first
        ' pass.
        CMD4 = New SQLite.SQLiteCommand("SELECT setup3.Bp1 as Bp1,setup3.Bp2 as Bp2,setup3.Bp3 as Bp3,setup3.Bp4 as Bp4,setup3.Bp5 as Bp5,setup3.Bp6 as Bp6,setup3.Bp7 as Bp7, setup3.Bp8 as Bp8,setup3.Bp9 as Bp9,setup3.Bp10 as Bp10,setup3.Bp11 as Bp11,setup3.Bp12 as Bp12,setup3.Bp13 as Bp13,setup3.Bp14 as Bp14, setup3.Bp15 as Bp15,setup3.Bp16 as Bp16,setup5.Bp17 as Bp17,setup5.Bp18 as Bp18,setup5.Bp19 as Bp19,setup5.Bp20 as Bp20,setup5.Bp21 as Bp21, setup5.Bp22 as Bp22,setup5.Bp23 as Bp23,setup5.Bp24 as Bp24,Setup4.Button1 as Button1,Setup4.Button2 as Button2,Setup4.Button3 as Button3, Setup4.Button4 as Button4,Setup4.Button5 as Button5,Setup4.Button6 as Button6,Setup4.Button7 as Button7,Setup4.Button8 as Button8, Setup4.Button9 as Button9,Setup4.Button10 as Button10,Setup4.Button11 as Button11,Setup4.Button12 as Button12,Setup4.Button13 as Button13, Setup4.Button14 as Button14,Setup4.Button15 as Button15,Setup4.Button16 as Button16,Setup4.Button17 as Button17,Setup4.Button18 as Button18, Setup4.Button19 as Button19,Setup4.Button20 as Button20,Setup4.Button21 as Button21,Setup4.Button22 as Button22,Setup4.Button23 as Button23, Setup4.Button24 as Button24,Setup3.Menu as Menu1, Setup3.Page as Page1 FROM setup3, setup4, setup5 WHERE setup3.menu=setup4.menu and setup3.menu=setup5.menu and setup3.page=setup4.page and setup3.page=setup5.page ORDER BY Menu1, Page1", cn)
        dr3 = CMD4.ExecuteReader
        Do While dr3.Read()

            Bp3 = dr3.Item("Bp1").ToString
            Button1 = dr3.Item("Button1").ToString
            ' The menu comes back under the alias Menu1, not Menu as in setup2.
            Menu1 = dr3.Item("Menu1").ToString

            Bp9 = dr3.Item("Bp2").ToString
            Button2 = dr3.Item("Button2").ToString
            Bp10 = dr3.Item("Bp3").ToString
            Button3 = dr3.Item("Button3").ToString
            Bp11 = dr3.Item("Bp4").ToString
            Button4 = dr3.Item("Button4").ToString
            Bp12 = dr3.Item("Bp5").ToString
            Button5 = dr3.Item("Button5").ToString
            Bp13 = dr3.Item("Bp6").ToString
            Button6 = dr3.Item("Button6").ToString
            Bp14 = dr3.Item("Bp7").ToString
            Button7 = dr3.Item("Button7").ToString
            Bp15 = dr3.Item("Bp8").ToString
            Button8 = dr3.Item("Button8").ToString
            Bp16 = dr3.Item("Bp9").ToString
            Button9 = dr3.Item("Button9").ToString
            Bp4 = dr3.Item("Bp10").ToString
            Button10 = dr3.Item("Button10").ToString
            Bp5 = dr3.Item("Bp11").ToString
            Button11 = dr3.Item("Button11").ToString
            Bp6 = dr3.Item("Bp12").ToString
            Button12 = dr3.Item("Button12").ToString
            Bp7 = dr3.Item("Bp13").ToString
            Button13 = dr3.Item("Button13").ToString
            Bp8 = dr3.Item("Bp14").ToString
            Button14 = dr3.Item("Button14").ToString
            Bp17 = dr3.Item("Bp15").ToString
            Button15 = dr3.Item("Button15").ToString
            Bp1 = dr3.Item("Bp16").ToString
            Button16 = dr3.Item("Button16").ToString
            Bp2 = dr3.Item("Bp17").ToString
            Button17 = dr3.Item("Button17").ToString

            ' Slots 18 to 24 exist only in this layout, and their picture locals match their
            ' column numbers.
            Bp18 = dr3.Item("bp18").ToString
            Button18 = dr3.Item("button18").ToString
            Bp19 = dr3.Item("bp19").ToString
            Button19 = dr3.Item("button19").ToString
            Bp20 = dr3.Item("bp20").ToString
            Button20 = dr3.Item("button20").ToString
            Bp21 = dr3.Item("bp21").ToString
            Button21 = dr3.Item("button21").ToString
            Bp22 = dr3.Item("bp22").ToString
            Button22 = dr3.Item("button22").ToString
            Bp23 = dr3.Item("bp23").ToString
            Button23 = dr3.Item("button23").ToString
            Bp24 = dr3.Item("bp24").ToString
            Button24 = dr3.Item("button24").ToString

            ' This can set a8 again after the first sub-menu copy has cleared it. The second
            ' sub-menu copy can then take its first branch once more.
            If Menu1 = "Sub Menu 1" Then a8 = True
            ' counter continues from the first pass, so these buttons are numbered after every
            ' setup2 button. Example: with 12 buttons from setup2, a used Button1 on the first
            ' page here gets order 13. The same label and menu may now exist twice, and the
            ' cleanup near the end keeps only this later copy.
            If Trim(Button1) <> "Button1" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp3))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button1))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If


            If Trim(Button2) <> "Button2" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp9))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button2))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button3) <> "Button3" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp10))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button3))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button4) <> "Button4" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp11))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button4))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button5) <> "Button5" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp12))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button5))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button6) <> "Button6" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp13))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button6))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button7) <> "Button7" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp14))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button7))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button8) <> "Button8" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp15))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button8))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button9) <> "Button9" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp16))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button9))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button10) <> "Button10" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp4))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button10))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button11) <> "Button11" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp5))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button11))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button12) <> "Button12" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp6))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button12))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button13) <> "Button13" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp7))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button13))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button14) <> "Button14" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp8))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button14))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button15) <> "Button15" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp17))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button15))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button16) <> "Button16" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp1))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button16))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button17) <> "Button17" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp2))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button17))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            ' Button18 to Button24 follow the same rule: each is skipped while it equals its own
            ' default label, and each pairs with Bp18 to Bp24.
            If Trim(Button18) <> "Button18" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp18))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button18))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button19) <> "Button19" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp19))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button19))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button20) <> "Button20" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp20))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button20))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button21) <> "Button21" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp21))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button21))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button22) <> "Button22" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp22))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button22))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button23) <> "Button23" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp23))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button23))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

            If Trim(Button24) <> "Button24" Then
                CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                CMD3.Parameters.AddWithValue("@ButtonPicture", Trim(Bp24))
                CMD3.Parameters.AddWithValue("@ButtonName", Trim(Button24))
                CMD3.Parameters.AddWithValue("@SubMenu", Trim(Menu1))
                CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                Try
                    CMD3.ExecuteNonQuery()
                Catch ex As Exception

                End Try
                counter = counter + 1
            End If

        Loop
        dr3.Close()
        ' counter now counts inserts from both passes, so this copy runs if either pass inserted
        ' anything.
        If counter > 0 Then
            Dim But1, But2, But3, But4, But5, But6, But7, But8 As String
            ' SubMenuButtons has the same eight-label shape as MainSubMenuButtons and is read in
            ' IdentityColumn order.
            CMD4 = New SQLite.SQLiteCommand("SELECT * FROM SubMenuButtons ORDER BY IdentityColumn", cn)
            dr4 = CMD4.ExecuteReader
            ' From here counter numbers QuickSubMenuButtons, since the QuickButtons numbering is
            ' finished. These labels start again at order 1, so their numbers overlap those given
            ' to labels from MainSubMenuButtons.
            counter = 0

            Do While dr4.Read()
                But1 = dr4.Item("button1").ToString
                But2 = dr4.Item("button2").ToString
                But3 = dr4.Item("button3").ToString
                But4 = dr4.Item("button4").ToString
                But5 = dr4.Item("button5").ToString
                But6 = dr4.Item("button6").ToString
                But7 = dr4.Item("button7").ToString
                But8 = dr4.Item("button8").ToString

                ' a8 is True here only if a layout row was on "Sub Menu 1" and the first sub-menu
                ' copy did not clear it afterwards. As above, a first label still reading
                ' "Sub Menu 1" is skipped while a8 is False.
                If Trim(But1) = "Sub Menu 1" And a8 = True Then
                    a8 = False
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But1))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                ElseIf Trim(But1) <> "Sub Menu 1" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But1))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                ' Labels 2 to 8 use the same default-text filter as in the main sub-menu copy.
                If Trim(But2) <> "Sub Menu 2" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But2))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But3) <> "Sub Menu 3" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But3))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But4) <> "Sub Menu 4" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But4))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But5) <> "Sub Menu 5" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But5))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But6) <> "Sub Menu 6" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But6))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But7) <> "Sub Menu 7" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But7))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

                If Trim(But8) <> "Sub Menu 8" Then
                    CMD3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    CMD3.Parameters.AddWithValue("@ButtonName", Trim(But8))
                    CMD3.Parameters.AddWithValue("@ButtonOrder", counter + 1)
                    Try
                        CMD3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try
                    counter = counter + 1
                End If

            Loop
            dr4.Close()
        End If

        ' The Markup rebuild is prepared as four commands but executed later, after the printer
        ' flags are read. The sequence is: rename the old table, create the new one, copy Class,
        ' Tax and Tax2, drop the old one. The rename must come before the create because both use
        ' the name Markup, and the copy must come before the drop.
        CMD2 = New SQLite.SQLiteCommand("ALTER TABLE Markup RENAME TO MarkupOld", cn)
        ' The new layout adds three printer flags that default to 0 and makes Class the primary
        ' key. If MarkupOld holds the same Class twice, the INSERT ... SELECT fails as one
        ' statement and its error is swallowed. The DROP below is then skipped, so MarkupOld is kept.
        CMD9 = New SQLite.SQLiteCommand("CREATE TABLE Markup (Class text NOT NULL DEFAULT none, Tax real NOT NULL DEFAULT 0, Tax2 real NOT NULL DEFAULT 0, KitchenPrinter logical NOT NULL DEFAULT '0', BarPrinter logical NOT NULL DEFAULT '0', ReceiptPrinter logical NOT NULL DEFAULT '0', PRIMARY KEY('Class'))", cn)
        CMD3 = New SQLite.SQLiteCommand("INSERT INTO Markup (Class, Tax, Tax2) SELECT Class, Tax, Tax2 FROM MarkupOld", cn)
        CMD5 = New SQLite.SQLiteCommand("DROP TABLE MarkupOld", cn)

        ' SqlCommandString is read right after OpenSetup, so the setup query used here depends on
        ' that call running first.
        OpenSetup()
        CMD4 = New SQLite.SQLiteCommand(SqlCommandString, cn)
        dr = CMD4.ExecuteReader
        Do While dr.Read()

            ' A column counts as set when its text is numeric. "1" and "0" both make the flag
            ' True, while NULL or empty text leaves it False.
            If IsNumeric(dr.Item("ReceiptPrinter").ToString) Then ReceiptPrinter1 = True
            If IsNumeric(dr.Item("KitchenPrinter").ToString) Then KitchenPrinter = True
            If IsNumeric(dr.Item("BarPrinter").ToString) Then BarPrinter = True
            ' Leaves after the first row, so any further rows from the setup query are ignored.
            Exit Do
        Loop
        dr.Close()


        ' There is no WHERE clause, so every copied Markup row gets the same three flags. It is
        ' executed after the copy, once those rows exist.
        CMD6 = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter", cn)
        CMD6.Parameters.AddWithValue("@KitchenPrinter", KitchenPrinter)
        CMD6.Parameters.AddWithValue("@BarPrinter", BarPrinter)
        CMD6.Parameters.AddWithValue("@ReceiptPrinter", ReceiptPrinter1)

        ' Runs after the blanket update, so these two classes end with kitchen and bar routing
        ' off. Their receipt flag keeps the value set above. Because the stored class is
        ' upper-cased, "Tip", "tip" and "TIP" all match, and "Service charge" matches "SERVICE
        ' CHARGE".
        CMD8 = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter WHERE upper(Class) = @Class1 or upper(Class) = @Class2", cn)
        CMD8.Parameters.AddWithValue("@KitchenPrinter", False)
        CMD8.Parameters.AddWithValue("@BarPrinter", False)
        ' UCase yields "SERVICE CHARGE" to match the upper-cased column; the second class is
        ' passed already in upper case.
        CMD8.Parameters.AddWithValue("@Class1", UCase("Service Charge"))
        CMD8.Parameters.AddWithValue("@Class2", "TIP")

        Try
            ' Executes the rename first. If Markup exists but the rename fails, the create fails
            ' on the existing name and the copy finds no MarkupOld. Each error is swallowed and
            ' the method continues.
            CMD2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            CMD9.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Dim MarkupCopied As Boolean = False
        Try
            ' Copies only Class, Tax and Tax2. The three printer flags hold their default of 0
            ' until the update below sets them.
            CMD3.ExecuteNonQuery()
            MarkupCopied = True
        Catch ex As Exception

        End Try

        Try
            ' Drops the old table only when the copy above succeeded.
            If MarkupCopied Then CMD5.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            CMD4.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            ' The blanket flag update runs here, after the copy has filled the new Markup.
            CMD6.ExecuteNonQuery()
        Catch ex As Exception

        End Try


        Try
            ' The service charge and tip override runs last among the Markup statements, so its
            ' values win.
            CMD8.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Keeps one row per label-and-menu pair: the one with the highest IdentityColumn, which is
        ' the latest insert. Example: "Burger" on "Sub Menu 1" inserted as id 3 with order 3 from
        ' setup2 and as id 20 with order 20 from the second pass loses id 3 and keeps order 20.
        ' Survivors are not renumbered, so gaps remain.
        CMD2 = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE IdentityColumn NOT in (SELECT MAX(IdentityColumn) FROM QuickButtons GROUP BY ButtonName,SubMenu)", cn)
        ' Groups by label alone, so a label copied from both MainSubMenuButtons and SubMenuButtons
        ' keeps only its later row and that row's order number.
        CMD9 = New SQLite.SQLiteCommand("DELETE FROM QuickSubMenuButtons WHERE IdentityColumn NOT in (SELECT MAX(IdentityColumn) FROM QuickSubMenuButtons GROUP BY ButtonName)", cn)

        Try
            CMD2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            CMD9.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The connection is closed before the two refresh routines are called, so they run after
        ' every statement above has finished.
        cn.Close()
        RefreshSubMenuButtons()
        RefreshModifiers()
    End Sub

End Class
