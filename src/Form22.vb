Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Printing
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Friend Class Form22
	Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "
    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default, and the
    ''' control fields stay Nothing until InitializeComponent returns, so any setup that touches
    ''' controls must come after that call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> Public Sub New()
        ' The Form base constructor runs first so the window infrastructure exists before designer
        ' code adds child controls to it.
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is True when reached through Dispose() and False when reached from the
        ' finalizer; managed objects such as the components container may be touched only in the
        ' True case, because during finalization they may already have been collected.
        If Disposing Then
            ' The components field has no initializer, so it is Nothing until something assigns
            ' it, and this check avoids a NullReferenceException in that case.
            If Not components Is Nothing Then
                ' Disposing the container disposes every component that was added to it, releasing
                ' their resources in one call.
                components.Dispose()
            End If
        End If
        ' This runs whatever Disposing is, so the Form base class can free its window handle and
        ' dispose the controls in its Controls collection; skipping it would leak those handles.
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' This is Public rather than Friend, but because the class is Friend it still can't be reached
    ''' from outside the assembly.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' WithEvents lets handlers attach through Handles clauses; assigning a new TextBox to this
    ''' field moves those handlers to the new instance and detaches them from the old one.
    ''' </summary>
    Public WithEvents Text11 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' A BindingSource can sit between a data source and bound controls such as a grid; changing
    ''' its DataSource or Filter refreshes whatever is bound to it.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' PrintDocument raises PrintPage once per page, and a handler sets e.HasMorePages to True to
    ''' ask for another call, so paging state such as the row position and page number below is kept
    ''' in fields rather than locals.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' MonthCalendar reports the picked dates through SelectionStart and SelectionEnd, both Date
    ''' values, and by default lets the user select a range of up to seven days.
    ''' </summary>
    Friend WithEvents MonthView1 As System.Windows.Forms.MonthCalendar
    Friend WithEvents Button3 As System.Windows.Forms.Button
#End Region
	''' <summary>
	''' Short holds at most 32767; under Visual Basic's default checked arithmetic, going past that
	''' raises an OverflowException instead of wrapping.
	''' </summary>
	Dim NumEmployees As Short
	Dim i As Short
	Dim d1 As Date
    Dim d2 As Date
	Dim NewHeight As Integer
	Dim q1 As String
	''' <summary>
	''' A Dim at class level declares a Private field, and this Boolean starts as False until
	''' something assigns it.
	''' </summary>
	Dim Form22Loading As Boolean
	''' <summary>
	''' This is kept as a String rather than a Date, so it must be parsed before any time
	''' arithmetic; until assigned, it is Nothing.
	''' </summary>
	Dim GridStartTime As String
	Dim GridEndTime As String
	' Saves the string format information for rows with non-combobox controls.
    Private oStringFormat As System.Drawing.StringFormat
	' Saves the string format information for combobox controls
    Private oStringFormatComboBox As System.Drawing.StringFormat

	' Button control used for the shading and sizing of combobox controls.
	Private oButton As System.Windows.Forms.Button
	' Use to shade and size checkboxes.
	Private oCheckbox As System.Windows.Forms.CheckBox
	' Combobox control used to shade and size comboboxes.
	Private oComboBox As System.Windows.Forms.ComboBox
	' Maintains the total width of the report so the left and right
	' margin can be adjusted if by chance the report will not fit on
	' the number of pages specified in the property page.
	Private nTotalWidth As Short
	' Maintains the current row position down the page.
	Private nRowPos As Short
	' Determines whether a new page is required to be started.
	Private NewPage As Boolean
	' Maintains the current page number.
	Private nPageNo As Short
	' Use to know the last page selected in the print.
	Private ToPage As String
	' Column left positions in pixels.
	Private oColumnLefts() As Integer
	' Column widths in pixels.
	Private oColumnWidths() As Integer
	' Column data types.
    Private oColumnTypes() As Object

End Class
