Imports System.Data.SQLite
Partial Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The button moves down one pixel and then back up by the same pixel around the Pause call, so
    ''' it always ends at its original Top and repeated clicks never make it drift.
    ''' </summary>
    Private Sub Button17_Click(sender As System.Object, e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' Me.Close() does not end this handler, so the two lines after it still run and Form1 is
        ' shown and brought to the front as this form closes. Form1 is used by its class name, the
        ' VB default instance.
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' This is the same one-pixel press nudge as Button17. Unlike Button17, this handler does not
    ''' close the form, and the timer started at load is not stopped here.
    ''' </summary>
    Private Sub Button3_Click(sender As System.Object, e As System.EventArgs) Handles Button3.Click
        Button3.Top = Button3.Top + 1
        Pause(0.04)
        Button3.Top = Button3.Top - 1
        ' Form39 is also used through its default instance, so repeated clicks show and activate
        ' that same form while it stays open instead of creating new copies.
        With Form39
            .Show()
            .Activate()
        End With
    End Sub

    'starting procedures
    Private Sub Form51_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load


        ' Any background image or layout set in the designer is dropped before the small-screen
        ' shifts and the table layout are applied.
        Me.BackgroundImageLayout = ImageLayout.None
        Me.BackgroundImage = Nothing


        'special positions for smaller screen size
        If SmallScreen = 600 Then

            ' The shift applies only when SmallScreen is exactly 600; any other value keeps the
            ' designer positions. Both buttons move up 37 pixels, so a button at Top 520 ends at
            ' 483. The table and bar images and labels are not moved by this block.
            Button17.Top = Button17.Top - 37
            Button3.Top = Button3.Top - 37

            ' Label69, Label70 and Image67 move by the same 37 pixels as the buttons, so their
            ' spacing relative to the buttons is unchanged.
            Label69.Top = Label69.Top - 37
            Label70.Top = Label70.Top - 37

            Image67.Top = Image67.Top - 37
            ' The form shrinks by the same 37 pixels, so the space below the raised controls stays
            ' the same, e.g. a Height of 640 becomes 603.
            Me.Height = Me.Height - 37

        End If

        ''end of starting procedures

        'opening floor
        tn = 0
        ' OpenFloor runs before the command is built, so the SqlCommandString read just below is
        ' whatever value it holds after OpenFloor returns.
        OpenFloor()

        'setting SQL parameters
        Dim SQLConnect As New SQLiteConnection(SQLConnectionString)
        ' The command text is taken from SqlCommandString at this moment. The query must return
        ' columns named t1 to t54 and b1, because each one is looked up by name while the row is
        ' read.
        Dim SqlCommand As New SQLiteCommand(SqlCommandString, SQLConnect)
        Dim SqlReader As SQLiteDataReader

        'opening SQLconnection
        SQLConnect.Open()
        ' The reader stays open on this connection until both are closed after the loop, and only
        ' the first row it returns is ever used.
        SqlReader = SqlCommand.ExecuteReader

        'starting reading the floor
        While SqlReader.Read
            'if it is none
            If (SqlReader("t1")).ToString = "none" Then

                ' Each column tN drives three controls: ImageN, Image(200+N) and LabelN. For
                ' example, t7 = "none" hides Image7, Image207 and Label7. Any other value becomes
                ' the label text and leaves the images as they are. A NULL column becomes an empty
                ' string through DBNull.ToString, so it is not "none": the controls stay visible
                ' with a blank label. Nothing here sets Visible back to True, so the designer
                ' settings are the starting state.
                Image1.Visible = False
                Image201.Visible = False
                Label1.Visible = False
            Else

                ' The else branch only writes the column text into LabelN and never changes
                ' visibility, so a table shown in the designer stays shown.
                Label1.Text = (SqlReader("t1")).ToString

            End If

            If (SqlReader("t2")).ToString = "none" Then

                Image2.Visible = False
                Image202.Visible = False
                Label2.Visible = False
            Else

                Label2.Text = (SqlReader("t2")).ToString

            End If
            If (SqlReader("t3")).ToString = "none" Then

                Image3.Visible = False
                Image203.Visible = False
                Label3.Visible = False

            Else

                Label3.Text = (SqlReader("t3")).ToString

            End If
            If (SqlReader("t4")).ToString = "none" Then

                Image4.Visible = False
                Image204.Visible = False
                Label4.Visible = False
            Else

                Label4.Text = (SqlReader("t4")).ToString
            End If

            If (SqlReader("t5")).ToString = "none" Then

                Image5.Visible = False
                Image205.Visible = False
                Label5.Visible = False

            Else
                Label5.Text = (SqlReader("t5")).ToString

            End If

            If (SqlReader("t6")).ToString = "none" Then

                Image6.Visible = False
                Image206.Visible = False
                Label6.Visible = False
            Else

                Label6.Text = (SqlReader("t6")).ToString
            End If

            If (SqlReader("t7")).ToString = "none" Then

                Image7.Visible = False
                Image207.Visible = False
                Label7.Visible = False

            Else

                Label7.Text = (SqlReader("t7")).ToString

            End If
            If (SqlReader("t8")).ToString = "none" Then

                Image8.Visible = False
                Image208.Visible = False
                Label8.Visible = False
            Else

                Label8.Text = (SqlReader("t8")).ToString
            End If
            If (SqlReader("t9")).ToString = "none" Then

                Image9.Visible = False
                Image209.Visible = False
                Label9.Visible = False
            Else

                Label9.Text = (SqlReader("t9")).ToString
            End If

            If (SqlReader("t10")).ToString = "none" Then

                Image10.Visible = False
                Image210.Visible = False
                Label10.Visible = False
            Else

                Label10.Text = (SqlReader("t10")).ToString
            End If
            If (SqlReader("t11")).ToString = "none" Then

                Image11.Visible = False
                Image211.Visible = False
                Label11.Visible = False
            Else

                Label11.Text = (SqlReader("t11")).ToString
            End If
            If (SqlReader("t12")).ToString = "none" Then

                Image12.Visible = False
                Image212.Visible = False
                Label12.Visible = False
            Else

                Label12.Text = (SqlReader("t12")).ToString

            End If
            If (SqlReader("t13")).ToString = "none" Then

                Image13.Visible = False
                Image213.Visible = False
                Label13.Visible = False

            Else

                Label13.Text = (SqlReader("t13")).ToString

            End If
            If (SqlReader("t14")).ToString = "none" Then

                Image14.Visible = False
                Image214.Visible = False
                Label14.Visible = False

            Else

                Label14.Text = (SqlReader("t14")).ToString

            End If
            If (SqlReader("t15")).ToString = "none" Then

                Image15.Visible = False
                Image215.Visible = False
                Label15.Visible = False

            Else

                Label15.Text = (SqlReader("t15")).ToString

            End If
            If (SqlReader("t16")).ToString = "none" Then

                Image16.Visible = False
                Image216.Visible = False
                Label16.Visible = False
            Else

                Label16.Text = (SqlReader("t16")).ToString
            End If

            If (SqlReader("t17")).ToString = "none" Then

                Image17.Visible = False
                Image217.Visible = False
                Label17.Visible = False
            Else

                Label17.Text = (SqlReader("t17")).ToString
            End If
            If (SqlReader("t18")).ToString = "none" Then

                Image18.Visible = False
                Image218.Visible = False
                Label18.Visible = False
            Else

                Label18.Text = (SqlReader("t18")).ToString

            End If

            If (SqlReader("t19")).ToString = "none" Then

                Image19.Visible = False
                Image219.Visible = False
                Label19.Visible = False
            Else

                Label19.Text = (SqlReader("t19")).ToString
            End If
            If (SqlReader("t20")).ToString = "none" Then

                Image20.Visible = False
                Image220.Visible = False
                Label20.Visible = False
            Else

                Label20.Text = (SqlReader("t20")).ToString
            End If
            If (SqlReader("t21")).ToString = "none" Then

                Image21.Visible = False
                Image221.Visible = False
                Label21.Visible = False
            Else

                Label21.Text = (SqlReader("t21")).ToString

            End If
            If (SqlReader("t22")).ToString = "none" Then

                Image22.Visible = False
                Image222.Visible = False
                Label22.Visible = False

            Else

                Label22.Text = (SqlReader("t22")).ToString

            End If
            If (SqlReader("t23")).ToString = "none" Then

                Image23.Visible = False
                Image223.Visible = False
                Label23.Visible = False

            Else

                Label23.Text = (SqlReader("t23")).ToString

            End If
            If (SqlReader("t24")).ToString = "none" Then

                Image24.Visible = False
                Image224.Visible = False
                Label24.Visible = False

            Else

                Label24.Text = (SqlReader("t24")).ToString

            End If
            If (SqlReader("t25")).ToString = "none" Then

                Image25.Visible = False
                Image225.Visible = False
                Label25.Visible = False
            Else

                Label25.Text = (SqlReader("t25")).ToString
            End If

            If (SqlReader("t26")).ToString = "none" Then

                Image26.Visible = False
                Image226.Visible = False
                Label26.Visible = False
            Else

                Label26.Text = (SqlReader("t26")).ToString
            End If
            If (SqlReader("t27")).ToString = "none" Then

                Image27.Visible = False
                Image227.Visible = False
                Label27.Visible = False
            Else

                Label27.Text = (SqlReader("t27")).ToString

            End If
            If (SqlReader("t28")).ToString = "none" Then

                Image28.Visible = False
                Image228.Visible = False
                Label28.Visible = False

            Else

                Label28.Text = (SqlReader("t28")).ToString

            End If
            If (SqlReader("t29")).ToString = "none" Then

                Image29.Visible = False
                Image229.Visible = False
                Label29.Visible = False

            Else

                Label29.Text = (SqlReader("t29")).ToString

            End If
            If (SqlReader("t30")).ToString = "none" Then

                Image30.Visible = False
                Image230.Visible = False
                Label30.Visible = False
            Else

                Label30.Text = (SqlReader("t30")).ToString
            End If
            If (SqlReader("t31")).ToString = "none" Then

                Image31.Visible = False
                Image231.Visible = False
                Label31.Visible = False
            Else

                Label31.Text = (SqlReader("t31")).ToString
            End If
            If (SqlReader("t32")).ToString = "none" Then

                Image32.Visible = False
                Image232.Visible = False
                Label32.Visible = False
            Else

                Label32.Text = (SqlReader("t32")).ToString
            End If
            If (SqlReader("t33")).ToString = "none" Then

                Image33.Visible = False
                Image233.Visible = False
                Label33.Visible = False
            Else

                Label33.Text = (SqlReader("t33")).ToString
            End If

            If (SqlReader("t34")).ToString = "none" Then

                Image34.Visible = False
                Image234.Visible = False
                Label34.Visible = False
            Else

                Label34.Text = (SqlReader("t34")).ToString
            End If
            If (SqlReader("t35")).ToString = "none" Then

                Image35.Visible = False
                Image235.Visible = False
                Label35.Visible = False
            Else

                Label35.Text = (SqlReader("t35")).ToString

            End If
            If (SqlReader("t36")).ToString = "none" Then

                Image36.Visible = False
                Image236.Visible = False
                Label36.Visible = False

            Else

                Label36.Text = (SqlReader("t36")).ToString

            End If
            If (SqlReader("t37")).ToString = "none" Then

                Image37.Visible = False
                Image237.Visible = False
                Label37.Visible = False

            Else

                Label37.Text = (SqlReader("t37")).ToString

            End If
            If (SqlReader("t38")).ToString = "none" Then

                Image38.Visible = False
                Image238.Visible = False
                Label38.Visible = False

            Else

                Label38.Text = (SqlReader("t38")).ToString

            End If
            If (SqlReader("t39")).ToString = "none" Then

                Image39.Visible = False
                Image239.Visible = False
                Label39.Visible = False
            Else

                Label39.Text = (SqlReader("t39")).ToString
            End If
            If (SqlReader("t40")).ToString = "none" Then

                Image40.Visible = False
                Image240.Visible = False
                Label40.Visible = False
            Else

                Label40.Text = (SqlReader("t40")).ToString
            End If
            If (SqlReader("t41")).ToString = "none" Then

                Image41.Visible = False
                Image241.Visible = False
                Label41.Visible = False
            Else

                Label41.Text = (SqlReader("t41")).ToString
            End If
            If (SqlReader("t42")).ToString = "none" Then

                Image42.Visible = False
                Image242.Visible = False
                Label42.Visible = False
            Else

                Label42.Text = (SqlReader("t42")).ToString
            End If

            If (SqlReader("t43")).ToString = "none" Then

                Image43.Visible = False
                Image243.Visible = False
                Label43.Visible = False
            Else

                Label43.Text = (SqlReader("t43")).ToString
            End If
            If (SqlReader("t44")).ToString = "none" Then

                Image44.Visible = False
                Image244.Visible = False
                Label44.Visible = False
            Else

                Label44.Text = (SqlReader("t44")).ToString

            End If
            If (SqlReader("t45")).ToString = "none" Then

                Image45.Visible = False
                Image245.Visible = False
                Label45.Visible = False

            Else

                Label45.Text = (SqlReader("t45")).ToString

            End If

            If (SqlReader("t46")).ToString = "none" Then

                Image46.Visible = False
                Image246.Visible = False
                Label46.Visible = False

            Else

                Label46.Text = (SqlReader("t46")).ToString

            End If
            If (SqlReader("t47")).ToString = "none" Then

                Image47.Visible = False
                Image247.Visible = False
                Label47.Visible = False

            Else

                Label47.Text = (SqlReader("t47")).ToString

            End If
            If (SqlReader("t48")).ToString = "none" Then

                Image48.Visible = False
                Image248.Visible = False
                Label48.Visible = False
            Else

                Label48.Text = (SqlReader("t48")).ToString
            End If

            If (SqlReader("t49")).ToString = "none" Then

                Image49.Visible = False
                Image249.Visible = False
                Label49.Visible = False
            Else

                Label49.Text = (SqlReader("t49")).ToString
            End If

            If (SqlReader("t50")).ToString = "none" Then

                Image50.Visible = False
                Image250.Visible = False
                Label50.Visible = False
            Else

                Label50.Text = (SqlReader("t50")).ToString
            End If

            If (SqlReader("t51")).ToString = "none" Then

                Image51.Visible = False
                Image251.Visible = False
                Label51.Visible = False
            Else

                Label51.Text = (SqlReader("t51")).ToString
            End If
            If (SqlReader("t52")).ToString = "none" Then

                Image52.Visible = False
                Image252.Visible = False
                Label52.Visible = False
            Else

                Label52.Text = (SqlReader("t52")).ToString
            End If
            If (SqlReader("t53")).ToString = "none" Then

                Image53.Visible = False
                Image253.Visible = False
                Label53.Visible = False
            Else

                Label53.Text = (SqlReader("t53")).ToString
            End If
            If (SqlReader("t54")).ToString = "none" Then

                Image54.Visible = False
                Image254.Visible = False
                Label54.Visible = False
            Else

                ' t54 is the last table column: N runs from 1 to 54, paired with the second images
                ' 201 to 254. Controls above 54 belong to the bar block or to the fixed controls
                ' moved earlier.
                Label54.Text = (SqlReader("t54")).ToString
            End If

            ' b1 alone decides the whole bar. When it reads "none", all 12 bar labels (55 to 66)
            ' and 24 bar images (55 to 66 and 155 to 166) are hidden together, and no other bar
            ' column is checked. There is no Else, so for any other b1 value the bar controls keep
            ' their designer text and visibility, unlike the tables, whose labels receive the
            ' column value.
            If (SqlReader("b1")).ToString = "none" Then
                Label55.Visible = False
                Label56.Visible = False
                Label57.Visible = False
                Label58.Visible = False
                Label59.Visible = False
                Label60.Visible = False
                Label61.Visible = False
                Label62.Visible = False
                Label63.Visible = False
                Label64.Visible = False
                Label65.Visible = False
                Label66.Visible = False

                ' The bar images come in two runs of twelve, 55 to 66 and 155 to 166, and are
                ' hidden in the same branch as the labels above, so no bar image is left showing
                ' without its label.
                Image55.Visible = False
                Image56.Visible = False
                Image57.Visible = False
                Image58.Visible = False
                Image59.Visible = False
                Image60.Visible = False
                Image61.Visible = False
                Image62.Visible = False
                Image63.Visible = False
                Image64.Visible = False
                Image65.Visible = False
                Image66.Visible = False
                Image155.Visible = False
                Image156.Visible = False
                Image157.Visible = False
                Image158.Visible = False
                Image159.Visible = False
                Image160.Visible = False
                Image161.Visible = False
                Image162.Visible = False
                Image163.Visible = False
                Image164.Visible = False
                Image165.Visible = False
                Image166.Visible = False

            End If

            ' Exit While leaves after the first row, so at most one row is applied and any further
            ' rows are ignored. If the query returns no rows, the loop body never runs and every
            ' table and bar control stays as the designer left it.
            Exit While
        End While
        ' The reader is closed before the connection it reads from, and both are closed only after
        ' the single row has been applied to the controls.
        SqlReader.Close()

        ' RefreshTables is called only after the layout has been applied and this connection has
        ' been released.
        SQLConnect.Close()


        'refreshing tables
        RefreshTables()

        ' 10000 milliseconds is ten seconds. The interval is set before the timer is enabled, so
        ' the first tick comes one full interval after the RefreshTables call just made.
        Timer1.Interval = 10000
        ' Enabling the timer last means it starts only once the small-screen shifts, the table and
        ' bar visibility and the first refresh are all done.
        Timer1.Enabled = True

    End Sub

End Class
