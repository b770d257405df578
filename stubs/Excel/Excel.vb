' Stand-in for Microsoft.Office.Interop.Excel and the Excel program (a host program that can't be
' had here). CreateObject("Excel.Application") makes the Application below: it keeps the workbook
' the program fills (cells, borders, formats, charts) in memory and shows no window. Workbooks.Open
' and Workbook.SaveAs read and write the sheets' cell values as .xlsx files through ClosedXML.
Imports System.Collections.Generic
Imports ClosedXML.Excel
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlBordersIndex
        xlEdgeLeft = 7
    End Enum

    Public Enum XlChartType
        xlColumnClustered = 51
    End Enum

    Public Enum XlRowCol
        xlColumns = 2
    End Enum

    Public Enum XlAxisType
        xlCategory = 1
        xlValue = 2
    End Enum

    Public Enum Constants
        xlTop = -4160
    End Enum

    Public Enum XlDataLabelsType
        xlDataLabelsShowValue = 2
    End Enum

    Public Enum XlChartLocation
        xlLocationAsObject = 2
    End Enum

    <ComVisible(True), ProgId("Excel.Application")>
    Public Class Application
        ''' <summary>Every Application started in this process, the latest last.</summary>
        Public Shared ReadOnly Instances As New List(Of Application)

        Public Property Visible As Boolean
        Public ReadOnly Property Workbooks As New Workbooks(Me)
        Friend Property ActiveWorkbook As Workbook

        Public Sub New()
            SyncLock Instances
                Instances.Add(Me)
            End SyncLock
        End Sub

        Private ReadOnly Property Book As Workbook
            Get
                If ActiveWorkbook Is Nothing Then Workbooks.Add()
                Return ActiveWorkbook
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                ' Always gives the sheet named Sheet1, and throws when the workbook has no sheet
                ' of that name; Excel gives whichever sheet is currently active.
                Return Book.Sheets("Sheet1")
            End Get
        End Property

        Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Range
            Get
                Return ActiveSheet.Cells(Row, Column)
            End Get
        End Property

        Public ReadOnly Property Range(ByVal Address As String) As Range
            Get
                Return ActiveSheet.Range(Address)
            End Get
        End Property

        Public ReadOnly Property Columns(Optional ByVal Address As String = Nothing) As Range
            Get
                Return ActiveSheet.Columns(Address)
            End Get
        End Property

        Public ReadOnly Property Sheets(ByVal Name As String) As Worksheet
            Get
                Return Book.Sheets(Name)
            End Get
        End Property

        Public ReadOnly Property Charts As Charts
            Get
                Return Book.Charts
            End Get
        End Property

        Public ReadOnly Property ActiveChart As Chart
            Get
                Return Book.ActiveChart
            End Get
        End Property

        Public Sub Quit()
            ' Only hides the application, which stays in Instances; Excel's Quit ends the Excel
            ' process.
            Visible = False
        End Sub
    End Class

    Public Class Workbooks
        Private ReadOnly _app As Application
        Public ReadOnly Items As New List(Of Workbook)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function Add() As Workbook
            Return Opened(New Workbook())
        End Function

        Public Function Open(ByVal Filename As String) As Workbook
            Return Opened(New Workbook(Filename))
        End Function

        Private Function Opened(ByVal wb As Workbook) As Workbook
            wb.Books = Me
            Items.Add(wb)
            _app.ActiveWorkbook = wb
            Return wb
        End Function

        Friend Sub Closed(ByVal wb As Workbook)
            Items.Remove(wb)
            If _app.ActiveWorkbook Is wb Then _app.ActiveWorkbook = If(Items.Count > 0, Items(Items.Count - 1), Nothing)
        End Sub
    End Class

    Public Class Workbook
        Private ReadOnly SheetList As New List(Of Worksheet)
        Public ReadOnly Property Charts As New Charts(Me)
        Public Property ActiveChart As Chart
        Friend Books As Workbooks
        Private _file As String

        Public Sub New()
            For i As Integer = 1 To 3
                SheetList.Add(New Worksheet("Sheet" & i))
            Next
        End Sub

        ''' <summary>The sheets of an .xlsx file with their cells' values.</summary>
        Friend Sub New(ByVal Filename As String)
            ' Only the cells' values are read; Excel also loads formulas, formats, column widths
            ' and charts from the file.
            Using book As New XLWorkbook(Filename)
                For Each ws In book.Worksheets
                    Dim sheet As New Worksheet(ws.Name)
                    For Each c In ws.CellsUsed()
                        Dim v As XLCellValue = c.Value
                        Dim o As Object = v.ToString()
                        If v.IsNumber OrElse v.IsTimeSpan Then o = v.GetUnifiedNumber()
                        If v.IsText Then o = v.GetText()
                        If v.IsBoolean Then o = v.GetBoolean()
                        If v.IsDateTime Then o = v.GetDateTime()
                        sheet.Cells(c.Address.RowNumber, c.Address.ColumnNumber).Value = o
                    Next
                    SheetList.Add(sheet)
                Next
            End Using
            _file = Filename
        End Sub

        ''' <summary>A sheet by its name, or by its place counting from 1.</summary>
        Public ReadOnly Property Sheets(ByVal Index As Object) As Worksheet
            Get
                For i As Integer = 0 To SheetList.Count - 1
                    If TypeOf Index Is String Then
                        If String.Equals(SheetList(i).Name, Index, StringComparison.OrdinalIgnoreCase) Then Return SheetList(i)
                    ElseIf CInt(Index) = i + 1 Then
                        Return SheetList(i)
                    End If
                Next
                Throw New COMException("Subscript out of range: no sheet " & Index)
            End Get
        End Property

        Public ReadOnly Property Worksheets(ByVal Index As Object) As Worksheet
            Get
                Return Sheets(Index)
            End Get
        End Property

        ''' <summary>Writes every sheet's cell values to an .xlsx file.</summary>
        Public Sub SaveAs(ByVal Filename As String)
            ' Only cell values are written, and a cell whose value reads as empty text is skipped;
            ' Excel also saves formats, borders, column widths and charts.
            Using book As New XLWorkbook()
                For Each sheet In SheetList
                    Dim ws = book.Worksheets.Add(sheet.Name)
                    For Each kv In sheet.Values
                        If "" & kv.Value.Value <> "" Then ws.Cell(kv.Key.Item1, kv.Key.Item2).Value = XLCellValue.FromObject(kv.Value.Value)
                    Next
                Next
                book.SaveAs(Filename)
            End Using
            _file = Filename
        End Sub

        Public Sub Close(Optional ByVal SaveChanges As Object = False)
            If CBool(SaveChanges) AndAlso _file IsNot Nothing Then SaveAs(_file)
            Books.Closed(Me)
        End Sub
    End Class

    Public Class Worksheet
        Public ReadOnly Property Name As String
        ''' <summary>The cells written so far, by (row, column).</summary>
        Public ReadOnly Values As New Dictionary(Of Tuple(Of Integer, Integer), Range)
        Public ReadOnly ColumnWidths As New Dictionary(Of Integer, Double)
        Public ReadOnly ShapeList As New List(Of Shape)

        Public Sub New(ByVal name As String)
            _Name = name
        End Sub

        Public ReadOnly Property Cells(ByVal Row As Integer, ByVal Column As Integer) As Range
            Get
                Dim key = Tuple.Create(Row, Column)
                Dim r As Range = Nothing
                If Not Values.TryGetValue(key, r) Then
                    r = New Range(Me, Row, Column, Row, Column)
                    Values(key) = r
                End If
                Return r
            End Get
        End Property

        ''' <summary>A range such as "A3:C3" or "b5:e9".</summary>
        Public ReadOnly Property Range(ByVal Address As String) As Range
            Get
                ' Accepts only a single cell or a rectangle in A1 style; Excel also takes whole
                ' columns or rows such as "A:A", lists of areas and defined names here.
                Dim m = Regex.Match(Address, "^\s*([A-Za-z]+)(\d+)(?::([A-Za-z]+)(\d+))?\s*$")
                If Not m.Success Then Throw New COMException("Bad range " & Address)
                Dim c1 = ColumnNumber(m.Groups(1).Value), r1 = CInt(m.Groups(2).Value)
                Dim c2 = c1, r2 = r1
                If m.Groups(3).Success Then c2 = ColumnNumber(m.Groups(3).Value) : r2 = CInt(m.Groups(4).Value)
                ' The Range made here isn't stored in the sheet's Values, so a Value, Formula,
                ' border or format set on it never reaches the sheet's cells; Excel applies such a
                ' setting to every cell of the range.
                Return New Range(Me, r1, c1, r2, c2)
            End Get
        End Property

        ''' <summary>Columns such as "A:D"; all columns when no address is given.</summary>
        Public ReadOnly Property Columns(Optional ByVal Address As String = Nothing) As Range
            Get
                If String.IsNullOrEmpty(Address) Then Return New Range(Me, 1, 1, 1048576, 16384)
                Dim parts = Address.Split(":"c)
                Return New Range(Me, 1, ColumnNumber(parts(0)), 1048576, ColumnNumber(parts(parts.Length - 1)))
            End Get
        End Property

        Public ReadOnly Property Shapes(ByVal Name As String) As Shape
            Get
                For Each s In ShapeList
                    If s.Name = Name Then Return s
                Next
                Throw New COMException("The item with the specified name wasn't found: " & Name)
            End Get
        End Property

        Friend Shared Function ColumnNumber(ByVal letters As String) As Integer
            Dim n As Integer = 0
            For Each ch As Char In letters.Trim().ToUpperInvariant()
                n = n * 26 + (AscW(ch) - AscW("A"c) + 1)
            Next
            Return n
        End Function

        ''' <summary>A column's width in points (48 until AutoFit).</summary>
        Friend Function ColumnWidth(ByVal col As Integer) As Double
            Dim w As Double
            If ColumnWidths.TryGetValue(col, w) Then Return w
            Return 48
        End Function

        ''' <summary>Widens each written column in cols to its longest text.</summary>
        Friend Sub AutoFit(ByVal c1 As Integer, ByVal c2 As Integer)
            For Each kv In Values
                Dim c = kv.Key.Item2
                If c < c1 OrElse c > c2 Then Continue For
                ' The width is estimated at 5.5 points per character of the cell's text plus 4, at
                ' least 8, so a 10-character text gives 59 points; Excel measures the text in the
                ' cell's font.
                Dim w As Double = Math.Max(8, Len(CStr(kv.Value.Formula)) * 5.5 + 4)
                If w > ColumnWidth(c) OrElse Not ColumnWidths.ContainsKey(c) Then ColumnWidths(c) = w
            Next
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _sheet As Worksheet
        Public ReadOnly Row As Integer
        Public ReadOnly Column As Integer
        Public ReadOnly LastRow As Integer
        Public ReadOnly LastColumn As Integer
        Private _formula As Object

        Friend Sub New(ByVal sheet As Worksheet, ByVal r1 As Integer, ByVal c1 As Integer, ByVal r2 As Integer, ByVal c2 As Integer)
            _sheet = sheet
            Row = r1 : Column = c1 : LastRow = r2 : LastColumn = c2
            Borders = New Borders()
            Style = New Style()
            Interior = New Interior()
        End Sub

        ''' <summary>The cell's content; "" for an empty cell, whose Value is Nothing.</summary>
        Public Property Formula As Object
            Get
                Return If(_formula, "")
            End Get
            Set(ByVal value As Object)
                _formula = value
            End Set
        End Property

        Public Property Value As Object
            Get
                ' A formula is kept as the text it was given and never evaluated, so Value gives
                ' back "=A1+B1" itself, where Excel would give the computed result.
                Return _formula
            End Get
            Set(ByVal value As Object)
                _formula = value
            End Set
        End Property

        Public ReadOnly Property Borders As Borders
        Public ReadOnly Property Style As Style
        Public ReadOnly Property Interior As Interior

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(_sheet, 1, Column, 1048576, LastColumn)
            End Get
        End Property

        Public Sub AutoFit()
            _sheet.AutoFit(Column, LastColumn)
        End Sub

        ''' <summary>The distance in points from the sheet's left edge (and top: 15 points a row).</summary>
        Public ReadOnly Property Left As Double
            Get
                Dim x As Double = 0
                For c As Integer = 1 To Column - 1
                    x += _sheet.ColumnWidth(c)
                Next
                Return x
            End Get
        End Property

        Public ReadOnly Property Top As Double
            Get
                ' Every row counts as 15 points high; Excel adds up the rows' actual heights.
                Return (Row - 1) * 15.0
            End Get
        End Property
    End Class

    Public Class Borders
        Public Property Value As Object
    End Class

    Public Class Style
        Public Property NumberFormat As String = "General"
    End Class

    Public Class Interior
        Public Property ColorIndex As Object
    End Class

    Public Class Charts
        Private ReadOnly _book As Workbook
        Public ReadOnly Items As New List(Of Chart)

        Friend Sub New(ByVal book As Workbook)
            _book = book
        End Sub

        ''' <summary>Adds a chart sheet and makes it the active chart.</summary>
        Public Function Add() As Chart
            Dim c As New Chart(_book, Items.Count + 1)
            Items.Add(c)
            _book.ActiveChart = c
            Return c
        End Function
    End Class

    Public Class Chart
        Private ReadOnly _book As Workbook
        Private ReadOnly _number As Integer
        Private ReadOnly _axes As New Dictionary(Of Integer, Axis)

        Friend Sub New(ByVal book As Workbook, ByVal number As Integer)
            _book = book
            _number = number
        End Sub

        Public Property ChartType As Object
        Public Property HasLegend As Boolean
        Public ReadOnly Property Legend As New Legend()
        Public Property SourceData As Range
        Public Property PlotBy As Object
        Public Property DataLabels As Object

        Public Sub SetSourceData(ByVal Source As Range, Optional ByVal PlotBy As Object = Nothing)
            SourceData = Source
            Me.PlotBy = PlotBy
        End Sub

        Public Function Axes(ByVal Type As Object) As Axis
            Dim t As Integer = CInt(Type)
            If Not _axes.ContainsKey(t) Then _axes(t) = New Axis()
            Return _axes(t)
        End Function

        Public Sub ApplyDataLabels(Optional ByVal Type As Object = Nothing)
            DataLabels = Type
        End Sub

        ''' <summary>Embeds the chart in the named sheet as the shape "Chart N".</summary>
        Public Function Location(ByVal Where As Object, Optional ByVal Name As Object = Nothing) As Chart
            If CInt(Where) = XlChartLocation.xlLocationAsObject Then
                _book.Sheets(CStr(Name)).ShapeList.Add(New Shape("Chart " & _number, Me))
            End If
            Return Me
        End Function
    End Class

    Public Class Axis
        Public Property HasMajorGridlines As Boolean
    End Class

    Public Class Legend
        Public Property Position As Object
    End Class

    Public Class Shape
        Public ReadOnly Property Name As String
        Public ReadOnly Property Chart As Chart
        Public Property Left As Double
        Public Property Top As Double

        Friend Sub New(ByVal name As String, ByVal chart As Chart)
            _Name = name
            _Chart = chart
        End Sub
    End Class

End Namespace
