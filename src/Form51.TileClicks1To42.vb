Partial Class Form51
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every table has up to three click handlers, and all of them end in the same path.
    ''' ImageN_Click and LabelN_Click copy LabelN.Text into tn, then bring up the Form53 default
    ''' instance and write the trimmed text into its Text3 box. Image2NN_Click simply calls
    ''' ImageN_Click, so no handler other than the ImageN and LabelN pairs touches Form53. The
    ''' label's text, not the control that was clicked, decides the table number that is sent. tn is
    ''' overwritten on every click, so the last table clicked is the one recorded. Text3 is always
    ''' written after Show and Activate, never before.
    ''' </summary>
    Private Sub Image1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image1.Click
        ' The number comes from the label even when the picture was clicked. If Label1 is empty,
        ' tn is empty and Text3 ends up blank.
        tn = Label1.Text
        ' Form53 here is the Visual Basic default instance, so every handler on this screen drives
        ' the same order form object rather than a new one per click. A Form53 that has been
        ' closed is re-created on its next access.
        With Form53
            ' Show does nothing harmful when Form53 is already visible. On first use it raises
            ' Form53's Load before returning, so Load code runs before Text3 receives the table
            ' number below.
            .Show()
            ' Activate brings the order form in front of this floor screen when the form was
            ' already open behind it.
            .Activate()
            ' Written last and trimmed. For example, a label text of "  1 " becomes "1". Whatever
            ' was already in Text3 is replaced, not appended to.
            .Text3.Text = Trim(tn)
        End With
    End Sub
    ''' <summary>
    ''' This repeats Image1_Click line for line. A change to how a table is sent must therefore be
    ''' made here, in Image1_Click, and in every other table's pair.
    ''' </summary>
    Private Sub Label1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label1.Click
        tn = Label1.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)
        End With
    End Sub
    ''' <summary>
    ''' The sender and the fresh EventArgs exist only to fit the handler signature, and Image1_Click
    ''' reads neither. Because this is a direct call, other handlers attached to Image1.Click do not
    ''' run.
    ''' </summary>
    Private Sub Image201_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image201.Click
        Image1_Click(Image1, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Table 2 follows the same path as table 1, with Label2 as the source of the number.
    ''' </summary>
    Private Sub Image2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image2.Click
        tn = Label2.Text
        With Form53
            .Show()
            .Activate()
            ' For example, Label2 text "2 " puts "2" in Text3.
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Clicking Label2 or Image2 gives the same result because both read Label2.Text, not the
    ''' sender.
    ''' </summary>
    Private Sub Label2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label2.Click
        tn = Label2.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' This routes through Image2_Click, so Image202 needs no copy of the Form53 code.
    ''' </summary>
    Private Sub Image202_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image202.Click
        Image2_Click(Image2, New System.EventArgs())
    End Sub
    Private Sub Image3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image3.Click
        ' Trim removes spaces only at the ends. A label reading "3 A" would reach Text3 unchanged
        ' as "3 A".
        tn = Label3.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Table 3's label click; it has the same effect as Image3_Click.
    ''' </summary>
    Private Sub Label3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label3.Click
        tn = Label3.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Relies on Image3_Click staying Private within this class. Both handlers belong to this
    ''' class, so the call compiles regardless of access.
    ''' </summary>
    Private Sub Image203_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image203.Click
        Image3_Click(Image3, New System.EventArgs())
    End Sub
    Private Sub Image4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image4.Click
        ' tn keeps this value after the handler returns, until the next table click overwrites it.
        tn = Label4.Text
        With Form53
            .Show()
            .Activate()
            ' If Form53 has a TextChanged handler on Text3, it runs at this assignment, after the
            ' form is already shown.
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Table 4's label click, which reads the same Label4 text as the picture.
    ''' </summary>
    Private Sub Label4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label4.Click
        tn = Label4.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Clicking the alternate picture for table 4 always ends in Image4_Click.
    ''' </summary>
    Private Sub Image204_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image204.Click
        Image4_Click(Image4, New System.EventArgs())
    End Sub

    Private Sub Image5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image5.Click
        ' Table 5's number is taken from whatever Label5 shows at the moment of the click.
        tn = Label5.Text
        With Form53
            .Show()
            .Activate()
            ' Clicking table 5 after table 4 replaces "4" in Text3 with "5"; only one table number
            ' is held at a time.
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' The same path as Image5_Click, using Label5's text.
    ''' </summary>
    Private Sub Label5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label5.Click
        tn = Label5.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Forwards to Image5_Click, which does all the work.
    ''' </summary>
    Private Sub Image205_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image205.Click
        Image5_Click(Image5, New System.EventArgs())
    End Sub

    Private Sub Image6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image6.Click
        ' Table 6 reads Label6 rather than the clicked picture's own properties.
        tn = Label6.Text
        With Form53
            ' If Form53 was hidden rather than closed, Show makes it visible again with its other
            ' fields as they were left.
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label6 click, with the same effect as the picture.
    ''' </summary>
    Private Sub Label6_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label6.Click
        tn = Label6.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Image206 gets table 6 only because this call names Image6_Click. Pointing it at another
    ''' handler would send that table's label instead.
    ''' </summary>
    Private Sub Image206_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image206.Click
        Image6_Click(Image6, New System.EventArgs())
    End Sub

    Private Sub Image7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image7.Click
        ' Table 7 follows the same three-step path: record, show, fill Text3.
        tn = Label7.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Declaration order does not matter. This handler precedes Label7_Click, but the Handles
    ''' clauses alone decide which control triggers which method.
    ''' </summary>
    Private Sub Image207_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image207.Click
        Image7_Click(Image7, New System.EventArgs())
    End Sub
    Private Sub Label7_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label7.Click

        ' Label7's click reads its own text, so it matches the picture exactly.
        tn = Label7.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    Private Sub Image8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image8.Click
        ' Table 8's number, taken from Label8.
        tn = Label8.Text
        With Form53
            .Show()
            .Activate()
            ' Show and Activate both run first, so the order form is on screen before "8" or
            ' whatever Label8 holds appears.
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label8 click; identical effect.
    ''' </summary>
    Private Sub Label8_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label8.Click
        tn = Label8.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' The alternate picture for table 8 delegates to Image8_Click.
    ''' </summary>
    Private Sub Image208_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image208.Click
        Image8_Click(Image8, New System.EventArgs())
    End Sub

    Private Sub Image9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image9.Click
        ' Table 9 reads Label9.
        tn = Label9.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label9 click, the same as the picture.
    ''' </summary>
    Private Sub Label9_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label9.Click
        tn = Label9.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' The alternate picture for table 9 reuses Image9_Click.
    ''' </summary>
    Private Sub Image209_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image209.Click
        Image9_Click(Image9, New System.EventArgs())
    End Sub

    Private Sub Image10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image10.Click
        ' For table 10 onward the label text has two digits, for example "10"; Trim does not pad
        ' or shorten it.
        tn = Label10.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label10 click; identical to Image10_Click.
    ''' </summary>
    Private Sub Label10_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label10.Click
        tn = Label10.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Forwards to Image10_Click.
    ''' </summary>
    Private Sub Image210_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image210.Click
        Image10_Click(Image10, New System.EventArgs())
    End Sub

    Private Sub Image11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image11.Click
        ' Table 11 reads Label11.
        tn = Label11.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label11 click, the same path.
    ''' </summary>
    Private Sub Label11_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label11.Click
        tn = Label11.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 11.
    ''' </summary>
    Private Sub Image211_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image211.Click
        Image11_Click(Image11, New System.EventArgs())
    End Sub

    Private Sub Image12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image12.Click
        ' Table 12 reads Label12.
        tn = Label12.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label12 click; identical effect.
    ''' </summary>
    Private Sub Label12_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label12.Click
        tn = Label12.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 12, forwarding to Image12_Click.
    ''' </summary>
    Private Sub Image212_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image212.Click
        Image12_Click(Image12, New System.EventArgs())
    End Sub

    Private Sub Image13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image13.Click
        ' Table 13 reads Label13.
        tn = Label13.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label13 click.
    ''' </summary>
    Private Sub Label13_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label13.Click
        tn = Label13.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 13.
    ''' </summary>
    Private Sub Image213_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image213.Click
        Image13_Click(Image13, New System.EventArgs())
    End Sub

    Private Sub Image14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image14.Click
        ' Table 14 reads Label14.
        tn = Label14.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label14 click.
    ''' </summary>
    Private Sub Label14_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label14.Click
        tn = Label14.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 14.
    ''' </summary>
    Private Sub Image214_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image214.Click
        Image14_Click(Image14, New System.EventArgs())
    End Sub

    Private Sub Image15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image15.Click
        ' Table 15 reads Label15.
        tn = Label15.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label15 click.
    ''' </summary>
    Private Sub Label15_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label15.Click
        tn = Label15.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 15.
    ''' </summary>
    Private Sub Image215_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image215.Click
        Image15_Click(Image15, New System.EventArgs())
    End Sub

    Private Sub Image16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image16.Click
        ' Table 16 reads Label16.
        tn = Label16.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label16 click.
    ''' </summary>
    Private Sub Label16_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label16.Click
        tn = Label16.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 16.
    ''' </summary>
    Private Sub Image216_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image216.Click
        Image16_Click(Image16, New System.EventArgs())
    End Sub

    Private Sub Image17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image17.Click
        ' Table 17 reads Label17.
        tn = Label17.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label17 click.
    ''' </summary>
    Private Sub Label17_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label17.Click
        tn = Label17.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 17.
    ''' </summary>
    Private Sub Image217_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image217.Click
        Image17_Click(Image17, New System.EventArgs())
    End Sub

    Private Sub Image18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image18.Click
        ' Table 18 reads Label18.
        tn = Label18.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label18 click.
    ''' </summary>
    Private Sub Label18_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label18.Click
        tn = Label18.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 18.
    ''' </summary>
    Private Sub Image218_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image218.Click
        Image18_Click(Image18, New System.EventArgs())
    End Sub

    Private Sub Image19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image19.Click
        ' Table 19 reads Label19.
        tn = Label19.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label19 click.
    ''' </summary>
    Private Sub Label19_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label19.Click
        tn = Label19.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 19.
    ''' </summary>
    Private Sub Image219_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image219.Click
        Image19_Click(Image19, New System.EventArgs())
    End Sub

    Private Sub Image20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image20.Click
        ' Table 20 reads Label20.
        tn = Label20.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label20 click.
    ''' </summary>
    Private Sub Label20_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label20.Click
        tn = Label20.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 20.
    ''' </summary>
    Private Sub Image220_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image220.Click
        Image20_Click(Image20, New System.EventArgs())
    End Sub

    Private Sub Image21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image21.Click
        ' Table 21 reads Label21.
        tn = Label21.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label21 click.
    ''' </summary>
    Private Sub Label21_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label21.Click
        tn = Label21.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 21.
    ''' </summary>
    Private Sub Image221_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image221.Click
        Image21_Click(Image21, New System.EventArgs())
    End Sub

    Private Sub Image22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image22.Click
        ' Table 22 reads Label22.
        tn = Label22.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label22 click.
    ''' </summary>
    Private Sub Label22_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label22.Click
        tn = Label22.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 22.
    ''' </summary>
    Private Sub Image222_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image222.Click
        Image22_Click(Image22, New System.EventArgs())
    End Sub

    Private Sub Image23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image23.Click
        ' Table 23 reads Label23.
        tn = Label23.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label23 click.
    ''' </summary>
    Private Sub Label23_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label23.Click
        tn = Label23.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 23.
    ''' </summary>
    Private Sub Image223_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image223.Click
        Image23_Click(Image23, New System.EventArgs())
    End Sub

    Private Sub Image24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image24.Click
        ' Table 24 reads Label24.
        tn = Label24.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label24 click.
    ''' </summary>
    Private Sub Label24_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label24.Click
        tn = Label24.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 24.
    ''' </summary>
    Private Sub Image224_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image224.Click
        Image24_Click(Image24, New System.EventArgs())
    End Sub

    Private Sub Image25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image25.Click
        ' Table 25 reads Label25.
        tn = Label25.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label25 click.
    ''' </summary>
    Private Sub Label25_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label25.Click
        tn = Label25.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 25.
    ''' </summary>
    Private Sub Image225_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image225.Click
        Image25_Click(Image25, New System.EventArgs())
    End Sub

    Private Sub Image26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image26.Click
        ' Table 26 reads Label26.
        tn = Label26.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label26 click.
    ''' </summary>
    Private Sub Label26_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label26.Click
        tn = Label26.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 26.
    ''' </summary>
    Private Sub Image226_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image226.Click
        Image26_Click(Image26, New System.EventArgs())
    End Sub

    Private Sub Image27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image27.Click
        ' Table 27 reads Label27.
        tn = Label27.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' The lowercase method name is harmless because Visual Basic identifiers are case-insensitive,
    ''' and the Handles clause wires it to Label27.Click.
    ''' </summary>
    Private Sub label27_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label27.Click
        tn = Label27.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 27.
    ''' </summary>
    Private Sub Image227_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image227.Click
        Image27_Click(Image27, New System.EventArgs())
    End Sub

    Private Sub Image28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image28.Click
        ' Table 28 reads Label28.
        tn = Label28.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label28 click.
    ''' </summary>
    Private Sub Label28_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label28.Click
        tn = Label28.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 28.
    ''' </summary>
    Private Sub Image228_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image228.Click
        Image28_Click(Image28, New System.EventArgs())
    End Sub

    Private Sub Image29_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image29.Click
        ' Table 29 reads Label29.
        tn = Label29.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label29 click.
    ''' </summary>
    Private Sub Label29_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label29.Click
        tn = Label29.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 29.
    ''' </summary>
    Private Sub Image229_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image229.Click
        Image29_Click(Image29, New System.EventArgs())
    End Sub

    Private Sub Image30_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image30.Click
        ' Table 30 reads Label30.
        tn = Label30.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label30 click.
    ''' </summary>
    Private Sub Label30_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label30.Click
        tn = Label30.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 30.
    ''' </summary>
    Private Sub Image230_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image230.Click
        Image30_Click(Image30, New System.EventArgs())
    End Sub

    Private Sub Image31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image31.Click
        ' Table 31 reads Label31.
        tn = Label31.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label31 click.
    ''' </summary>
    Private Sub Label31_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label31.Click
        tn = Label31.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 31.
    ''' </summary>
    Private Sub Image231_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image231.Click
        Image31_Click(Image31, New System.EventArgs())
    End Sub

    Private Sub Image32_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image32.Click
        ' Table 32 reads Label32.
        tn = Label32.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Like label27_Click, the lowercase name changes nothing; Handles Label32.Click is what
    ''' connects it.
    ''' </summary>
    Private Sub label32_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label32.Click
        tn = Label32.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 32.
    ''' </summary>
    Private Sub Image232_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image232.Click
        Image32_Click(Image32, New System.EventArgs())
    End Sub

    Private Sub Image33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image33.Click
        ' Table 33 reads Label33.
        tn = Label33.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label33 click.
    ''' </summary>
    Private Sub Label33_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label33.Click
        tn = Label33.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 33.
    ''' </summary>
    Private Sub Image233_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image233.Click
        Image33_Click(Image33, New System.EventArgs())
    End Sub

    Private Sub Image34_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image34.Click
        ' Table 34 reads Label34.
        tn = Label34.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label34 click.
    ''' </summary>
    Private Sub Label34_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label34.Click
        tn = Label34.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 34.
    ''' </summary>
    Private Sub Image234_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image234.Click
        Image34_Click(Image34, New System.EventArgs())
    End Sub

    Private Sub Image35_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image35.Click
        ' Table 35 reads Label35.
        tn = Label35.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label35 click.
    ''' </summary>
    Private Sub Label35_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label35.Click
        tn = Label35.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 35.
    ''' </summary>
    Private Sub Image235_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image235.Click
        Image35_Click(Image35, New System.EventArgs())
    End Sub

    Private Sub Image36_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image36.Click
        ' Table 36 reads Label36.
        tn = Label36.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label36 click.
    ''' </summary>
    Private Sub Label36_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label36.Click
        tn = Label36.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 36.
    ''' </summary>
    Private Sub Image236_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image236.Click
        Image36_Click(Image36, New System.EventArgs())
    End Sub

    Private Sub Image37_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image37.Click
        ' Table 37 reads Label37.
        tn = Label37.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label37 click.
    ''' </summary>
    Private Sub Label37_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label37.Click
        tn = Label37.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 37.
    ''' </summary>
    Private Sub Image237_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image237.Click
        Image37_Click(Image37, New System.EventArgs())
    End Sub

    Private Sub Image38_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image38.Click
        ' Table 38 reads Label38.
        tn = Label38.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label38 click.
    ''' </summary>
    Private Sub Label38_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label38.Click
        tn = Label38.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 38.
    ''' </summary>
    Private Sub Image238_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image238.Click
        Image38_Click(Image38, New System.EventArgs())
    End Sub

    Private Sub Image39_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image39.Click
        ' Table 39 reads Label39.
        tn = Label39.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label39 click.
    ''' </summary>
    Private Sub Label39_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label39.Click
        tn = Label39.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 39.
    ''' </summary>
    Private Sub Image239_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image239.Click
        Image39_Click(Image39, New System.EventArgs())
    End Sub

    Private Sub Image40_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image40.Click
        ' Table 40 reads Label40.
        tn = Label40.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label40 click.
    ''' </summary>
    Private Sub Label40_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label40.Click
        tn = Label40.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 40.
    ''' </summary>
    Private Sub Image240_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image240.Click
        Image40_Click(Image40, New System.EventArgs())
    End Sub

    Private Sub Image41_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image41.Click
        ' Table 41 reads Label41.
        tn = Label41.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Label41 click.
    ''' </summary>
    Private Sub Label41_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label41.Click
        tn = Label41.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' Alternate picture for table 41, the last forwarding handler in the class.
    ''' </summary>
    Private Sub Image241_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image241.Click
        Image41_Click(Image41, New System.EventArgs())
    End Sub

    ''' <summary>
    ''' Table 42 is reached only through its picture and its label; no Image2NN handler forwards
    ''' here.
    ''' </summary>
    Private Sub Image42_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Image42.Click
        ' As with every table, Label42's text at click time is what reaches Form53.
        tn = Label42.Text
        With Form53
            .Show()
            .Activate()
            .Text3.Text = Trim(tn)

        End With
    End Sub
    ''' <summary>
    ''' The last handler in the class. It follows the same record, show, activate and fill order as
    ''' all the others.
    ''' </summary>
    Private Sub Label42_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Label42.Click
        tn = Label42.Text
        With Form53
            .Show()
            .Activate()
            ' After this assignment, Text3 on the order form holds Label42's trimmed text, and tn
            ' holds the untrimmed original.
            .Text3.Text = Trim(tn)

        End With
    End Sub

End Class
