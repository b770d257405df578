''' <summary>
''' The "Multiple Funding" payment. Form1 puts the total in Label6 and in front of Label8, which
''' then shows what is still to be split. The total is split over up to three cards (Text1 to Text3),
''' a check (Text5) and cash (Text4). OK needs the parts to add up to the total; it hands the card
''' parts to chargeit through Form50Text1..3 and charge1..3, records the split in MultiPayAmnts as
''' "CC=x;Chk=y;Cash=z;" for the reports, and chargeit takes the cash part from Text4 once no card
''' is left to charge. Cancel drops the split.
''' </summary>
Partial Friend Class Form50

    Private Sub Amounts_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text1.TextChanged, Text2.TextChanged, Text3.TextChanged, Text5.TextChanged, Text4.TextChanged
        If IsNumeric(Label6.Text) Then Label8.Text = FormatNumber(CDbl(Label6.Text) - Part(Text1) - Part(Text2) - Part(Text3) - Part(Text5) - Part(Text4), Decimals1) & " left to split"
    End Sub

    ' A blank box counts as 0, and so does one that holds no number (OK refuses it).
    Private Function Part(ByVal box As TextBox) As Double
        If IsNumeric(Trim(box.Text)) Then Return Math.Round(CDbl(Trim(box.Text)), Decimals1)
        Return 0
    End Function

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim box As TextBox
        For Each box In New TextBox() {Text1, Text2, Text3, Text5, Text4}
            If Trim(box.Text) <> "" And (Not IsNumeric(Trim(box.Text)) OrElse CDbl(Trim(box.Text)) < 0) Then
                MsgBox("Please enter the amounts as numbers!", MsgBoxStyle.Critical, "Error")
                box.Focus()
                Exit Sub
            End If
        Next
        If Math.Round(Part(Text1) + Part(Text2) + Part(Text3) + Part(Text5) + Part(Text4), Decimals1) <> Math.Round(CDbl(Label6.Text), Decimals1) Then
            MsgBox("The amounts must add up to the total of " & FormatNumber(CDbl(Label6.Text), Decimals1) & "!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If

        Form50Text1 = CStr(Part(Text1))
        Form50Text2 = CStr(Part(Text2))
        Form50Text3 = CStr(Part(Text3))
        charge1 = Part(Text1) > 0
        charge2 = Part(Text2) > 0
        charge3 = Part(Text3) > 0
        MultiPayAmnts = ""
        For Each box In New TextBox() {Text1, Text2, Text3}
            If Part(box) > 0 Then MultiPayAmnts = MultiPayAmnts & "CC=" & FormatNumber(Part(box), Decimals1, , , TriState.False) & ";"
        Next
        If Part(Text5) > 0 Then MultiPayAmnts = MultiPayAmnts & "Chk=" & FormatNumber(Part(Text5), Decimals1, , , TriState.False) & ";"
        If Part(Text4) > 0 Then MultiPayAmnts = MultiPayAmnts & "Cash=" & FormatNumber(Part(Text4), Decimals1, , , TriState.False) & ";"
        Text4.Text = CStr(Part(Text4))

        ' The card forms open as dialogs, so this window must not stay on top of them.
        Me.TopMost = False
        chargeit()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        MultiPayAmnts = ""
        charge1 = False
        charge2 = False
        charge3 = False
        Me.Close()
    End Sub
End Class
