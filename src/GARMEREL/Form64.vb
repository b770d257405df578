Imports RM
Imports Word = Microsoft.Office.Interop.Word

Namespace Global.GARMEREL
Partial Friend Class Form64
    Inherits System.Windows.Forms.Form

    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Public WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Combo6 As System.Windows.Forms.ComboBox
    Public WithEvents Text15 As System.Windows.Forms.TextBox
    Public WithEvents Label22 As System.Windows.Forms.Label
    Public WithEvents Label23 As System.Windows.Forms.Label
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    Public WithEvents Label5 As System.Windows.Forms.Label
    Public WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Label25 As System.Windows.Forms.Label
    ''' <summary>
    ''' ImgChk5, ImgChk6 and ImgChk7 act as group switches: MailMerge adds the address, e-mail or
    ''' phone fields only when the matching picture box is visible.
    ''' </summary>
    Public WithEvents ImgChk5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk7 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' MailMerge uses oApp without checking it, so it must already hold a running Word application
    ''' before that method is called.
    ''' </summary>
    Private oApp As Word.Application
    ''' <summary>
    ''' Each entry is read as a label id in its first 10 characters and a label name after its first
    ''' 13; MailMerge scans indexes 0 to 494, so the array needs at least 495 entries on Word 12 or
    ''' later.
    ''' </summary>
    Private Array1() As String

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
End Namespace
