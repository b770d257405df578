' Stand-in for Microsoft.Office.Interop.Word and the Word program (a host program that can't be
' had here). CreateObject("Word.Application") makes the Application below: it keeps the documents,
' typed text, merge fields and label layouts the program gives it, runs a mail merge over a
' tab-separated data file into a new document, and shows no window.
Imports System.Collections.Generic
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Word

    Public Enum WdPaperTray
        wdPrinterManualFeed = 4
    End Enum

    Public Enum WdMailMergeMainDocType
        wdNotAMergeDocument = -1
        wdMailingLabels = 1
    End Enum

    Public Enum WdMailMergeDestination
        wdSendToNewDocument = 0
    End Enum

    Public Interface _Application
        Sub Quit(Optional ByRef SaveChanges As Object = Nothing)
    End Interface

    <ComVisible(True), ProgId("Word.Application")>
    Public Class Application
        Implements _Application
        ''' <summary>Every Application running in this process (started, not quit), the latest last.</summary>
        Public Shared ReadOnly Instances As New List(Of Application)

        ''' <summary>
        ''' Fixed here; Word reports its installed version.
        ''' </summary>
        Public ReadOnly Property Version As String = "14.0"
        Public Property Visible As Boolean
        Public ReadOnly Property Documents As New Documents(Me)
        Public ReadOnly Property NormalTemplate As New Template()
        Public ReadOnly Property MailingLabel As MailingLabel
        Friend Property ActiveDocument As Document

        Public Sub New()
            _MailingLabel = New MailingLabel(Me)
            SyncLock Instances
                Instances.Add(Me)
            End SyncLock
        End Sub

        ''' <summary>Ends this Word: it is no longer among the Instances.</summary>
        Public Sub Quit(Optional ByRef SaveChanges As Object = Nothing) Implements _Application.Quit
            ' Unlike Word, no document is closed or saved and SaveChanges is ignored.
            SyncLock Instances
                Instances.Remove(Me)
            End SyncLock
        End Sub

        ''' <summary>The insertion point of the active document.</summary>
        Public ReadOnly Property Selection As Selection
            Get
                ' Where Word raises an error when no document is open, this opens a new one.
                If ActiveDocument Is Nothing Then Documents.Add()
                Return ActiveDocument.Selection
            End Get
        End Property
    End Class

    Public Class Documents
        Private ReadOnly _app As Application
        Public ReadOnly Items As New List(Of Document)

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function Add(Optional ByVal Template As Object = Nothing) As Document
            ' Template is ignored: the new document starts empty.
            Dim d As New Document(_app)
            Items.Add(d)
            _app.ActiveDocument = d
            Return d
        End Function

        Friend Sub Remove(ByVal d As Document)
            Items.Remove(d)
            If _app.ActiveDocument Is d Then _app.ActiveDocument = If(Items.Count > 0, Items(Items.Count - 1), Nothing)
        End Sub
    End Class

    Public Interface _Document
        Sub Close(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing, Optional ByRef RouteDocument As Object = Nothing)
    End Interface

    ''' <summary>A document: its text (Content) and the merge fields placed in it.</summary>
    Public Class Document
        Implements _Document

        Private ReadOnly _app As Application
        Friend ReadOnly Body As New StringBuilder()
        Public ReadOnly Property MailMerge As MailMerge
        Public ReadOnly Property Selection As Selection

        Friend Sub New(ByVal app As Application)
            _app = app
            _MailMerge = New MailMerge(app, Me)
            _Selection = New Selection(Me)
        End Sub

        ''' <summary>The whole document as a range.</summary>
        Public ReadOnly Property Content As Range
            Get
                Return New Range(Me, 0, Body.Length)
            End Get
        End Property

        Public Sub Close(Optional ByRef SaveChanges As Object = Nothing, Optional ByRef OriginalFormat As Object = Nothing, Optional ByRef RouteDocument As Object = Nothing) Implements _Document.Close
            _app.Documents.Remove(Me)
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _doc As Document
        Public ReadOnly Start As Integer
        Public ReadOnly [End] As Integer

        Friend Sub New(ByVal doc As Document, ByVal s As Integer, ByVal e As Integer)
            _doc = doc
            Start = s
            [End] = e
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return _doc.Body.ToString(Start, [End] - Start)
            End Get
        End Property

        Public Sub Delete()
            _doc.Body.Remove(Start, [End] - Start)
        End Sub

        Public Sub InsertAfter(ByVal Text As String)
            _doc.Body.Insert([End], Text)
        End Sub
    End Class

    Public Class Font
        Public Property Name As String = "Times New Roman"
        Public Property Size As Single = 12
    End Class

    Public Class ParagraphFormat
        Public Property Alignment As Integer
    End Class

    ''' <summary>The insertion point at the end of its document.</summary>
    Public Class Selection
        Private ReadOnly _doc As Document
        ''' <summary>
        ''' Kept but never applied to the text, unlike Word.
        ''' </summary>
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat()

        Friend Sub New(ByVal doc As Document)
            _doc = doc
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(_doc, _doc.Body.Length, _doc.Body.Length)
            End Get
        End Property

        Public Sub TypeText(ByVal Text As String)
            _doc.Body.Append(Text)
        End Sub

        Public Sub TypeParagraph()
            _doc.Body.Append(vbCr)
        End Sub
    End Class

    Public Class MailMergeFields
        ''' <summary>Puts a «Name» field at the range (the end of the document).</summary>
        Public Sub Add(ByVal Range As Range, ByVal Name As String)
            ' Word replaces the range with a merge field; here plain «Name» text goes after the
            ' range's end.
            Range.InsertAfter(ChrW(171) & Name & ChrW(187))
        End Sub
    End Class

    Public Class MailMerge
        Private ReadOnly _app As Application
        Private ReadOnly _doc As Document
        Public ReadOnly Property Fields As New MailMergeFields()
        Public Property MainDocumentType As Integer = WdMailMergeMainDocType.wdNotAMergeDocument
        Public Property Destination As Integer = WdMailMergeDestination.wdSendToNewDocument
        Public Property DataSourceName As String
        ''' <summary>The label layout (AutoText) the merge lays out for each record.</summary>
        Friend Property Layout As String

        Friend Sub New(ByVal app As Application, ByVal doc As Document)
            _app = app
            _doc = doc
        End Sub

        Public Sub OpenDataSource(ByVal Name As String, ParamArray ByVal Rest() As Object)
            ' Only the name is kept; a missing file fails in Execute here, not in OpenDataSource
            ' as in Word.
            DataSourceName = Name
        End Sub

        ''' <summary>Merges each data line into a new document: the layout with «field» replaced by
        ''' the line's value under that header, one label after another.</summary>
        Public Sub Execute(Optional ByVal Pause As Object = Nothing)
            ' Pause, Destination and MainDocumentType are ignored: the result is always a new
            ' document with a page break after each label, where Word lays several labels on a
            ' sheet.
            Dim lay As String = If(Layout, _doc.Body.ToString())
            Dim path As String = DataSourceName
            If Not File.Exists(path) Then path = path.Replace("\"c, IO.Path.DirectorySeparatorChar)
            If Not File.Exists(path) Then Throw New COMException("Word was unable to open the data source " & DataSourceName)
            Dim lines = File.ReadAllLines(path)
            If lines.Length = 0 Then Throw New COMException("The data source has no header record")
            Dim names = lines(0).Split(vbTab(0))
            Dim result As Document = _app.Documents.Add()
            For i As Integer = 1 To lines.Length - 1
                Dim vals = lines(i).Split(vbTab(0))
                Dim label As String = lay
                For c As Integer = 0 To names.Length - 1
                    label = label.Replace(ChrW(171) & names(c).Trim() & ChrW(187), If(c < vals.Length, vals(c), ""))
                Next
                result.Body.Append(label).Append(ChrW(12))
            Next
        End Sub
    End Class

    Public Class AutoTextEntry
        Private ReadOnly _owner As AutoTextEntries
        Public ReadOnly Property Name As String
        Public ReadOnly Property Value As String

        Friend Sub New(ByVal owner As AutoTextEntries, ByVal name As String, ByVal value As String)
            _owner = owner
            _Name = name
            _Value = value
        End Sub

        Public Sub Delete()
            _owner.Items.Remove(Name)
        End Sub
    End Class

    Public Class AutoTextEntries
        Public ReadOnly Items As New Dictionary(Of String, AutoTextEntry)(StringComparer.OrdinalIgnoreCase)

        ''' <summary>Keeps the range's text (fields included) under Name.</summary>
        Public Function Add(ByVal Name As String, ByVal Range As Range) As AutoTextEntry
            Dim e As New AutoTextEntry(Me, Name, Range.Text)
            Items(Name) = e
            Return e
        End Function
    End Class

    Public Class Template
        Public ReadOnly Property AutoTextEntries As New AutoTextEntries()
        ''' <summary>
        ''' Stays True when AutoText is added here; Word marks the template unsaved.
        ''' </summary>
        Public Property Saved As Boolean = True
    End Class

    ''' <summary>Label documents: the layout is taken from the named AutoText entry and the label
    ''' document becomes the merge's main document.</summary>
    Public Class MailingLabel
        Private ReadOnly _app As Application

        Friend Sub New(ByVal app As Application)
            _app = app
        End Sub

        Public Function CreateNewDocumentByID(Optional ByVal LabelID As Object = Nothing, Optional ByVal Address As Object = Nothing,
                                              Optional ByVal AutoText As Object = Nothing, Optional ByVal ExtractAddress As Object = Nothing,
                                              Optional ByVal LaserTray As Object = Nothing, Optional ByVal PrintEPostageLabel As Object = Nothing,
                                              Optional ByVal Vertical As Object = Nothing) As Document
            Return NewLabels(AutoText)
        End Function

        Public Function CreateNewDocument(Optional ByVal Name As Object = Nothing, Optional ByVal Address As Object = Nothing,
                                          Optional ByVal AutoText As Object = Nothing, Optional ByVal ExtractAddress As Object = Nothing,
                                          Optional ByVal LaserTray As Object = Nothing) As Document
            Return NewLabels(AutoText)
        End Function

        Private Function NewLabels(ByVal autoText As Object) As Document
            ' No labels document is made and LabelID, Address and LaserTray are ignored: the
            ' active document, Nothing when none, is returned, where Word creates a new one.
            Dim main As Document = _app.ActiveDocument
            Dim entry As AutoTextEntry = Nothing
            If main IsNot Nothing AndAlso autoText IsNot Nothing AndAlso _app.NormalTemplate.AutoTextEntries.Items.TryGetValue(CStr(autoText), entry) Then main.MailMerge.Layout = entry.Value
            Return main
        End Function
    End Class

End Namespace
