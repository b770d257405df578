Imports Word = Microsoft.Office.Interop.Word

Partial Friend Class Form64
    Inherits System.Windows.Forms.Form

    Private Sub Form64_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        ' The makers of the labels ImgUnOpt9_Click lists (Array1), for Combo6_SelectedValueChanged.
        Combo6.Items.Clear()
        Combo6.Items.AddRange(New Object() {"All", "Avery", "Dymo", "Office Depot", "Staples"})
    End Sub

    ''' <summary>
    ''' Options 1 to 7 choose which customers Button17_Click lists; clicking one selects it alone.
    ''' </summary>
    Private Sub ImgUnOpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt1.Click, ImgUnOpt2.Click, ImgUnOpt3.Click, ImgUnOpt4.Click, ImgUnOpt5.Click, ImgUnOpt6.Click, ImgUnOpt7.Click
        Dim Opt() As PictureBox = {ImgOpt1, ImgOpt2, ImgOpt3, ImgOpt4, ImgOpt5, ImgOpt6, ImgOpt7}
        Dim UnOpt() As PictureBox = {ImgUnOpt1, ImgUnOpt2, ImgUnOpt3, ImgUnOpt4, ImgUnOpt5, ImgUnOpt6, ImgUnOpt7}
        Dim i As Integer
        For i = 0 To 6
            Opt(i).Visible = UnOpt(i) Is sender
            UnOpt(i).Visible = UnOpt(i) IsNot sender
        Next i
    End Sub

    ''' <summary>
    ''' Option 8 (the list only) is the pair of option 9 (ImgUnOpt9_Click): it hides the label choice.
    ''' </summary>
    Private Sub ImgUnOpt8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnOpt8.Click
        ImgOpt8.Visible = True
        ImgUnOpt8.Visible = False
        ImgOpt9.Visible = False
        ImgUnOpt9.Visible = True
        ComboBox1.Visible = False
        Text11.Visible = False
        Label5.Visible = False
    End Sub

    ''' <summary>
    ''' Check boxes 1 to 4 leave out the customers whose zip, state, country or comments match
    ''' Text10 to Text7; boxes 5 to 7 add the address, e-mail and phones to each entry.
    ''' </summary>
    Private Sub ImgChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgChk1.Click, ImgChk2.Click, ImgChk3.Click, ImgChk4.Click, ImgChk5.Click, ImgChk6.Click, ImgChk7.Click
        Dim Chk() As PictureBox = {ImgChk1, ImgChk2, ImgChk3, ImgChk4, ImgChk5, ImgChk6, ImgChk7}
        Dim UnChk() As PictureBox = {ImgUnChk1, ImgUnChk2, ImgUnChk3, ImgUnChk4, ImgUnChk5, ImgUnChk6, ImgUnChk7}
        Dim i As Integer = Array.IndexOf(Chk, sender)
        Chk(i).Visible = False
        UnChk(i).Visible = True
    End Sub

    Private Sub ImgUnChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ImgUnChk1.Click, ImgUnChk2.Click, ImgUnChk3.Click, ImgUnChk4.Click, ImgUnChk5.Click, ImgUnChk6.Click, ImgUnChk7.Click
        Dim Chk() As PictureBox = {ImgChk1, ImgChk2, ImgChk3, ImgChk4, ImgChk5, ImgChk6, ImgChk7}
        Dim UnChk() As PictureBox = {ImgUnChk1, ImgUnChk2, ImgUnChk3, ImgUnChk4, ImgUnChk5, ImgUnChk6, ImgUnChk7}
        Dim i As Integer = Array.IndexOf(UnChk, sender)
        UnChk(i).Visible = False
        Chk(i).Visible = True
    End Sub

    ''' <summary>
    ''' Lists in ComboBox1 only the labels of the maker chosen in Combo6 ("All" lists them all). The
    ''' labels are there once option 9 has started Word and filled Array1.
    ''' </summary>
    Private Sub Combo6_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Combo6.SelectedValueChanged
        Dim i As Integer
        If Array1(0) Is Nothing Then Exit Sub
        ComboBox1.BeginUpdate()
        ComboBox1.Items.Clear()
        For i = 0 To 494
            If Combo6.SelectedIndex <= 0 Or Mid(Array1(i), 14).StartsWith(Combo6.Text & " ") Then
                ComboBox1.Items.Add(Mid(Array1(i), 14))
            End If
        Next i
        ComboBox1.EndUpdate()
    End Sub

    ''' <summary>
    ''' Selects in ComboBox1 the first label whose name holds the typed text, e.g. "5160".
    ''' </summary>
    Private Sub Text15_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Text15.TextChanged
        Dim i As Integer
        If Trim(Text15.Text) = "" Then Exit Sub
        For i = 0 To ComboBox1.Items.Count - 1
            If InStr(ComboBox1.Items(i).ToString, Trim(Text15.Text), CompareMethod.Text) > 0 Then
                ComboBox1.SelectedIndex = i
                Exit For
            End If
        Next i
    End Sub

    ''' <summary>
    ''' Makes the labels: Button17_Click writes the chosen customers to MMD.txt and MailMerge turns
    ''' that file into a Word label document. Option 9 starts Word and offers the labels.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Pause(0.04)
        Button1.Top = Button1.Top - 1
        If ImgOpt9.Visible = False Or oApp Is Nothing Then
            MsgBox("Please choose ""Mailing labels (Microsoft Word)"" first.", vbCritical, "Error")
        ElseIf Trim(ComboBox1.Text) = "" And Trim(Text11.Text) = "" Then
            MsgBox("Please choose a label first.", vbCritical, "Error")
        Else
            Button17_Click(Button17, New System.EventArgs)
            MailMerge()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Top = Button2.Top + 1
        Pause(0.04)
        Button2.Top = Button2.Top - 1
        System.Diagnostics.Process.Start(Application.StartupPath & "\KeyboardExecuter.exe")
    End Sub

    ''' <summary>
    ''' Empties the list and the typed values and goes back to all customers, nothing excluded.
    ''' </summary>
    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button18.Click
        Button18.Top = Button18.Top + 1
        Pause(0.04)
        Button18.Top = Button18.Top - 1
        For Each Box As TextBox In New TextBox() {Text1, Text2, Text3, Text4, Text5, Text6, Text7, Text8, Text9, Text10, Text12}
            Box.Text = ""
        Next
        ImgUnOpt_Click(ImgUnOpt2, New System.EventArgs)
        For Each Chk As PictureBox In New PictureBox() {ImgChk1, ImgChk2, ImgChk3, ImgChk4}
            If Chk.Visible Then ImgChk_Click(Chk, New System.EventArgs)
        Next
    End Sub

    ''' <summary>
    ''' Prints the list as shown in Text12 on the reports printer.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        Button19.Top = Button19.Top + 1
        Pause(0.04)
        Button19.Top = Button19.Top - 1
        ReportsPrintSet()
        For Each Line As String In Split(Text12.Text, vbCrLf)
            SharePrinter.Printer.Print(Line)
        Next
        SharePrinter.Printer.EndDoc()
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        Button20.Top = Button20.Top + 1
        Pause(0.04)
        Button20.Top = Button20.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    ''' <summary>
    ''' Builds one label layout from merge fields, keeps it as an autotext entry, empties the main
    ''' document, then turns it into a label main document that reuses the layout by name before
    ''' merging.
    ''' </summary>
    Private Sub MailMerge()
        ' This sub does:
        '        - Creates a Mail Merge Main document
        '        - Uses a data file as the source of data
        '        - Adds merge fields for the selected groups of fields

        Dim oDoc As Word.Document
        Dim oMMain As Word.MailMerge
        Dim oMMFields As Word.MailMergeFields
        Dim oRange As Word.Range
        Dim oLabels As Word.MailingLabel
        Dim MyLayout As Word.AutoTextEntry

        ' Add a new blank document
        oDoc = oApp.Documents.Add

        ' Get the mailMerge object
        oMMain = oDoc.MailMerge

        ' Get the MailMergeField's collection - fields are attached to main document
        oMMFields = oMMain.Fields

        ' Each field goes in at the current selection, and each TypeParagraph moves the selection
        ' to a new line, so the order of these calls sets the label's line order.
        oMMFields.Add(oApp.Selection.Range, "Contact_Name")
        If ImgChk5.Visible = True Then
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "Address")
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "City")
            ' With the separators typed here, the third line reads City, then a comma and space,
            ' then State, a space and Postal_Code.
            oApp.Selection.TypeText(", ")
            oMMFields.Add(oApp.Selection.Range, "State")
            oApp.Selection.TypeText(" ")
            oMMFields.Add(oApp.Selection.Range, "Postal_Code")
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "Country")

        End If
        If ImgChk6.Visible = True Then
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "email")
        End If
        If ImgChk7.Visible = True Then
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "Phone1")
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "Phone2")
            oApp.Selection.TypeParagraph()
            oMMFields.Add(oApp.Selection.Range, "Phone3")
        End If


        oMMFields = Nothing

        ' Produce a label layout in a MyLayout AutoText Entry
        MyLayout = oApp.NormalTemplate.AutoTextEntries.Add("MyLabelLayout", oDoc.Content)

        ' The layout is already stored in the autotext entry, so the content is cleared and the
        ' main document starts empty before it becomes a label document.
        oRange = oDoc.Content
        oRange.Delete()

        oMMain.MainDocumentType = Word.WdMailMergeMainDocType.wdMailingLabels

        ' Open the data source
        oMMain.OpenDataSource(Application.StartupPath & "\MMD.txt")

        If oApp.Version >= 12 Then

            ' Right drops the first 13 characters of an entry, so a 20-character entry keeps its
            ' last 7 as the label name compared with ComboBox1.
            For i As Integer = 0 To 494
                ' Compare the selected label with the text after the label id in each entry

                If Trim(ComboBox1.Text) = Trim(Microsoft.VisualBasic.Right(Array1(i), Len(Array1(i)) - 13)) Then

                    oLabels = oApp.MailingLabel
                    ' The trimmed first 10 characters are passed as the label id, and the stored
                    ' layout is named so each label gets the fields.
                    oLabels.CreateNewDocumentByID(Trim(Microsoft.VisualBasic.Left(Array1(i), 10)), "", "MyLabelLayout", False, Word.WdPaperTray.wdPrinterManualFeed, True, False)

                    ' Only the first matching entry is used; if none matches, no label document is
                    ' created here.
                    Exit For
                End If
            Next i
        Else

            oLabels = oApp.MailingLabel

            ' This path takes the label name from Text11 instead of searching Array1.
            oLabels.CreateNewDocument(Trim(Text11.Text), , "MyLabelLayout")

        End If

        ' Execute the mail merge
        oMMain.Destination = Word.WdMailMergeDestination.wdSendToNewDocument
        ' Merges every record of the data file into a new document.
        oMMain.Execute()

        ' Delete the autotext layout entry
        MyLayout.Delete()

        ' Must be closed otherwise file is still open in background
        oMMain = Nothing
        ' The main document is closed without saving.
        oDoc.Close(False)

        ' Word is shown only after the merge, so the user sees the finished labels.
        oApp.Visible = True

        ' Set the template objects SAVED property to TRUE because
        ' you have added an autotext entry but not saved it
        oApp.NormalTemplate.Saved = True
    End Sub
End Class
