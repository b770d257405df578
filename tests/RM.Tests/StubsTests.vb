' Runs routines of RM.Module1 and two report forms and checks their effects on the screen, the
' file system, an Excel workbook and the printer. ProfitReport fills a Form28 with two invoice
' rows and their totals. Raise calls the private click handlers by reflection, so the export and
' print paths run without the form being shown. The print test needs a Setup table to read, so it
' creates the database file when none exists and deletes it afterwards.
Imports System.Reflection
Imports Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6
Imports Excel = Microsoft.Office.Interop.Excel

''' <summary>
''' The jobs that rest on the stand-ins under stubs/, each run through the program's own code.
''' </summary>
Public Class StubsTests

    ''' <summary>Runs a form's event handler as its control's event would.</summary>
    Private Shared Sub Raise(target As Object, handler As String)
        ' Only non-public instance methods are found; a misspelt handler name gives Nothing, and
        ' the Invoke then throws a NullReferenceException.
        target.GetType().GetMethod(handler, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {Nothing, EventArgs.Empty})
    End Sub

    ''' <summary>Profit report rows for two invoices, as the calculation leaves them.</summary>
    Private Shared Function ProfitReport() As RM.Form28
        ' The lists are parallel by index, and the text boxes hold their totals: 10 + 20 = 30, 4 +
        ' 5 = 9, 6 + 15 = 21, for 2 invoices.
        Dim f As New RM.Form28()
        f.List1.Items.AddRange({"1001", "1002"})
        f.List2.Items.AddRange({"10", "20"})
        f.List3.Items.AddRange({"4", "5"})
        f.List5.Items.AddRange({"6", "15"})
        f.Text1.Text = "2" : f.Text2.Text = "30" : f.Text3.Text = "9" : f.Text5.Text = "21"
        Return f
    End Function

    <Fact>
    Public Sub CenterForm_PlacesAFormInTheMiddleOfTheScreenThroughTwips()
        ' A manual start position keeps the Location that CenterForm sets. On a 1920 by 1080
        ' screen the expected point is (760, 390).
        Using f As New Form With {.StartPosition = FormStartPosition.Manual, .Size = New Size(400, 300)}
            RM.Module1.CenterForm(f)
            Dim s As Rectangle = Screen.PrimaryScreen.Bounds
            Assert.Equal(New Point((s.Width - 400) \ 2, (s.Height - 300) \ 2), f.Location)
        End Using
    End Sub

    <Fact>
    Public Sub DirExists_AsksTheFileSystemThroughScriptingFileSystemObject()
        ' The GUID gives a name that cannot exist yet, and Finally removes the directory even when
        ' an assert fails.
        Dim dir As String = Path.Combine(Path.GetTempPath(), "rm-direxists-" & Guid.NewGuid().ToString("N"))
        Assert.False(CBool(RM.Module1.DirExists(dir)))
        Directory.CreateDirectory(dir)
        Try
            Assert.True(CBool(RM.Module1.DirExists(dir)))
        Finally
            Directory.Delete(dir)
        End Try
    End Sub

    <Fact>
    Public Sub ProfitReport_ExportsTheListsReadByGetItemStringToExcel()
        RM.Module1.Decimals1 = 2
        Using f As RM.Form28 = ProfitReport()
            Raise(f, "Button9_Click")
        End Using
        ' Last() takes the Excel application that the export has just created. Cells are compared
        ' as formatted with two decimals.
        Dim sheet As Excel.Worksheet = Excel.Application.Instances.Last().Sheets("Sheet1")
        Assert.Equal("1002", CStr(sheet.Cells(7, 2).Formula))
        Assert.Equal(FormatNumber("20", 2), CStr(sheet.Cells(7, 3).Formula))
        Assert.Equal(FormatNumber("15", 2), CStr(sheet.Cells(7, 5).Formula))
        Assert.Equal(sheet.Cells(3, 7).Left, sheet.Shapes("Chart 1").Left)
    End Sub

    <Fact>
    Public Sub ProfitReport_PrintsItsRowsThroughThePrinter()
        ' ReportsPrintSet reads the reports printer from Setup: a database that has none is made
        ' for this test with "none" there, and removed afterwards.
        RM.Module1.OpenSetup()
        Dim dbFile As String = Path.Combine(Application.StartupPath, "RM.db3")
        ' Cleanup depends on madeHere, so an existing database is left untouched.
        Dim madeHere As Boolean = Not File.Exists(dbFile)
        If madeHere Then
            Using cn As New SQLiteConnection(RM.Module1.SQLConnectionString)
                cn.Open()
                Call New SQLiteCommand("CREATE TABLE Setup (ReportsPrinter text); INSERT INTO Setup VALUES ('none');", cn).ExecuteNonQuery()
            End Using
        End If
        Try
            RM.Module1.Decimals1 = 2
            RM.Module1.ReceiptFontSize = 8
            Using f As RM.Form28 = ProfitReport()
                Assert.Empty(SharedTestData.DialogsShownBy(Sub() Raise(f, "Button4_Click")))
            End Using
            Dim doc As PrinterDocument = RM.Module1.SharePrinter.Printer.LastDocument
            Dim lines As String() = doc.Text.Split(ChrW(10))
            ' Columns are right-aligned to a width of 20: four characters of 1002 after 16 spaces,
            ' and five of 20.00 after 15.
            Assert.Contains("|" & Space(16) & "1002|" & Space(15) & FormatNumber("20", 2) & "|", lines(5))
            Assert.StartsWith("Profit report for period: ", lines(0))
            Assert.Equal(1, doc.Pages.Count)
        Finally
            ' Clearing the pools releases connections that still hold the file open, so the delete
            ' can succeed.
            If madeHere Then SQLiteConnection.ClearAllPools() : File.Delete(dbFile)
        End Try
    End Sub

    <Fact>
    Public Sub MailingLabels_OfferTheLabelTypesOfTheWordVersionFound()
        Using f As New RM.Form64()
            Raise(f, "ImgUnOpt9_Click")
            Assert.Equal(495, f.ComboBox1.Items.Count)
            Assert.Equal("Avery 2160 Mini-Sheet Mailing Label", f.ComboBox1.Items(0))
        End Using
    End Sub

End Class
