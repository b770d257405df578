''' <summary>
''' Form64 "Mailing Lists", opened from Form1's menu handler (MLS_Click).
''' </summary>
Public Class MailingListsTests
    Implements IDisposable

    Public Sub New()
        SharedTestData.MakeDatabase()
        SharedTestData.Run("DELETE FROM Customer",
                           "INSERT INTO Customer (FName, LName, mi, Address, City, State, Zip, Country) VALUES " &
                           "('John', 'Smith', 'none', '1 Main St', 'Springfield', 'IL', '62701', 'USA'), ('Mary', 'Jones', 'none', '2 Oak Ave', 'Dover', 'DE', '19901', 'USA')")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        RM.My.MyProject.Forms.Form64.Dispose()
    End Sub

    Private Shared Function OpenFromMenu() As RM.Form64
        Call New RM.Form1().MLS_Click(Nothing, EventArgs.Empty)
        Return RM.My.MyProject.Forms.Form64
    End Function

    <Fact>
    Public Sub Menu_OpensForm64_LoadOffersTheLabelMakers()
        Dim f = OpenFromMenu()
        Assert.True(f.Visible)
        Assert.Equal({"All", "Avery", "Dymo", "Office Depot", "Staples"}, f.Combo6.Items.Cast(Of String)())
    End Sub

    ''' <summary>
    ''' As it opens, "All customers" with their address: every customer goes into the list and into
    ''' MMD.txt, the data file of the labels.
    ''' </summary>
    <Fact>
    Public Sub CreateList_AsOpened_ListsEveryCustomerWithTheAddress()
        Dim f = OpenFromMenu()
        f.Button17.PerformClick()
        Assert.Contains("John Smith" & vbCrLf & "1 Main St" & vbCrLf & "Springfield, IL 62701", f.Text12.Text)
        Assert.Contains("Mary Jones", f.Text12.Text)
        Dim lines = File.ReadAllLines(Path.Combine(Application.StartupPath, "MMD.txt"))
        Assert.Equal("Contact_Name" & vbTab & "Address" & vbTab & "City" & vbTab & "State" & vbTab & "Postal_Code" & vbTab & "Country", lines(0))
        Assert.Contains("Mary Jones" & vbTab & "2 Oak Ave" & vbTab & "Dover" & vbTab & "DE" & vbTab & "19901" & vbTab & "USA", lines)
    End Sub

    ''' <summary>
    ''' With the e-mail and phone boxes ticked, an address saved without a trailing semicolon is
    ''' shown and written in the email column, with the phones after it.
    ''' </summary>
    <Fact>
    Public Sub CreateList_WithEmailAndPhones_WritesASingleAddressInItsColumn()
        SharedTestData.Run("UPDATE Customer SET Email = 'a@x.com', home = '555-1234' WHERE FName = 'John'")
        Dim f = OpenFromMenu()
        SharedTestData.Click(f.ImgUnChk6)
        SharedTestData.Click(f.ImgUnChk7)
        f.Button17.PerformClick()
        Assert.Contains("USA" & vbCrLf & "a@x.com" & vbCrLf & "555-1234", f.Text12.Text)
        Dim lines = File.ReadAllLines(Path.Combine(Application.StartupPath, "MMD.txt"))
        Assert.EndsWith(vbTab & "Country" & vbTab & "email" & vbTab & "Phone1" & vbTab & "Phone2" & vbTab & "Phone3", lines(0))
        Assert.Contains("John Smith" & vbTab & "1 Main St" & vbTab & "Springfield" & vbTab & "IL" & vbTab & "62701" & vbTab & "USA" & vbTab & "a@x.com" & vbTab & "555-1234" & vbTab & "none" & vbTab & "none", lines)
    End Sub

    ''' <summary>
    ''' One selection option at a time: choosing the state leaves "All customers"; a ticked exclusion
    ''' box leaves out the customers it names, and clicking it again takes the exclusion back.
    ''' </summary>
    <Fact>
    Public Sub Options_SelectOneAtATime_AndExclusionBoxesToggle()
        Dim f = OpenFromMenu()
        SharedTestData.Click(f.ImgUnOpt5)
        Assert.True(f.ImgOpt5.Visible)
        Assert.False(f.ImgOpt2.Visible)
        Assert.True(f.ImgUnOpt2.Visible)
        f.Text4.Text = "DE"
        f.Button17.PerformClick()
        Assert.Contains("Mary Jones", f.Text12.Text)
        Assert.DoesNotContain("John Smith", f.Text12.Text)

        SharedTestData.Click(f.ImgUnOpt2)
        SharedTestData.Click(f.ImgUnChk1)
        f.Text10.Text = "62701"
        f.Button17.PerformClick()
        Assert.DoesNotContain("John Smith", f.Text12.Text)
        SharedTestData.Click(f.ImgChk1)
        Assert.True(f.ImgUnChk1.Visible)
        f.Button17.PerformClick()
        Assert.Contains("John Smith", f.Text12.Text)
    End Sub

    ''' <summary>
    ''' Birthdays within the next 366 days: a birthdate written 3/5/1980 is listed, and text left in
    ''' the comment search box picks no one in this mode.
    ''' </summary>
    <Fact>
    Public Sub Birthdays_ListAShortDate_AndLeaveTheCommentSearchAside()
        SharedTestData.Run("UPDATE Customer SET birthdate = '3/5/1980' WHERE FName = 'John'", "UPDATE Customer SET comments = 'VIP' WHERE FName = 'Mary'")
        Dim f = OpenFromMenu()
        SharedTestData.Click(f.ImgUnOpt1)
        f.Text1.Text = "366"
        f.Text6.Text = "VIP"
        f.Button17.PerformClick()
        Assert.Contains("John Smith", f.Text12.Text)
        Assert.DoesNotContain("Mary Jones", f.Text12.Text)
    End Sub

    ''' <summary>
    ''' Labels: option 9 starts Word and lists the label products, the maker and the search box
    ''' narrow them, and Button1 merges the list into a new Word document of labels.
    ''' </summary>
    <Fact>
    Public Sub CreateLabels_MergesTheListIntoWordLabels()
        Dim f = OpenFromMenu()
        SharedTestData.Click(f.ImgUnOpt9)
        Assert.Equal(495, f.ComboBox1.Items.Count)
        f.Combo6.SelectedItem = "Dymo"
        Assert.All(f.ComboBox1.Items.Cast(Of String)(), Sub(label) Assert.StartsWith("Dymo ", label))
        f.Combo6.SelectedItem = "All"
        f.Text15.Text = "5160"
        Assert.Equal("Avery 5160 Easy Peel Address Label", f.ComboBox1.Text)

        f.Button1.PerformClick()
        Dim word = Microsoft.Office.Interop.Word.Application.Instances.Last()
        Assert.True(word.Visible)
        Assert.Contains(word.Documents.Items, Function(d) d.Content.Text.Contains("John Smith") And d.Content.Text.Contains("Dover, DE 19901"))
    End Sub
End Class
