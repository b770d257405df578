Partial Class Form23
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Moves the old screen layout into the new tables in one pass over a single connection. Setup2
    ''' rows, then the joined Setup3/Setup4/Setup5 pages, become QuickButtons rows. The
    ''' MainSubMenuButtons and SubMenuButtons captions become QuickSubMenuButtons rows. The Markup
    ''' table is then rebuilt with printer flags, duplicates are deleted, the button order is
    ''' renumbered from 1, and the main form is refreshed. Every step reads or writes through cn, so
    ''' the steps must run in this order on the open connection.
    ''' </summary>
    Private Sub UpgradeToNewButtons()

        Dim cn As New SQLite.SQLiteConnection("Data Source=" & dbpath & ";Password=rm321")

        ' dr is used twice: first for the Setup2 rows, then for the Setup3/4/5 join. dr9 serves
        ' the two sub-menu source tables, dr8 the single setup row read for printer flags, and dr7
        ' the renumbering pass. Each reader is closed before the next phase opens one of its own.
        Dim dr As SQLite.SQLiteDataReader
        Dim dr7 As SQLite.SQLiteDataReader
        Dim dr8 As SQLite.SQLiteDataReader
        Dim dr9 As SQLite.SQLiteDataReader


        ' ButtonOrderInt counts every QuickButtons insert attempt across both the Setup2 and the
        ' Setup3 pass, so the second pass continues the numbering. For example, 10 buttons from
        ' Setup2 make the first Setup3 button get ButtonOrder 11. The variable is later reset for
        ' the SubMenuButtons pass and again for the final renumbering.
        Dim ButtonOrderInt As Integer
        ' SubButtonOrderInt is never assigned before use, so it starts at the Integer default of
        ' 0. The first QuickSubMenuButtons row copied from MainSubMenuButtons therefore gets
        ' ButtonOrder 1.
        Dim SubButtonOrderInt As Integer

        ' GoAhead2 starts False. Any layout row whose Menu is exactly "Sub Menu 1" sets it True.
        ' The sub-menu passes then clear it once they meet a first-column caption of "Sub Menu 1".
        Dim GoAhead2 As Boolean

        Dim cmd11 As SQLite.SQLiteCommand

        Dim ReceiptPrinterTF As Boolean
        Dim BarPrinterTF As Boolean
        Dim KitchenPrinterTF As Boolean
        Dim MarkupCopied As Boolean

        ' cmd3 is reassigned for almost every statement: quick-button inserts, sub-menu inserts,
        ' the Markup rename, the duplicate delete and the renumbering update. Only its latest
        ' assignment matters at each ExecuteNonQuery.
        Dim cmd3 As SQLite.SQLiteCommand
        Dim cmd31 As SQLite.SQLiteCommand
        Dim cmd9 As SQLite.SQLiteCommand


        Dim cmd4 As New SQLite.SQLiteCommand("SELECT * FROM Setup2", cn)

        Dim cmd5 As New SQLite.SQLiteCommand("SELECT * FROM Setup2", cn)
        Dim cmd6 As New SQLite.SQLiteCommand("SELECT * FROM Setup2", cn)

        ' Setup2 rows are read ordered by Menu and then Page. The order in which buttons are
        ' numbered therefore follows menu name first, then page within that menu, then slot 1 to
        ' 17 within the page.
        Dim cmd7 As New SQLite.SQLiteCommand("SELECT * FROM setup2 ORDER BY Menu, Page", cn)

        ' The numbering starts here, and the first inserted button gets ButtonOrderInt + 1 = 1.
        ButtonOrderInt = 0

        ' bpN holds the picture value and buttonN the caption for slot N of the current layout
        ' row. The pair is passed together into a single QuickButtons row.
        Dim bp1 As String
        Dim bp2 As String
        Dim bp3 As String
        Dim bp4 As String
        Dim bp5 As String
        Dim bp6 As String
        Dim bp7 As String
        Dim bp8 As String
        Dim bp9 As String
        Dim bp10 As String
        Dim bp11 As String
        Dim bp12 As String
        Dim bp13 As String
        Dim bp14 As String
        Dim bp15 As String
        Dim bp16 As String
        Dim bp17 As String

        ' Slots 18 to 24 are filled only in the second pass. The Setup3/Setup5/Setup4 join
        ' supplies 24 slots, while Setup2 rows supply 17.
        Dim bp18 As String
        Dim bp19 As String
        Dim bp20 As String
        Dim bp21 As String
        Dim bp22 As String
        Dim bp23 As String
        Dim bp24 As String

        Dim button1 As String
        Dim button2 As String
        Dim button3 As String
        Dim button4 As String
        Dim button5 As String
        Dim button6 As String
        Dim button7 As String
        Dim button8 As String
        Dim button9 As String
        Dim button10 As String
        Dim button11 As String
        Dim button12 As String
        Dim button13 As String
        Dim button14 As String
        Dim button15 As String
        Dim button16 As String
        Dim button17 As String
        Dim button18 As String
        Dim button19 As String
        Dim button20 As String
        Dim button21 As String
        Dim button22 As String
        Dim button23 As String
        Dim button24 As String

        ' SubMenu holds the current row's Menu value. It is stored trimmed in every QuickButtons
        ' row from that row, and it is also the value tested against "Sub Menu 1" for GoAhead2.
        Dim SubMenu As String

        Dim cmd As SQLite.SQLiteCommand
        Dim cmd2 As SQLite.SQLiteCommand

        ' buttonNa holds the eight captions of one sub-menu row, from MainSubMenuButtons in the
        ' first sub-menu pass and from SubMenuButtons in the second.
        Dim button1a As String
        Dim button2a As String
        Dim button3a As String
        Dim button4a As String
        Dim button5a As String
        Dim button6a As String
        Dim button7a As String
        Dim button8a As String

        ' The connection must be open before any reader or command below runs. Every command was
        ' created on cn and relies on this single open connection.
        cn.Open()

        Try

        ' The reader stays open while the loop runs INSERT commands on the same connection, so the
        ' inserts are interleaved with reading Setup2.
        dr = cmd7.ExecuteReader


        ' Each Setup2 row is one page of up to 17 buttons. Every slot whose caption was changed
        ' from its default becomes one QuickButtons row carrying the page's Menu as SubMenu.
        Do While dr.Read

            ' ToString turns a database null into an empty string, so a null slot reaches the
            ' checks below as "". It is not equal to "Button1", so it is copied as an empty-named
            ' button.
            bp1 = dr.Item("Bp1").ToString
            button1 = dr.Item("Button1").ToString
            SubMenu = dr.Item("Menu").ToString

            bp2 = dr.Item("Bp2").ToString
            button2 = dr.Item("Button2").ToString

            bp3 = dr.Item("Bp3").ToString
            button3 = dr.Item("Button3").ToString

            bp4 = dr.Item("Bp4").ToString
            button4 = dr.Item("Button4").ToString

            bp5 = dr.Item("Bp5").ToString
            button5 = dr.Item("Button5").ToString

            bp6 = dr.Item("Bp6").ToString
            button6 = dr.Item("Button6").ToString

            bp7 = dr.Item("Bp7").ToString
            button7 = dr.Item("Button7").ToString

            bp8 = dr.Item("Bp8").ToString
            button8 = dr.Item("Button8").ToString

            bp9 = dr.Item("Bp9").ToString
            button9 = dr.Item("Button9").ToString

            bp10 = dr.Item("Bp10").ToString
            button10 = dr.Item("Button10").ToString


            bp11 = dr.Item("Bp11").ToString
            button11 = dr.Item("Button11").ToString

            bp12 = dr.Item("Bp12").ToString
            button12 = dr.Item("Button12").ToString

            bp13 = dr.Item("Bp13").ToString
            button13 = dr.Item("Button13").ToString

            bp14 = dr.Item("Bp14").ToString
            button14 = dr.Item("Button14").ToString

            bp15 = dr.Item("Bp15").ToString
            button15 = dr.Item("Button15").ToString

            bp16 = dr.Item("Bp16").ToString
            button16 = dr.Item("Button16").ToString

            bp17 = dr.Item("Bp17").ToString
            button17 = dr.Item("Button17").ToString

            ' Once any Setup2 row has Menu "Sub Menu 1", the flag stays True for the rest of this
            ' loop. Nothing here sets it back to False.
            If SubMenu = "Sub Menu 1" Then
                GoAhead2 = True
            End If

            ' A slot whose trimmed caption still equals its default label, such as "Button1" in
            ' slot 1, is skipped and does not advance the counter. The comparison is
            ' case-sensitive, so "button1" would be copied.
            If Trim(button1) <> "Button1" Then
                ' A fresh parameterised command is built for each slot, so parameters from the
                ' previous slot never carry over. Picture, name and SubMenu are stored trimmed.
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp1))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                ' ButtonOrder is the running count plus one. If 3 buttons have been inserted so
                ' far, this slot is stored with ButtonOrder 4.
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                ' Any insert error is swallowed, and the counter below still advances. A failed
                ' insert therefore leaves a gap in ButtonOrder, which the final renumbering pass
                ' closes.
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            ' Slots 2 to 17 repeat slot 1's steps with their own default label, so a page keeps
            ' its slot order in the sequence of ButtonOrder values.
            If Trim(button2) <> "Button2" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp2))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button2))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button3) <> "Button3" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp3))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button3))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button4) <> "Button4" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp4))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button4))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button5) <> "Button5" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp5))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button5))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button6) <> "Button6" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp6))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button6))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button7) <> "Button7" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp7))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button7))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button8) <> "Button8" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp8))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button8))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button9) <> "Button9" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp9))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button9))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button10) <> "Button10" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp10))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button10))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button11) <> "Button11" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp11))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button11))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button12) <> "Button12" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp12))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button12))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button13) <> "Button13" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp13))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button13))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button14) <> "Button14" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp14))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button14))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button15) <> "Button15" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp15))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button15))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button16) <> "Button16" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp16))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button16))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button17) <> "Button17" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp17))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button17))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

        Loop

        dr.Close()

        ' Sub-menu captions are copied only if at least one QuickButtons insert was attempted from
        ' Setup2. Because the counter advances even when an insert fails, a page with only failed
        ' inserts still lets this block run.
        If ButtonOrderInt > 0 Then
            ' MainSubMenuButtons rows are read in IdentityColumn order. Each row contributes up to
            ' eight sub-menu names, in column order, to QuickSubMenuButtons.
            cmd9 = New SQLite.SQLiteCommand("SELECT * FROM MainSubMenuButtons ORDER BY IdentityColumn", cn)
            dr9 = cmd9.ExecuteReader

            ' Every row adds its captions with SubButtonOrderInt numbering continuing across rows.
            ' For example, two rows that each keep all eight captions produce orders 1 to 16.
            Do While dr9.Read

                button1a = dr9.Item("button1").ToString
                button2a = dr9.Item("button2").ToString
                button3a = dr9.Item("button3").ToString
                button4a = dr9.Item("button4").ToString
                button5a = dr9.Item("button5").ToString
                button6a = dr9.Item("button6").ToString
                button7a = dr9.Item("button7").ToString
                button8a = dr9.Item("button8").ToString


                ' Both this branch and the Else branch insert button1a with the next order number.
                ' The only difference is that this branch clears GoAhead2, so any later row whose
                ' first caption is "Sub Menu 1" goes through the Else branch.
                If Trim(button1a) = "Sub Menu 1" And GoAhead2 = True Then
                    GoAhead2 = False

                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1

                Else
                    ' The first column is inserted for every row whatever its text, unlike columns
                    ' 2 to 8, which skip their default captions.
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                ' Columns 2 to 8 are skipped when their trimmed caption still equals "Sub Menu N"
                ' for their own position N. For example, column 3 holding "Sub Menu 3" adds
                ' nothing and does not advance SubButtonOrderInt.
                If Trim(button2a) <> "Sub Menu 2" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button2a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button3a) <> "Sub Menu 3" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button3a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button4a) <> "Sub Menu 4" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button4a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button5a) <> "Sub Menu 5" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button5a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button6a) <> "Sub Menu 6" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button6a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button7a) <> "Sub Menu 7" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button7a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If

                If Trim(button8a) <> "Sub Menu 8" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button8a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", SubButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    SubButtonOrderInt = SubButtonOrderInt + 1
                End If


            Loop
            ' dr9 is closed so the connection is free for the Setup3/4/5 reader that follows.
            dr9.Close()
        End If

        'GO TO SETUP3
        cmd7 = New SQLite.SQLiteCommand("SELECT setup3.Bp1 as Bp1,setup3.Bp2 as Bp2,setup3.Bp3 as Bp3,setup3.Bp4 as Bp4,setup3.Bp5 as Bp5,setup3.Bp6 as Bp6,setup3.Bp7 as Bp7, " & _
                                        "setup3.Bp8 as Bp8,setup3.Bp9 as Bp9,setup3.Bp10 as Bp10,setup3.Bp11 as Bp11,setup3.Bp12 as Bp12,setup3.Bp13 as Bp13,setup3.Bp14 as Bp14, " & _
                                        "setup3.Bp15 as Bp15,setup3.Bp16 as Bp16,setup5.Bp17 as Bp17,setup5.Bp18 as Bp18,setup5.Bp19 as Bp19,setup5.Bp20 as Bp20,setup5.Bp21 as Bp21, " & _
                                        "setup5.Bp22 as Bp22,setup5.Bp23 as Bp23,setup5.Bp24 as Bp24," & _
                                        "Setup4.Button1 as Button1,Setup4.Button2 as Button2,Setup4.Button3 as Button3, " & _
                                       "Setup4.Button4 as Button4,Setup4.Button5 as Button5,Setup4.Button6 as Button6,Setup4.Button7 as Button7,Setup4.Button8 as Button8, " & _
                                       "Setup4.Button9 as Button9,Setup4.Button10 as Button10,Setup4.Button11 as Button11,Setup4.Button12 as Button12,Setup4.Button13 as Button13, " & _
                                       "Setup4.Button14 as Button14,Setup4.Button15 as Button15,Setup4.Button16 as Button16,Setup4.Button17 as Button17,Setup4.Button18 as Button18, " & _
                                       "Setup4.Button19 as Button19,Setup4.Button20 as Button20,Setup4.Button21 as Button21,Setup4.Button22 as Button22,Setup4.Button23 as Button23, " & _
                                       "Setup4.Button24 as Button24,Setup3.Menu as Menu1, Setup3.Page as Page1 FROM setup3, setup4, setup5 WHERE setup3.menu=setup4.menu and setup3.menu=setup5.menu and setup3.page=setup4.page and " & _
                                       "setup3.page=setup5.page ORDER BY Menu1, Page1", cn)

        ' The join pairs rows of setup3, setup4 and setup5 that share both menu and page. A page
        ' missing from any one of the three tables is left out entirely. Pictures 1-16 come from
        ' setup3, pictures 17-24 from setup5, captions from setup4, and rows are ordered by menu
        ' then page.
        dr = cmd7.ExecuteReader

        ' This pass mirrors the Setup2 loop but handles 24 slots. It keeps adding to
        ' ButtonOrderInt, so these buttons are numbered after all of the Setup2 buttons.
        Do While dr.Read

            bp1 = dr.Item("Bp1").ToString
            button1 = dr.Item("Button1").ToString
            ' The menu name is read through its alias Menu1, because the select list renames
            ' setup3.Menu to Menu1.
            SubMenu = dr.Item("Menu1").ToString

            bp2 = dr.Item("Bp2").ToString
            button2 = dr.Item("Button2").ToString

            bp3 = dr.Item("Bp3").ToString
            button3 = dr.Item("Button3").ToString

            bp4 = dr.Item("Bp4").ToString
            button4 = dr.Item("Button4").ToString

            bp5 = dr.Item("Bp5").ToString
            button5 = dr.Item("Button5").ToString

            bp6 = dr.Item("Bp6").ToString
            button6 = dr.Item("Button6").ToString

            bp7 = dr.Item("Bp7").ToString
            button7 = dr.Item("Button7").ToString

            bp8 = dr.Item("Bp8").ToString
            button8 = dr.Item("Button8").ToString

            bp9 = dr.Item("Bp9").ToString
            button9 = dr.Item("Button9").ToString

            bp10 = dr.Item("Bp10").ToString
            button10 = dr.Item("Button10").ToString


            bp11 = dr.Item("Bp11").ToString
            button11 = dr.Item("Button11").ToString

            bp12 = dr.Item("Bp12").ToString
            button12 = dr.Item("Button12").ToString

            bp13 = dr.Item("Bp13").ToString
            button13 = dr.Item("Button13").ToString

            bp14 = dr.Item("Bp14").ToString
            button14 = dr.Item("Button14").ToString

            bp15 = dr.Item("Bp15").ToString
            button15 = dr.Item("Button15").ToString

            bp16 = dr.Item("Bp16").ToString
            button16 = dr.Item("Button16").ToString

            bp17 = dr.Item("Bp17").ToString
            button17 = dr.Item("Button17").ToString

            bp18 = dr.Item("bp18").ToString
            button18 = dr.Item("button18").ToString

            bp19 = dr.Item("bp19").ToString
            button19 = dr.Item("button19").ToString

            bp20 = dr.Item("bp20").ToString
            button20 = dr.Item("button20").ToString

            bp21 = dr.Item("bp21").ToString
            button21 = dr.Item("button21").ToString

            bp22 = dr.Item("bp22").ToString
            button22 = dr.Item("button22").ToString

            bp23 = dr.Item("bp23").ToString
            button23 = dr.Item("button23").ToString

            bp24 = dr.Item("bp24").ToString
            button24 = dr.Item("button24").ToString

            ' This can set GoAhead2 True again, even after the first sub-menu pass has cleared it.
            ' That affects how the first column of SubMenuButtons rows is handled below.
            If SubMenu = "Sub Menu 1" Then
                GoAhead2 = True
            End If

            ' As in the Setup2 pass, a slot is copied only when its trimmed caption differs from
            ' its default "ButtonN" label. Each copied slot uses the row's Menu1 as SubMenu.
            If Trim(button1) <> "Button1" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp1))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button2) <> "Button2" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp2))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button2))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button3) <> "Button3" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp3))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button3))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button4) <> "Button4" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp4))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button4))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button5) <> "Button5" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp5))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button5))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button6) <> "Button6" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp6))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button6))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button7) <> "Button7" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp7))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button7))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button8) <> "Button8" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp8))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button8))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button9) <> "Button9" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp9))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button9))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button10) <> "Button10" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp10))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button10))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button11) <> "Button11" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp11))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button11))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button12) <> "Button12" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp12))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button12))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button13) <> "Button13" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp13))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button13))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button14) <> "Button14" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp14))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button14))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button15) <> "Button15" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp15))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button15))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button16) <> "Button16" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp16))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button16))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))
                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button17) <> "Button17" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp17))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button17))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            ' Slots 18 to 24 exist only in this joined pass. Their pictures come from setup5 and
            ' their captions from setup4.
            If Trim(button18) <> "Button18" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp18))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button18))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button19) <> "Button19" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp19))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button19))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button20) <> "Button20" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp20))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button20))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button21) <> "Button21" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp21))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button21))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button22) <> "Button22" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp22))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button22))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button23) <> "Button23" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp23))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button23))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If

            If Trim(button24) <> "Button24" Then
                cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickButtons (ButtonPicture,ButtonName,SubMenu,ButtonOrder) VALUES (@ButtonPicture,@ButtonName,@SubMenu,@ButtonOrder)", cn)
                cmd3.Parameters.AddWithValue("@ButtonPicture", Trim(bp24))
                cmd3.Parameters.AddWithValue("@ButtonName", Trim(button24))
                cmd3.Parameters.AddWithValue("@SubMenu", Trim(SubMenu))

                cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                Try
                    cmd3.ExecuteNonQuery()
                Catch ex As Exception

                End Try

                ButtonOrderInt = ButtonOrderInt + 1
            End If


        Loop

        ' The join reader is closed before SubMenuButtons is read, because only one reader at a
        ' time is opened on cn here.
        dr.Close()

        ' The test uses the counter that now includes both passes. SubMenuButtons is copied
        ' whenever either pass attempted at least one QuickButtons insert.
        If ButtonOrderInt > 0 Then
            ' SubMenuButtons supplies a second set of sub-menu captions, read in IdentityColumn
            ' order. Its columns go through the same first-column and default-caption rules as
            ' MainSubMenuButtons.
            cmd9 = New SQLite.SQLiteCommand("SELECT * FROM SubMenuButtons ORDER BY IdentityColumn", cn)
            dr9 = cmd9.ExecuteReader
            ' ButtonOrderInt is reused as the sub-menu order counter and restarts at 0. These rows
            ' therefore get orders 1, 2, 3 and so on again, overlapping the numbers already given
            ' to the MainSubMenuButtons rows. The final renumbering pass orders ties by
            ' IdentityColumn.
            ButtonOrderInt = 0

            ' Each row adds up to eight QuickSubMenuButtons rows. Failed inserts are ignored but
            ' still consume an order number.
            Do While dr9.Read

                button1a = dr9.Item("button1").ToString
                button2a = dr9.Item("button2").ToString
                button3a = dr9.Item("button3").ToString
                button4a = dr9.Item("button4").ToString
                button5a = dr9.Item("button5").ToString
                button6a = dr9.Item("button6").ToString
                button7a = dr9.Item("button7").ToString
                button8a = dr9.Item("button8").ToString


                ' GoAhead2 here is True only if the Setup3 join had a "Sub Menu 1" row after the
                ' earlier pass cleared it, or if the earlier pass never cleared it. Either way,
                ' the first column is inserted in both branches.
                If Trim(button1a) = "Sub Menu 1" And GoAhead2 = True Then
                    GoAhead2 = False

                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1

                Else
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button1a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)

                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try


                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                ' As before, columns 2 to 8 still holding their own "Sub Menu N" default are
                ' skipped without using an order number.
                If Trim(button2a) <> "Sub Menu 2" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button2a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button3a) <> "Sub Menu 3" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button3a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button4a) <> "Sub Menu 4" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button4a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button5a) <> "Sub Menu 5" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button5a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button6a) <> "Sub Menu 6" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button6a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button7a) <> "Sub Menu 7" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button7a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

                If Trim(button8a) <> "Sub Menu 8" Then
                    cmd3 = New SQLite.SQLiteCommand("INSERT INTO QuickSubMenuButtons (ButtonName,ButtonOrder) VALUES (@ButtonName,@ButtonOrder)", cn)
                    cmd3.Parameters.AddWithValue("@ButtonName", Trim(button8a))
                    cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt + 1)
                    Try
                        cmd3.ExecuteNonQuery()
                    Catch ex As Exception

                    End Try

                    ButtonOrderInt = ButtonOrderInt + 1
                End If

            Loop
            ' After this close no reader is open, so the Markup schema statements below can run on
            ' cn.
            dr9.Close()
        End If

        ' The Markup rebuild is prepared as four commands that run later, in order: rename the old
        ' table, create the new one, copy the rows, drop the old one. Each runs in its own Try, so
        ' one failure does not stop the next, except that the drop runs only after a successful copy.
        cmd3 = New SQLite.SQLiteCommand("ALTER TABLE Markup RENAME TO MarkupOld", cn)
        ' The new Markup keeps Class as its primary key and adds KitchenPrinter, BarPrinter and
        ' ReceiptPrinter columns that default to '0'. Copied rows therefore start with all three
        ' flags at that default until the updates below run.
        cmd31 = New SQLite.SQLiteCommand("CREATE TABLE Markup (Class text NOT NULL DEFAULT none, Tax real NOT NULL DEFAULT 0, Tax2 real NOT NULL DEFAULT 0, KitchenPrinter logical NOT NULL DEFAULT '0', BarPrinter logical NOT NULL DEFAULT '0', ReceiptPrinter logical NOT NULL DEFAULT '0', PRIMARY KEY('Class'))", cn)
        ' Only Class, Tax and Tax2 are carried over from the old table; the printer columns take
        ' their defaults. Because Class is the primary key, two old rows with the same Class
        ' cannot both be inserted.
        cmd = New SQLite.SQLiteCommand("INSERT INTO Markup (Class, Tax, Tax2) SELECT Class, Tax, Tax2 FROM MarkupOld", cn)
        ' Dropping MarkupOld is the last schema step. It runs after the copy, so the old rows are
        ' read before the table disappears.
        cmd2 = New SQLite.SQLiteCommand("DROP TABLE MarkupOld", cn)

        ' OpenSetup is called before SqlCommandString is used, and the next command takes its text
        ' from that string as it stands after the call.
        OpenSetup()

        ' The setup query runs while Markup has not yet been touched, because all the Markup
        ' commands were only created, not executed, above.
        cmd6 = New SQLite.SQLiteCommand(SqlCommandString, cn)
        dr8 = cmd6.ExecuteReader

        ' Only the first returned row is examined, because of the Exit Do below. If the query
        ' returns no rows, all three printer flags stay False.
        Do While dr8.Read

            ' A flag becomes True when the column's text is numeric, for example "0" or "1". A
            ' null becomes "" through ToString and is not numeric, so that flag stays False.
            If IsNumeric(dr8.Item("ReceiptPrinter").ToString) = True Then
                ReceiptPrinterTF = True
            End If
            If IsNumeric(dr8.Item("KitchenPrinter").ToString) = True Then
                KitchenPrinterTF = True
            End If
            If IsNumeric(dr8.Item("BarPrinter").ToString) = True Then
                BarPrinterTF = True
            End If
            Exit Do
        Loop
        ' The setup reader must be closed before the Markup statements execute on the same
        ' connection.
        dr8.Close()

        ' This update has no WHERE clause, so every Markup row receives the same three flags taken
        ' from the setup row.
        cmd11 = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter, ReceiptPrinter = @ReceiptPrinter", cn)
        cmd11.Parameters.AddWithValue("@KitchenPrinter", KitchenPrinterTF)
        cmd11.Parameters.AddWithValue("@BarPrinter", BarPrinterTF)
        cmd11.Parameters.AddWithValue("@ReceiptPrinter", ReceiptPrinterTF)

        cmd4 = New SQLite.SQLiteCommand("UPDATE Markup SET KitchenPrinter = @KitchenPrinter, BarPrinter = @BarPrinter WHERE upper(Class) = @Class1 or upper(Class) = @Class2", cn)
        cmd4.Parameters.AddWithValue("@KitchenPrinter", False)
        cmd4.Parameters.AddWithValue("@BarPrinter", False)
        ' UCase makes the parameter "SERVICE CHARGE". Compared with upper(Class), it matches any
        ' letter case of that class name, such as "Service Charge" or "service charge".
        cmd4.Parameters.AddWithValue("@Class1", UCase("Service Charge"))
        cmd4.Parameters.AddWithValue("@Class2", "TIP")

        ' The rename, create, copy and drop run here, each in its own Try. If the rename fails,
        ' the create and copy still run and may fail against the existing Markup; those errors are
        ' swallowed as well.
        Try
            cmd3.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmd31.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        Try
            cmd.ExecuteNonQuery()
            MarkupCopied = True
        Catch ex As Exception

        End Try

        Try
            If MarkupCopied Then cmd2.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The setup statement from SqlCommandString is executed once more as a non-query. Any
        ' exception is swallowed like the statements around it.
        Try
            cmd6.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The blanket printer-flag update must run before the service-charge and tip override.
        ' Otherwise the override would be overwritten.
        Try
            cmd11.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' Running last, this leaves "SERVICE CHARGE" and "TIP" rows with KitchenPrinter and
        ' BarPrinter False whatever the setup row said.
        Try
            cmd4.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        'delete duplicate button records on buttons table
        cmd3 = New SQLite.SQLiteCommand("DELETE FROM QuickButtons WHERE IdentityColumn NOT in (SELECT MAX(IdentityColumn) FROM QuickButtons GROUP BY ButtonName,SubMenu)", cn)
        ' Sub-menu duplicates are matched on ButtonName alone, and only the highest IdentityColumn
        ' for each name survives. For example, "Drinks" rows with ids 5 and 17 leave only id 17,
        ' with whatever ButtonOrder that row was given.
        cmd31 = New SQLite.SQLiteCommand("DELETE FROM QuickSubMenuButtons WHERE IdentityColumn NOT in (SELECT MAX(IdentityColumn) FROM QuickSubMenuButtons GROUP BY ButtonName)", cn)

        ' In QuickButtons, duplicates are matched on the pair of ButtonName and SubMenu, so the
        ' same name under two different sub-menus keeps one row for each sub-menu. The newest row
        ' of each pair is kept.
        Try
            cmd3.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' The sub-menu delete runs after the quick-button delete. Each runs in its own Try, so a
        ' failure in one does not block the other.
        Try
            cmd31.ExecuteNonQuery()
        Catch ex As Exception

        End Try

        ' OpenQuickSubMenuButtons is called just before TableString is used in the next query. The
        ' renumbering works on whatever table TableString names after that call.
        OpenQuickSubMenuButtons()

        ' Rows are read by their current ButtonOrder, with IdentityColumn breaking ties. This
        ' keeps the relative order built above while collapsing gaps and repeated numbers.
        cmd5 = New SQLite.SQLiteCommand("SELECT * FROM " & TableString & " ORDER BY ButtonOrder, IdentityColumn", cn)
        dr7 = cmd5.ExecuteReader


        ' Renumbering starts at 1 and rises by one for each row read, so the result is a dense
        ' sequence 1..n.
        ButtonOrderInt = 1


        ' Worked example: rows with (ButtonOrder, IdentityColumn) = (1,3), (2,4), (5,7), (1,20)
        ' are read as (1,3), (1,20), (2,4), (5,7). They receive new orders 1, 2, 3 and 4
        ' respectively.
        Do While dr7.Read

            ' Each update targets one row by its IdentityColumn, while dr7 is still open on the
            ' same connection.
            cmd3 = New SQLite.SQLiteCommand("UPDATE " & TableString & " SET ButtonOrder = @ButtonOrder WHERE IdentityColumn = @IdentityColumn", cn)
            cmd3.Parameters.AddWithValue("@ButtonOrder", ButtonOrderInt)
            cmd3.Parameters.AddWithValue("@IdentityColumn", dr7.Item("IdentityColumn"))
            ' Unlike every other statement here, this update is not wrapped in Try. An error ends
            ' the method before the form refresh calls; the reader and connection are still
            ' closed below.
            cmd3.ExecuteNonQuery()
            ButtonOrderInt = ButtonOrderInt + 1
        Loop

        dr7.Close()

        Finally
            ' The connection is closed only after the renumbering reader has been closed, so all
            ' changes above are done before it closes.
            If dr IsNot Nothing AndAlso Not dr.IsClosed Then dr.Close()
            If dr9 IsNot Nothing AndAlso Not dr9.IsClosed Then dr9.Close()
            If dr8 IsNot Nothing AndAlso Not dr8.IsClosed Then dr8.Close()
            If dr7 IsNot Nothing AndAlso Not dr7.IsClosed Then dr7.Close()
            cn.Close()
        End Try

        ' The two refresh calls on Form1 run after the connection is closed, once every write
        ' above has finished.
        Form1.RefreshSubMenuButtons()
        Form1.RefreshModifiers()

    End Sub

End Class
