' Stand-in for Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6 (PowerPacks' VB6
' Printer, which can't be had here): the Printer object and the Printers collection the program
' calls. The Printer lays out what it is given in twips and prints it on EndDoc through a
' PrintDocument on its device; with no printer installed nothing throws and nothing prints.
Imports System.Collections.Generic
Imports System.Drawing
Imports System.Drawing.Printing

Namespace Global.Microsoft.VisualBasic.PowerPacks.Printing.Compatibility.VB6

    Public Class Printer

        Private _device As String = ""
        Private _font As Font = New Font("Arial", 10.0F, FontStyle.Regular, GraphicsUnit.Point)
        Private _doc As PrinterDocument = New PrinterDocument()
        Private _page As New List(Of PrinterItem)
        Private _marginX As Single = 360
        Private _marginY As Single = 360

        ''' <summary>The printing position in twips from the printable area's top left.</summary>
        Public Property CurrentX As Single
        Public Property CurrentY As Single
        ''' <summary>The paper's size in twips (Letter when the device can't tell).</summary>
        Public Property Width As Single = 12240
        Public Property Height As Single = 15840

        ''' <summary>The default printer (none when no printer is installed).</summary>
        Public Sub New()
            Me.New(DefaultDevice())
        End Sub

        Friend Sub New(ByVal deviceName As String)
            _device = If(deviceName, "")
            Try
                If _device <> "" Then
                    Dim ps As New PrinterSettings()
                    ps.PrinterName = _device
                    If ps.IsValid Then
                        Dim pg As PageSettings = ps.DefaultPageSettings
                        Width = pg.Bounds.Width * 14.4F
                        Height = pg.Bounds.Height * 14.4F
                        _marginX = pg.PrintableArea.X * 14.4F
                        _marginY = pg.PrintableArea.Y * 14.4F
                    End If
                End If
            Catch
                ' The page keeps its Letter default.
            End Try
        End Sub

        Private Shared Function DefaultDevice() As String
            Try
                If PrinterSettings.InstalledPrinters.Count = 0 Then Return ""
                Return New PrinterSettings().PrinterName
            Catch
                Return ""
            End Try
        End Function

        Public ReadOnly Property DeviceName As String
            Get
                Return _device
            End Get
        End Property

        ''' <summary>The printable width and height in twips.</summary>
        Public ReadOnly Property ScaleWidth As Single
            Get
                Return Width - 2 * _marginX
            End Get
        End Property

        Public ReadOnly Property ScaleHeight As Single
            Get
                Return Height - 2 * _marginY
            End Get
        End Property

        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(ByVal value As Font)
                If value IsNot Nothing Then _font = value
            End Set
        End Property

        Public Property FontName As String
            Get
                Return _font.Name
            End Get
            Set(ByVal value As String)
                _font = New Font(value, _font.SizeInPoints, _font.Style, GraphicsUnit.Point)
            End Set
        End Property

        Public Property FontSize As Single
            Get
                Return _font.SizeInPoints
            End Get
            Set(ByVal value As Single)
                _font = New Font(_font.FontFamily, value, _font.Style, GraphicsUnit.Point)
            End Set
        End Property

        Public Property FontBold As Boolean
            Get
                Return _font.Bold
            End Get
            Set(ByVal value As Boolean)
                Dim style As FontStyle = If(value, _font.Style Or FontStyle.Bold, _font.Style And Not FontStyle.Bold)
                If style <> _font.Style Then _font = New Font(_font, style)
            End Set
        End Property

        ''' <summary>The width of text in twips in the current font.</summary>
        Public Function TextWidth(ByVal Text As String) As Single
            Using bmp As New Bitmap(1, 1), g As Graphics = Graphics.FromImage(bmp)
                g.PageUnit = GraphicsUnit.Point
                Return g.MeasureString(If(Text, ""), _font, PointF.Empty, StringFormat.GenericTypographic).Width * 20
            End Using
        End Function

        ''' <summary>The height of a line in twips in the current font.</summary>
        Public Function TextHeight(ByVal Text As String) As Single
            Return _font.GetHeight(1440)
        End Function

        ''' <summary>Prints its arguments at CurrentX/CurrentY and moves to the next line; a new page
        ''' begins when the line would pass the bottom.</summary>
        Public Sub Print(ByVal ParamArray Args() As Object)
            Dim lineHeight As Single = TextHeight("")
            If CurrentY + lineHeight > ScaleHeight AndAlso _page.Count > 0 Then NewPage()
            Dim parts As New List(Of String)
            For Each a As Object In Args
                parts.Add(CStr(If(a, "")))
            Next
            Dim s As String = String.Join(vbTab, parts)
            If s <> "" Then _page.Add(New PrinterItem With {.X = CurrentX, .Y = CurrentY, .Text = s, .Font = _font})
            CurrentX = 0
            CurrentY += lineHeight
        End Sub

        ''' <summary>Draws a picture at x, y (twips), Width1 by Height1 twips.</summary>
        Public Sub PaintPicture(ByVal Picture As Image, ByVal X1 As Single, ByVal Y1 As Single, ByVal Width1 As Single, ByVal Height1 As Single)
            _page.Add(New PrinterItem With {.X = X1, .Y = Y1, .Width = Width1, .Height = Height1, .Picture = CType(Picture.Clone(), Image)})
        End Sub

        Public Sub NewPage()
            _doc.Pages.Add(_page)
            _page = New List(Of PrinterItem)
            CurrentX = 0
            CurrentY = 0
        End Sub

        ''' <summary>The document the last EndDoc printed (its pages keep what was laid out).</summary>
        Public ReadOnly Property LastDocument As PrinterDocument

        ''' <summary>Ends the document and prints it on this printer through a PrintDocument (nothing
        ''' when nothing was laid out).</summary>
        Public Sub EndDoc()
            If _page.Count > 0 Then _doc.Pages.Add(_page)
            Dim doc As PrinterDocument = _doc
            _doc = New PrinterDocument()
            _page = New List(Of PrinterItem)
            CurrentX = 0
            CurrentY = 0
            doc.OffsetX = _marginX
            doc.OffsetY = _marginY
            _LastDocument = doc
            If doc.Pages.Count = 0 OrElse _device = "" Then Exit Sub
            doc.PrinterSettings.PrinterName = _device
            If Not doc.PrinterSettings.IsValid Then Exit Sub
            doc.Print()
        End Sub

    End Class

    ''' <summary>One thing laid out on a page: text, or a picture; positions and sizes in twips.</summary>
    Public Class PrinterItem
        Public X As Single
        Public Y As Single
        Public Width As Single
        Public Height As Single
        Public Text As String
        Public Font As Font
        Public Picture As Image
    End Class

    ''' <summary>The PrintDocument a Printer prints on EndDoc: one PrintPage per laid-out page.</summary>
    Public Class PrinterDocument
        Inherits PrintDocument

        Public ReadOnly Pages As New List(Of List(Of PrinterItem))
        Friend OffsetX As Single
        Friend OffsetY As Single
        Private _next As Integer

        ''' <summary>The text of every page, a line per Print call.</summary>
        Public ReadOnly Property Text As String
            Get
                Dim lines As New List(Of String)
                For Each p In Pages
                    For Each it In p
                        If it.Text IsNot Nothing Then lines.Add(it.Text)
                    Next
                Next
                Return String.Join(vbLf, lines)
            End Get
        End Property

        Protected Overrides Sub OnBeginPrint(ByVal e As PrintEventArgs)
            _next = 0
            MyBase.OnBeginPrint(e)
        End Sub

        Protected Overrides Sub OnPrintPage(ByVal e As PrintPageEventArgs)
            MyBase.OnPrintPage(e)
            Dim g As Graphics = e.Graphics
            g.PageUnit = GraphicsUnit.Point
            ' A twip is 1/20 point; the origin is the printable area's corner.
            For Each it In Pages(_next)
                Dim x As Single = (it.X + OffsetX) / 20.0F
                Dim y As Single = (it.Y + OffsetY) / 20.0F
                If it.Picture IsNot Nothing Then
                    g.DrawImage(it.Picture, x, y, it.Width / 20.0F, it.Height / 20.0F)
                Else
                    g.DrawString(it.Text, it.Font, Brushes.Black, x, y, StringFormat.GenericTypographic)
                End If
            Next
            _next += 1
            e.HasMorePages = _next < Pages.Count
        End Sub
    End Class

    ''' <summary>The installed printers, in the order the system lists them (the database keeps a
    ''' printer's index).</summary>
    Public Class PrinterCollection
        Private ReadOnly _names As New List(Of String)

        Friend Sub New()
            Try
                For Each n As String In PrinterSettings.InstalledPrinters
                    _names.Add(n)
                Next
            Catch
                ' No printing system: no printers.
            End Try
        End Sub

        Public ReadOnly Property Count As Integer
            Get
                Return _names.Count
            End Get
        End Property

        ''' <summary>The printer at Index; past the end raises error 9 (subscript out of range).</summary>
        Default Public ReadOnly Property Item(ByVal Index As Integer) As Printer
            Get
                If Index < 0 OrElse Index >= _names.Count Then Throw New IndexOutOfRangeException()
                Return New Printer(_names(Index))
            End Get
        End Property
    End Class

    Public Module GlobalModule
        ''' <summary>The installed printers, read afresh on each use.</summary>
        Public ReadOnly Property Printers As PrinterCollection
            Get
                Return New PrinterCollection()
            End Get
        End Property
    End Module

End Namespace
