Imports System.Data.SQLite

Partial Friend Class Form52
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' q3 holds the bar caption. Form52_Load sets it to "Show BAR", and Check55's handler writes it
    ''' back whenever the bar box is unticked.
    ''' </summary>
    Dim q3 As String
    ''' <summary>
    ''' q1 is the prompt passed to inputbox1 each time a table box becomes Checked. It stays Nothing
    ''' until Form52_Load assigns it, so the table handlers rely on Load having run before any box
    ''' is ticked.
    ''' </summary>
    Dim q1 As String
    ''' <summary>
    ''' q2 is the caption an unticked table box goes back to. Load sets it to the same "Show table"
    ''' text the designer gives every table box, so an unticked box always reads as it did at
    ''' start-up.
    ''' </summary>
    Dim q2 As String
    ''' <summary>
    ''' q4 is assigned only in Button18_Click, just before the save, and becomes the text of the
    ''' confirmation message box.
    ''' </summary>
    Dim q4 As String
    ''' <summary>
    ''' Table n sits at column (n-1) Mod 9 and row (n-1) \ 9, with x = 8 + 96·column and y = 8 +
    ''' 40·row; for table 1 that gives (8, 8), the top-left corner. All 54 table handlers share this
    ''' shape. CheckStateChanged fires only on a real change of state, and the designer sets no
    ''' initial CheckState, so none of them runs during InitializeComponent.
    ''' </summary>
    Private Sub Check1_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check1.CheckStateChanged
        ' Ticking the box prompts for a label, and any other state restores the default caption.
        ' The designer sets no ThreeState, so Unchecked is the only other state a click can reach.
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' Whatever inputbox1 returns becomes the caption. Button18_Click later saves that
            ' caption as it stands into column t1, so the typed text is the stored designation for
            ' the table.
            Check1.Text = inputbox1(q1, "")
        Else
            ' This restores "Show table" on screen only. For an unticked box the save writes
            ' "none", never this caption.
            Check1.Text = q2
        End If
        ' Testing and then clearing leaves CnclChck False after every state change, whichever
        ' branch ran. Every handler on this form ends with the shared flag reset this way.
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 2 is at column 1 of the top row: x = 8 + 96 = 104, y = 8. Its caption is saved as t2.
    ''' </summary>
    Private Sub Check2_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check2.CheckStateChanged
        ' This is the same tick test as table 1; only a Checked state triggers the prompt, so
        ' unticking never opens an input box.
        If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check2.Text = inputbox1(q1, "")
        Else
            Check2.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 3: (3-1) Mod 9 = 2 gives x = 8 + 192 = 200 on the top row. Its caption goes to t3.
    ''' </summary>
    Private Sub Check3_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check3.CheckStateChanged
        If Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check3.Text = inputbox1(q1, "")
        Else
            Check3.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 4 is at (296, 8), the fourth slot of the first row. Submit writes its caption to t4
    ''' while ticked, and "none" otherwise.
    ''' </summary>
    Private Sub Check4_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check4.CheckStateChanged
        If Check4.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check4.Text = inputbox1(q1, "")
        Else
            Check4.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub
    Private Sub Check5_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check5.CheckStateChanged
        If Check5.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check5.Text = inputbox1(q1, "")
        Else
            Check5.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 6: column 5 gives x = 8 + 480 = 488 on the top row. It saves to t6.
    ''' </summary>
    Private Sub Check6_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check6.CheckStateChanged
        If Check6.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check6.Text = inputbox1(q1, "")
        Else
            Check6.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub
    ''' <summary>
    ''' Table 7 is at (584, 8). Re-ticking it after an untick prompts again, because the untick
    ''' reset the caption to q2 and lost the earlier label.
    ''' </summary>
    Private Sub Check7_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check7.CheckStateChanged
        If Check7.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check7.Text = inputbox1(q1, "")
        Else
            Check7.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 8 is at (680, 8), the second-to-last slot of the first row. It maps to t8.
    ''' </summary>
    Private Sub Check8_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check8.CheckStateChanged
        If Check8.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check8.Text = inputbox1(q1, "")
        Else
            Check8.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub
    ''' <summary>
    ''' Table 9 closes the top row at (776, 8), since 8 + 96·8 = 776. It maps to t9.
    ''' </summary>
    Private Sub Check9_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check9.CheckStateChanged
        If Check9.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check9.Text = inputbox1(q1, "")
        Else
            Check9.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 10 wraps to the second row: (10-1) \ 9 = 1 gives y = 48, and column 0 gives x = 8. It
    ''' is saved as t10.
    ''' </summary>
    Private Sub Check10_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check10.CheckStateChanged
        If Check10.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check10.Text = inputbox1(q1, "")
        Else
            Check10.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 11 is at (104, 48). Its label is stored in t11.
    ''' </summary>
    Private Sub Check11_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check11.CheckStateChanged
        If Check11.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check11.Text = inputbox1(q1, "")
        Else
            Check11.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 12 is at (200, 48). Its caption feeds s12.
    ''' </summary>
    Private Sub Check12_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check12.CheckStateChanged
        If Check12.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check12.Text = inputbox1(q1, "")
        Else
            Check12.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 13 is at (296, 48), the fourth slot of row two. It maps to t13.
    ''' </summary>
    Private Sub Check13_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check13.CheckStateChanged
        If Check13.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check13.Text = inputbox1(q1, "")
        Else
            Check13.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 14 is at (392, 48). It is saved as t14 when ticked.
    ''' </summary>
    Private Sub Check14_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check14.CheckStateChanged
        If Check14.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check14.Text = inputbox1(q1, "")
        Else
            Check14.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 15: (15-1) Mod 9 = 5 gives x = 488 on row two. It maps to t15.
    ''' </summary>
    Private Sub Check15_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check15.CheckStateChanged
        If Check15.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check15.Text = inputbox1(q1, "")
        Else
            Check15.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 16 is at (584, 48). It maps to t16.
    ''' </summary>
    Private Sub Check16_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check16.CheckStateChanged
        If Check16.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check16.Text = inputbox1(q1, "")
        Else
            Check16.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    Private Sub Check17_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check17.CheckStateChanged
        If Check17.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check17.Text = inputbox1(q1, "")
        Else
            Check17.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 18 ends row two at (776, 48). It maps to t18.
    ''' </summary>
    Private Sub Check18_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check18.CheckStateChanged
        If Check18.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check18.Text = inputbox1(q1, "")
        Else
            Check18.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 19 starts the third row: (19-1) \ 9 = 2 gives y = 8 + 80 = 88, at x = 8. It is saved
    ''' as t19.
    ''' </summary>
    Private Sub Check19_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check19.CheckStateChanged
        If Check19.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check19.Text = inputbox1(q1, "")
        Else
            Check19.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 20 is at (104, 88). It maps to t20.
    ''' </summary>
    Private Sub Check20_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check20.CheckStateChanged
        If Check20.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check20.Text = inputbox1(q1, "")
        Else
            Check20.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 21 is at (200, 88). It maps to t21.
    ''' </summary>
    Private Sub Check21_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check21.CheckStateChanged
        If Check21.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check21.Text = inputbox1(q1, "")
        Else
            Check21.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 22 is at (296, 88). Its caption becomes s22 when ticked.
    ''' </summary>
    Private Sub Check22_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check22.CheckStateChanged
        If Check22.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check22.Text = inputbox1(q1, "")
        Else
            Check22.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 23 is at (392, 88), the centre of row three. It maps to t23.
    ''' </summary>
    Private Sub Check23_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check23.CheckStateChanged
        If Check23.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check23.Text = inputbox1(q1, "")
        Else
            Check23.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 24 is at (488, 88). It maps to t24.
    ''' </summary>
    Private Sub Check24_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check24.CheckStateChanged
        If Check24.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check24.Text = inputbox1(q1, "")
        Else
            Check24.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 25 is at (584, 88). It maps to t25.
    ''' </summary>
    Private Sub Check25_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check25.CheckStateChanged
        If Check25.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check25.Text = inputbox1(q1, "")
        Else
            Check25.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 26 is at (680, 88). It maps to t26.
    ''' </summary>
    Private Sub Check26_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check26.CheckStateChanged
        If Check26.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check26.Text = inputbox1(q1, "")
        Else
            Check26.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 27 closes row three at (776, 88). It maps to t27.
    ''' </summary>
    Private Sub Check27_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check27.CheckStateChanged
        If Check27.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check27.Text = inputbox1(q1, "")
        Else
            Check27.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 28 opens the fourth row: (28-1) \ 9 = 3 gives y = 8 + 120 = 128. It is saved as t28.
    ''' </summary>
    Private Sub Check28_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check28.CheckStateChanged
        If Check28.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check28.Text = inputbox1(q1, "")
        Else
            Check28.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 29 is at (104, 128). It maps to t29.
    ''' </summary>
    Private Sub Check29_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check29.CheckStateChanged
        If Check29.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check29.Text = inputbox1(q1, "")
        Else
            Check29.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 30 is at (200, 128). It maps to t30.
    ''' </summary>
    Private Sub Check30_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check30.CheckStateChanged
        If Check30.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check30.Text = inputbox1(q1, "")
        Else
            Check30.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 31 is at (296, 128). It maps to t31.
    ''' </summary>
    Private Sub Check31_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check31.CheckStateChanged
        If Check31.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check31.Text = inputbox1(q1, "")
        Else
            Check31.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 32 is at (392, 128). It maps to t32.
    ''' </summary>
    Private Sub Check32_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check32.CheckStateChanged
        If Check32.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check32.Text = inputbox1(q1, "")
        Else
            Check32.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 33 is at (488, 128). It maps to t33.
    ''' </summary>
    Private Sub Check33_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check33.CheckStateChanged
        If Check33.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check33.Text = inputbox1(q1, "")
        Else
            Check33.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 34 is at (584, 128). It maps to t34.
    ''' </summary>
    Private Sub Check34_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check34.CheckStateChanged
        If Check34.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check34.Text = inputbox1(q1, "")
        Else
            Check34.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 35 is at (680, 128). It maps to t35.
    ''' </summary>
    Private Sub Check35_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check35.CheckStateChanged
        If Check35.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check35.Text = inputbox1(q1, "")
        Else
            Check35.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 36 ends row four at (776, 128). It maps to t36.
    ''' </summary>
    Private Sub Check36_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check36.CheckStateChanged
        If Check36.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check36.Text = inputbox1(q1, "")
        Else
            Check36.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 37 begins row five: (37-1) \ 9 = 4 gives y = 8 + 160 = 168. It is saved as t37.
    ''' </summary>
    Private Sub Check37_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check37.CheckStateChanged
        If Check37.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check37.Text = inputbox1(q1, "")
        Else
            Check37.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 38 is at (104, 168). It maps to t38.
    ''' </summary>
    Private Sub Check38_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check38.CheckStateChanged
        If Check38.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check38.Text = inputbox1(q1, "")
        Else
            Check38.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 39 is at (200, 168). It maps to t39.
    ''' </summary>
    Private Sub Check39_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check39.CheckStateChanged
        If Check39.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check39.Text = inputbox1(q1, "")
        Else
            Check39.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 40: (40-1) Mod 9 = 3 gives x = 296 on row five. It maps to t40.
    ''' </summary>
    Private Sub Check40_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check40.CheckStateChanged
        If Check40.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check40.Text = inputbox1(q1, "")
        Else
            Check40.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 41 is at (392, 168). It maps to t41.
    ''' </summary>
    Private Sub Check41_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check41.CheckStateChanged
        If Check41.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check41.Text = inputbox1(q1, "")
        Else
            Check41.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 42 is at (488, 168). It maps to t42.
    ''' </summary>
    Private Sub Check42_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check42.CheckStateChanged
        If Check42.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check42.Text = inputbox1(q1, "")
        Else
            Check42.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 43 is at (584, 168). It maps to t43.
    ''' </summary>
    Private Sub Check43_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check43.CheckStateChanged
        If Check43.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check43.Text = inputbox1(q1, "")
        Else
            Check43.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 44 is at (680, 168). It maps to t44.
    ''' </summary>
    Private Sub Check44_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check44.CheckStateChanged
        If Check44.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check44.Text = inputbox1(q1, "")
        Else
            Check44.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 45 ends row five at (776, 168). It maps to t45.
    ''' </summary>
    Private Sub Check45_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check45.CheckStateChanged
        If Check45.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check45.Text = inputbox1(q1, "")
        Else
            Check45.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 46 opens the last row: (46-1) \ 9 = 5 gives y = 8 + 200 = 208. It is saved as t46.
    ''' </summary>
    Private Sub Check46_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check46.CheckStateChanged
        If Check46.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check46.Text = inputbox1(q1, "")
        Else
            Check46.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 47 is at (104, 208). It maps to t47.
    ''' </summary>
    Private Sub Check47_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check47.CheckStateChanged
        If Check47.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check47.Text = inputbox1(q1, "")
        Else
            Check47.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 48 is at (200, 208). It maps to t48.
    ''' </summary>
    Private Sub Check48_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check48.CheckStateChanged
        If Check48.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check48.Text = inputbox1(q1, "")
        Else
            Check48.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 49 is at (296, 208). It maps to t49.
    ''' </summary>
    Private Sub Check49_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check49.CheckStateChanged
        If Check49.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check49.Text = inputbox1(q1, "")
        Else
            Check49.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 50 is at (392, 208). It maps to t50.
    ''' </summary>
    Private Sub Check50_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check50.CheckStateChanged
        If Check50.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check50.Text = inputbox1(q1, "")
        Else
            Check50.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 51 is at (488, 208). It maps to t51.
    ''' </summary>
    Private Sub Check51_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check51.CheckStateChanged
        If Check51.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check51.Text = inputbox1(q1, "")
        Else
            Check51.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 52 is at (584, 208). It maps to t52.
    ''' </summary>
    Private Sub Check52_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check52.CheckStateChanged
        If Check52.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check52.Text = inputbox1(q1, "")
        Else
            Check52.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' Table 53 is at (680, 208). It maps to t53.
    ''' </summary>
    Private Sub Check53_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check53.CheckStateChanged
        If Check53.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check53.Text = inputbox1(q1, "")
        Else
            Check53.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub
    ''' <summary>
    ''' Table 54 fills the last grid slot at (776, 208), so 9 × 6 = 54 tables fill the grid exactly.
    ''' It maps to t54, the highest table column.
    ''' </summary>
    Private Sub Check54_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check54.CheckStateChanged
        If Check54.CheckState = System.Windows.Forms.CheckState.Checked Then
            Check54.Text = inputbox1(q1, "")

        Else
            Check54.Text = q2
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub
    ''' <summary>
    ''' The bar box sits below the grid at (200, 240) and is wider (105) than the table boxes. Its
    ''' caption is never saved: Button18_Click reads only its CheckState to fill b1 through b13.
    ''' </summary>
    Private Sub Check55_CheckStateChanged(ByVal eventSender As Object, ByVal eventArgs As EventArgs) Handles Check55.CheckStateChanged
        ' Ticking the bar leaves its caption as it is, so no prompt appears for the bar.
        If Check55.CheckState = System.Windows.Forms.CheckState.Checked Then

        Else
            ' After the bar is unticked, its caption becomes q3, "Show BAR", and no longer the
            ' designer's "SHOW BAR".
            Check55.Text = q3
        End If
        If CnclChck = True Then
            CnclChck = False
        End If
    End Sub

    ''' <summary>
    ''' The Main Menu button returns to Form1 without saving. Ticks and labels not yet submitted
    ''' through Button18_Click are not written to the database by this path.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        ' The button moves down one pixel around the Pause(0.04) call and back again, so its Top
        ' ends where it began.
        Button19.Top = Button19.Top + 1
        Call Pause(0.04)
        Button19.Top = Button19.Top - 1
        ' The form closes before Form1 is shown and activated.
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Clear All resets the screen only; the database keeps its last saved layout until Submit
    ''' Changes is pressed.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        ' Captions are reset before the boxes are unticked. Example: Check5 ticked as "12" first
        ' gets "Show table" here, then unticking it at the later step fires its handler, which
        ' sets q2, the same text. Boxes already unticked fire no event.
        Check1.Text = "Show table"
        Check2.Text = "Show table"
        Check3.Text = "Show table"
        Check4.Text = "Show table"
        Check5.Text = "Show table"
        Check6.Text = "Show table"
        Check7.Text = "Show table"
        Check8.Text = "Show table"
        Check9.Text = "Show table"
        Check10.Text = "Show table"
        Check11.Text = "Show table"
        Check12.Text = "Show table"
        Check13.Text = "Show table"
        Check14.Text = "Show table"
        Check15.Text = "Show table"
        Check16.Text = "Show table"
        Check17.Text = "Show table"
        Check18.Text = "Show table"
        Check19.Text = "Show table"
        Check20.Text = "Show table"
        Check21.Text = "Show table"
        Check22.Text = "Show table"
        Check23.Text = "Show table"
        Check24.Text = "Show table"
        Check25.Text = "Show table"
        Check26.Text = "Show table"
        Check27.Text = "Show table"
        Check28.Text = "Show table"
        Check29.Text = "Show table"
        Check30.Text = "Show table"
        Check31.Text = "Show table"
        Check32.Text = "Show table"
        Check33.Text = "Show table"
        Check34.Text = "Show table"
        Check35.Text = "Show table"
        Check36.Text = "Show table"
        Check37.Text = "Show table"
        Check38.Text = "Show table"
        Check39.Text = "Show table"
        Check40.Text = "Show table"
        Check41.Text = "Show table"
        Check42.Text = "Show table"
        Check43.Text = "Show table"
        Check44.Text = "Show table"
        Check45.Text = "Show table"
        Check46.Text = "Show table"
        Check47.Text = "Show table"
        Check48.Text = "Show table"
        Check49.Text = "Show table"
        Check50.Text = "Show table"
        Check51.Text = "Show table"
        Check52.Text = "Show table"
        Check53.Text = "Show table"
        Check54.Text = "Show table"
        ' This literal matches q3, so the bar shows the same caption whether Clear All or its own
        ' handler reset it.
        Check55.Text = "Show BAR"
        ' Unticking goes through each box's CheckStateChanged handler, which only prompts on
        ' Checked. Clearing therefore opens no input boxes, and each handler it triggers leaves
        ' CnclChck False.
        Check1.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check2.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check3.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check4.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check5.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check6.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check7.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check8.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check9.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check10.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check11.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check12.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check13.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check14.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check15.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check16.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check17.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check18.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check19.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check20.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check21.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check22.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check23.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check24.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check25.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check26.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check27.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check28.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check29.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check30.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check31.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check32.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check33.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check34.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check35.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check36.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check37.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check38.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check39.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check40.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check41.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check42.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check43.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check44.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check45.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check46.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check47.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check48.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check49.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check50.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check51.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check52.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check53.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check54.CheckState = System.Windows.Forms.CheckState.Unchecked
        Check55.CheckState = System.Windows.Forms.CheckState.Unchecked

    End Sub

    ''' <summary>
    ''' Submit Changes turns the 55 boxes into 67 values (54 table columns plus 13 bar columns) and
    ''' writes them all with a single parameterized UPDATE.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        ' b1 to b13 are the bar columns. All thirteen are set together from the one bar checkbox.
        Dim b13, b12, b11, b10, b9, b8, b7, b6, b5, b4, b3, b2, b1 As String
        Dim cn As SQLiteConnection
        Dim cmd As SQLiteCommand
        Dim cmd2 As SQLiteCommand
        ' s1 to s54 hold one value per table, in the same order as columns t1 to t54.
        Dim s1, s2, s3, s4, s5, s6, s7, s8, s9, s10 As String
        Dim s11, s12, s13, s14, s15, s16, s17, s18, s19, s20 As String
        Dim s21, s22, s23, s24, s25, s26, s27, s28, s29, s30 As String
        Dim s31, s32, s33, s34, s35, s36, s37, s38, s39, s40 As String
        Dim s41, s42, s43, s44, s45, s46, s47, s48, s49, s50 As String
        Dim s51, s52, s53, s54 As String
        ' This is the same one-pixel press movement as the other buttons, done before any database
        ' work.
        Button18.Top = Button18.Top + 1
        Call Pause(0.04)
        Button18.Top = Button18.Top - 1
        q4 = "Database Succesfully updated!"


        Call OpenFloor()
        ' The connection is only built here. It is opened later, after every value has been read
        ' from the form.
        cn = New SQLiteConnection(SQLConnectionString)
        cmd = New SQLiteCommand(SqlCommandString, cn)

        ' The rule for every table is that a ticked box saves its caption and an unticked box
        ' saves "none". Example: Check1 ticked as "Window 1" gives s1 = "Window 1". A ticked box
        ' whose caption is "none" saves the same value as an unticked one.
        If Check1.CheckState = System.Windows.Forms.CheckState.Checked Then
            s1 = Check1.Text
        Else
            s1 = "none"
        End If
        If Check2.CheckState = System.Windows.Forms.CheckState.Checked Then
            s2 = Check2.Text
        Else
            s2 = "none"
        End If
        If Check3.CheckState = System.Windows.Forms.CheckState.Checked Then
            s3 = Check3.Text
        Else
            s3 = "none"
        End If
        If Check4.CheckState = System.Windows.Forms.CheckState.Checked Then
            s4 = Check4.Text
        Else
            s4 = "none"
        End If
        If Check5.CheckState = System.Windows.Forms.CheckState.Checked Then
            s5 = Check5.Text
        Else
            s5 = "none"
        End If
        If Check6.CheckState = System.Windows.Forms.CheckState.Checked Then
            s6 = Check6.Text
        Else
            s6 = "none"
        End If
        If Check7.CheckState = System.Windows.Forms.CheckState.Checked Then
            s7 = Check7.Text
        Else
            s7 = "none"
        End If
        If Check8.CheckState = System.Windows.Forms.CheckState.Checked Then
            s8 = Check8.Text
        Else
            s8 = "none"
        End If
        ' Table 9, the end of the top row, follows the same rule. A ticked Check9 still reading
        ' "Show table" would save that caption, not "none".
        If Check9.CheckState = System.Windows.Forms.CheckState.Checked Then
            s9 = Check9.Text
        Else
            s9 = "none"
        End If
        If Check10.CheckState = System.Windows.Forms.CheckState.Checked Then
            s10 = Check10.Text
        Else
            s10 = "none"
        End If
        If Check11.CheckState = System.Windows.Forms.CheckState.Checked Then
            s11 = Check11.Text
        Else
            s11 = "none"
        End If
        If Check12.CheckState = System.Windows.Forms.CheckState.Checked Then
            s12 = Check12.Text
        Else
            s12 = "none"
        End If
        If Check13.CheckState = System.Windows.Forms.CheckState.Checked Then
            s13 = Check13.Text
        Else
            s13 = "none"
        End If
        If Check14.CheckState = System.Windows.Forms.CheckState.Checked Then
            s14 = Check14.Text
        Else
            s14 = "none"
        End If
        If Check15.CheckState = System.Windows.Forms.CheckState.Checked Then
            s15 = Check15.Text
        Else
            s15 = "none"
        End If
        If Check16.CheckState = System.Windows.Forms.CheckState.Checked Then
            s16 = Check16.Text
        Else
            s16 = "none"
        End If
        If Check17.CheckState = System.Windows.Forms.CheckState.Checked Then
            s17 = Check17.Text
        Else
            s17 = "none"
        End If
        If Check18.CheckState = System.Windows.Forms.CheckState.Checked Then
            s18 = Check18.Text
        Else
            s18 = "none"
        End If
        If Check19.CheckState = System.Windows.Forms.CheckState.Checked Then
            s19 = Check19.Text
        Else
            s19 = "none"
        End If
        ' Example: with Check20 unticked, s20 = "none", whatever its caption shows.
        If Check20.CheckState = System.Windows.Forms.CheckState.Checked Then
            s20 = Check20.Text
        Else
            s20 = "none"
        End If
        If Check21.CheckState = System.Windows.Forms.CheckState.Checked Then
            s21 = Check21.Text
        Else
            s21 = "none"
        End If
        If Check22.CheckState = System.Windows.Forms.CheckState.Checked Then
            s22 = Check22.Text
        Else
            s22 = "none"
        End If
        If Check23.CheckState = System.Windows.Forms.CheckState.Checked Then
            s23 = Check23.Text
        Else
            s23 = "none"
        End If
        If Check24.CheckState = System.Windows.Forms.CheckState.Checked Then
            s24 = Check24.Text
        Else
            s24 = "none"
        End If
        If Check25.CheckState = System.Windows.Forms.CheckState.Checked Then
            s25 = Check25.Text
        Else
            s25 = "none"
        End If
        If Check26.CheckState = System.Windows.Forms.CheckState.Checked Then
            s26 = Check26.Text
        Else
            s26 = "none"
        End If
        If Check27.CheckState = System.Windows.Forms.CheckState.Checked Then
            s27 = Check27.Text
        Else
            s27 = "none"
        End If
        If Check28.CheckState = System.Windows.Forms.CheckState.Checked Then
            s28 = Check28.Text
        Else
            s28 = "none"
        End If
        If Check29.CheckState = System.Windows.Forms.CheckState.Checked Then
            s29 = Check29.Text
        Else
            s29 = "none"
        End If
        If Check30.CheckState = System.Windows.Forms.CheckState.Checked Then
            s30 = Check30.Text
        Else
            s30 = "none"
        End If
        If Check31.CheckState = System.Windows.Forms.CheckState.Checked Then
            s31 = Check31.Text
        Else
            s31 = "none"
        End If
        If Check32.CheckState = System.Windows.Forms.CheckState.Checked Then
            s32 = Check32.Text
        Else
            s32 = "none"
        End If
        If Check33.CheckState = System.Windows.Forms.CheckState.Checked Then
            s33 = Check33.Text
        Else
            s33 = "none"
        End If
        If Check34.CheckState = System.Windows.Forms.CheckState.Checked Then
            s34 = Check34.Text
        Else
            s34 = "none"
        End If
        If Check35.CheckState = System.Windows.Forms.CheckState.Checked Then
            s35 = Check35.Text
        Else
            s35 = "none"
        End If
        If Check36.CheckState = System.Windows.Forms.CheckState.Checked Then
            s36 = Check36.Text
        Else
            s36 = "none"
        End If
        If Check37.CheckState = System.Windows.Forms.CheckState.Checked Then
            s37 = Check37.Text
        Else
            s37 = "none"
        End If
        If Check38.CheckState = System.Windows.Forms.CheckState.Checked Then
            s38 = Check38.Text
        Else
            s38 = "none"
        End If
        If Check39.CheckState = System.Windows.Forms.CheckState.Checked Then
            s39 = Check39.Text
        Else
            s39 = "none"
        End If
        If Check40.CheckState = System.Windows.Forms.CheckState.Checked Then
            s40 = Check40.Text
        Else
            s40 = "none"
        End If
        If Check41.CheckState = System.Windows.Forms.CheckState.Checked Then
            s41 = Check41.Text
        Else
            s41 = "none"
        End If
        If Check42.CheckState = System.Windows.Forms.CheckState.Checked Then
            s42 = Check42.Text
        Else
            s42 = "none"
        End If
        If Check43.CheckState = System.Windows.Forms.CheckState.Checked Then
            s43 = Check43.Text
        Else
            s43 = "none"
        End If
        If Check44.CheckState = System.Windows.Forms.CheckState.Checked Then
            s44 = Check44.Text
        Else
            s44 = "none"
        End If
        If Check45.CheckState = System.Windows.Forms.CheckState.Checked Then
            s45 = Check45.Text
        Else
            s45 = "none"
        End If
        If Check46.CheckState = System.Windows.Forms.CheckState.Checked Then
            s46 = Check46.Text
        Else
            s46 = "none"
        End If
        If Check47.CheckState = System.Windows.Forms.CheckState.Checked Then
            s47 = Check47.Text
        Else
            s47 = "none"
        End If
        If Check48.CheckState = System.Windows.Forms.CheckState.Checked Then
            s48 = Check48.Text
        Else
            s48 = "none"
        End If
        If Check49.CheckState = System.Windows.Forms.CheckState.Checked Then
            s49 = Check49.Text
        Else
            s49 = "none"
        End If
        If Check50.CheckState = System.Windows.Forms.CheckState.Checked Then
            s50 = Check50.Text
        Else
            s50 = "none"
        End If
        If Check51.CheckState = System.Windows.Forms.CheckState.Checked Then
            s51 = Check51.Text
        Else
            s51 = "none"
        End If
        If Check52.CheckState = System.Windows.Forms.CheckState.Checked Then
            s52 = Check52.Text
        Else
            s52 = "none"
        End If
        If Check53.CheckState = System.Windows.Forms.CheckState.Checked Then
            s53 = Check53.Text
        Else
            s53 = "none"
        End If
        ' This is the last table value. After this point all 54 of s1 to s54 have been assigned,
        ' so none is passed to the command unset.
        If Check54.CheckState = System.Windows.Forms.CheckState.Checked Then
            s54 = Check54.Text
        Else
            s54 = "none"
        End If

        ' The bar is all-or-nothing: one checkbox drives thirteen columns, and no single bar
        ' column can be switched on alone.
        If Check55.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' A ticked bar stores each column's own name as its value, for example b7 = "b7".
            b1 = "b1"
            b2 = "b2"
            b3 = "b3"
            b4 = "b4"
            b5 = "b5"
            b6 = "b6"
            b7 = "b7"
            b8 = "b8"
            b9 = "b9"
            b10 = "b10"
            b11 = "b11"
            b12 = "b12"
            b13 = "b13"
        Else
            ' An unticked bar stores "none" in all thirteen columns, the same marker unticked
            ' tables use.
            b1 = "none"
            b2 = "none"
            b3 = "none"
            b4 = "none"
            b5 = "none"
            b6 = "none"
            b7 = "none"
            b8 = "none"
            b9 = "none"
            b10 = "none"
            b11 = "none"
            b12 = "none"
            b13 = "none"
        End If
        ' The connection opens only now, after every value has been gathered from the controls.
        Try
        cn.Open()
        ' The table name comes from TableString by concatenation, while the values travel only as
        ' parameters. With no WHERE clause, the statement sets these 67 columns on every row of
        ' that table.
        cmd2 = New SQLiteCommand("UPDATE " & TableString & " SET t1 = @t1, t2= @t2," & _
        "t3 = @t3,t4 = @t4, t5 = @t5, t6 = @t6, t7 = @t7, t8 = @t8, t9 = @t9, t10 = @t10, " & _
         "t11 = @t11, t12 = @t12, t13 = @t13, t14 = @t14, t15 = @t15, t16 = @t16, t17 = @t17, " & _
        "t18 = @t18, t19 = @t19, t20 = @t20, t21 = @t21, t22 = @t22, " & _
         "t23 = @t23, t24 = @t24, t25 = @t25, t26 = @t26, t27 = @t27, t28 = @t28, t29 = @t29," & _
        " t30 = @t30, t31 = @t31, t32 = @t32, t33 = @t33, t34 = @t34, t35 = @t35, t36 = @t36, " & _
         "t37 = @t37, t38 = @t38, t39 = @t39, t40 = @t40, t41 = @t41, t42 = @t42, t43 = @t43," & _
        "t44 = @t44, t45 = @t45, t46 = @t46, t47 = @t47, t48 = @t48, t49 = @t49, t50 = @t50, " & _
         "t51 = @t51, t52 = @t52, t53 = @t53, t54 = @t54, b1 = @b1, b2 = @b2, b3 = @b3, " & _
         "b4 = @b4, b5 = @b5, b6 = @b6, b7 = @b7, b8 = @b8, b9 = @b9, b10 = @b10, b11 = @b11, " & _
         "b12 = @b12, b13 = @b13", cn)
        ' AddWithValue binds by name, so each @tN must match its placeholder in the UPDATE text.
        ' The values are strings, so SQLite receives text.
        cmd2.Parameters.AddWithValue("@t1", s1)
        cmd2.Parameters.AddWithValue("@t2", s2)
        cmd2.Parameters.AddWithValue("@t3", s3)
        cmd2.Parameters.AddWithValue("@t4", s4)
        cmd2.Parameters.AddWithValue("@t5", s5)
        cmd2.Parameters.AddWithValue("@t6", s6)
        cmd2.Parameters.AddWithValue("@t7", s7)
        cmd2.Parameters.AddWithValue("@t8", s8)
        cmd2.Parameters.AddWithValue("@t9", s9)
        cmd2.Parameters.AddWithValue("@t10", s10)
        cmd2.Parameters.AddWithValue("@t11", s11)
        cmd2.Parameters.AddWithValue("@t12", s12)
        cmd2.Parameters.AddWithValue("@t13", s13)
        cmd2.Parameters.AddWithValue("@t14", s14)
        cmd2.Parameters.AddWithValue("@t15", s15)
        cmd2.Parameters.AddWithValue("@t16", s16)
        cmd2.Parameters.AddWithValue("@t17", s17)
        cmd2.Parameters.AddWithValue("@t18", s18)
        cmd2.Parameters.AddWithValue("@t19", s19)
        cmd2.Parameters.AddWithValue("@t20", s20)
        cmd2.Parameters.AddWithValue("@t21", s21)
        cmd2.Parameters.AddWithValue("@t22", s22)
        cmd2.Parameters.AddWithValue("@t23", s23)
        cmd2.Parameters.AddWithValue("@t24", s24)
        cmd2.Parameters.AddWithValue("@t25", s25)
        cmd2.Parameters.AddWithValue("@t26", s26)
        cmd2.Parameters.AddWithValue("@t27", s27)
        cmd2.Parameters.AddWithValue("@t28", s28)
        cmd2.Parameters.AddWithValue("@t29", s29)
        cmd2.Parameters.AddWithValue("@t30", s30)
        cmd2.Parameters.AddWithValue("@t31", s31)
        cmd2.Parameters.AddWithValue("@t32", s32)
        cmd2.Parameters.AddWithValue("@t33", s33)
        cmd2.Parameters.AddWithValue("@t34", s34)
        cmd2.Parameters.AddWithValue("@t35", s35)
        cmd2.Parameters.AddWithValue("@t36", s36)
        cmd2.Parameters.AddWithValue("@t37", s37)
        cmd2.Parameters.AddWithValue("@t38", s38)
        cmd2.Parameters.AddWithValue("@t39", s39)
        cmd2.Parameters.AddWithValue("@t40", s40)
        cmd2.Parameters.AddWithValue("@t41", s41)
        cmd2.Parameters.AddWithValue("@t42", s42)
        cmd2.Parameters.AddWithValue("@t43", s43)
        cmd2.Parameters.AddWithValue("@t44", s44)
        cmd2.Parameters.AddWithValue("@t45", s45)
        cmd2.Parameters.AddWithValue("@t46", s46)
        cmd2.Parameters.AddWithValue("@t47", s47)
        cmd2.Parameters.AddWithValue("@t48", s48)
        cmd2.Parameters.AddWithValue("@t49", s49)
        cmd2.Parameters.AddWithValue("@t50", s50)
        cmd2.Parameters.AddWithValue("@t51", s51)
        cmd2.Parameters.AddWithValue("@t52", s52)
        cmd2.Parameters.AddWithValue("@t53", s53)
        cmd2.Parameters.AddWithValue("@t54", s54)
        ' The bar parameters follow the 54 table parameters, giving 54 + 13 = 67 parameters for 67
        ' placeholders.
        cmd2.Parameters.AddWithValue("@b1", b1)
        cmd2.Parameters.AddWithValue("@b2", b2)
        cmd2.Parameters.AddWithValue("@b3", b3)
        cmd2.Parameters.AddWithValue("@b4", b4)
        cmd2.Parameters.AddWithValue("@b5", b5)
        cmd2.Parameters.AddWithValue("@b6", b6)
        cmd2.Parameters.AddWithValue("@b7", b7)
        cmd2.Parameters.AddWithValue("@b8", b8)
        cmd2.Parameters.AddWithValue("@b9", b9)
        cmd2.Parameters.AddWithValue("@b10", b10)
        cmd2.Parameters.AddWithValue("@b11", b11)
        cmd2.Parameters.AddWithValue("@b12", b12)
        cmd2.Parameters.AddWithValue("@b13", b13)
        ' One ExecuteNonQuery writes the whole layout, so the floor plan is saved as a single
        ' statement, not 67 separate ones.
        cmd2.ExecuteNonQuery()

        Finally
        ' The connection closes before the message box appears, so it is not held open while the
        ' dialog waits for the user.
        cn.Close()
        If cmd2 IsNot Nothing Then cmd2.Dispose()
        cmd.Dispose()
        cn.Dispose()
        End Try

        ' The success message appears only after ExecuteNonQuery has returned without throwing;
        ' the title is fixed.
        MsgBox(q4, MsgBoxStyle.Information, "Restaurant Maid")
    End Sub

    ''' <summary>
    ''' Load fills the text fields that every checkbox handler and Clear All depend on.
    ''' </summary>
    Private Sub Form52_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        ' The designer sets StartPosition to Manual with Location (13, 61). CenterForm is then
        ' called with this form when it loads.
        Call CenterForm(Me)
        ' This prompt is shown each time any table box is ticked.
        q1 = "Enter the table number or other designation you may need for this table: "
        ' This value is identical to the designer caption, so unticking a box restores exactly the
        ' start-up text.
        q2 = "Show table"
        ' This differs in letter case from the designer's "SHOW BAR", so the bar caption changes
        ' case once the bar is unticked or cleared.
        q3 = "Show BAR"
    End Sub
End Class
