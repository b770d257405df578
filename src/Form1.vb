Imports System.Drawing
Imports System.Runtime.InteropServices
Imports System.IO.File
Imports System.IO.StreamReader
Imports System.IO.StreamWriter
Imports System.IO.Ports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form1
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is Public and is declared without WithEvents, so no handler can attach to its
    ''' events through a Handles clause. One ToolTip component serves every control on the form, and
    ''' each control's tip text is set on this component rather than on the control.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    ''' <summary>
    ''' These are more independent PrintDocuments, each with its own page settings and PrintPage
    ''' handler.
    ''' </summary>
    Friend WithEvents PrintDocument4 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDocument5 As System.Drawing.Printing.PrintDocument
    Friend WithEvents BulkSalesDeletionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CancelledOrdersLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PostAuthorizationToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmailAndSMSSetupToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ImportCustomerInfoFromExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesAutomatedDiscountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

  ''' <summary>
  ''' In VB.NET a single As clause applies to every name in the list, so t3, t8, t2 and t4 are all
  ''' Single and start at 0. Single keeps about seven significant digits: adding 0.1 ten times gives
  ''' 1.0000001, not exactly 1.
  ''' </summary>
  Dim t3, t8, t2, t4 As Single
  ''' <summary>
  ''' An array declared without a size starts as Nothing. Indexing it or reading its Length before
  ''' something assigns it throws NullReferenceException. String.Split always returns at least one
  ''' element, even for an empty string.
  ''' </summary>
  Dim sn1() As String
  ''' <summary>
  ''' A String field starts as Nothing. The VB = operator treats Nothing as equal to "", but calling
  ''' a method such as Trim on it throws.
  ''' </summary>
  Dim pass As String
  Dim pass1() As String
  ''' <summary>
  ''' Integer here is 32-bit, the same type as the lpVolumeSerialNumber out-parameter below. A
  ''' serial with its high bit set comes back negative; for example, hex 80000000 reads as
  ''' -2147483648. Hex() then gives the eight-digit form, while ToString gives the signed decimal.
  ''' </summary>
  Dim Serial As Integer
  Dim result As Boolean
  ''' <summary>
  ''' Short holds -32768 to 32767. VB checks integer overflow by default, so adding 1 to 32767
  ''' throws OverflowException rather than wrapping.
  ''' </summary>
  Dim k As Short
  ''' <summary>
  ''' This is also a Short and has the same range limit. MainSubMenu below is a String and starts as
  ''' Nothing.
  ''' </summary>
  Dim mainMenuNum As Short
  Dim MainSubMenu As String
  ''' <summary>
  ''' Boolean fields start False until assigned.
  ''' </summary>
  Dim nm As Boolean
  Dim nsm As Boolean
  ''' <summary>
  ''' q0 through q5 are independent Strings, each Nothing until set.
  ''' </summary>
  Dim q4 As String
  Dim q2 As String
  Dim q0 As String
  Dim q1 As String
  Dim q3 As String
  Dim q5 As String
  ''' <summary>
  ''' Again one As clause covers the list, so t22, t88 and t44 are all Single, starting at 0.
  ''' </summary>
  Dim t22, t88, t44 As Single
  ''' <summary>
  ''' All four names share the String type and start as Nothing.
  ''' </summary>
  Dim TotalText, DescText, PriceText, TotPriceText As String
  ''' <summary>
  ''' Each of the five restriction kinds has a Boolean flag here, a Valid array and a Cleared flag
  ''' below. All flags start False and all arrays start as Nothing.
  ''' </summary>
  Dim DayRestrictions As Boolean
  Dim ClassRestrictions As Boolean
  Dim DateRestrictions As Boolean
  Dim ItemRestrictions As Boolean
  Dim TimeRestrictions As Boolean
  ''' <summary>
  ''' Each Valid array is Nothing until assigned. Any test against it must first check for Nothing,
  ''' or the first Length or index read throws.
  ''' </summary>
  Dim ValidClass() As String
  Dim ValidDate() As String
  Dim ValidDay() As String
  Dim ValidItem() As String
  Dim ValidTime() As String
  ''' <summary>
  ''' ReDim Preserve grows these arrays while keeping their elements. ReDim without Preserve gives
  ''' fresh empty slots and loses what was stored.
  ''' </summary>
  Dim RungClass() As String
  Dim RungItem() As String
  Dim AffectedItem() As String
  ''' <summary>
  ''' The Cleared flags are fields separate from the restriction flags above, so resetting one set
  ''' leaves the other unchanged.
  ''' </summary>
  Dim DateRestrictionCleared As Boolean
  Dim ClassRestrictionCleared As Boolean
  Dim DayRestrictionCleared As Boolean
  Dim ItemRestrictionCleared As Boolean
  Dim TimeRestrictionCleared As Boolean
  ''' <summary>
  ''' move1, move2 and TotMod share the Short type. Like the other Short fields, they overflow past
  ''' 32767.
  ''' </summary>
  Dim move1, move2, TotMod As Short
  ''' <summary>
  ''' ModPg is a Short, starting at 0.
  ''' </summary>
  Dim ModPg As Short
  ''' <summary>
  ''' UrlString is Nothing until set. WebBrowser.Navigate needs a non-empty address.
  ''' </summary>
  Dim UrlString As String
  ''' <summary>
  ''' origWidth and origHeight start at 0, and fSize starts as SizeF.Empty (0 by 0). Integer
  ''' division with \ by zero throws DivideByZeroException, while Single division by zero yields
  ''' Infinity instead of throwing.
  ''' </summary>
  Dim origWidth As Integer
  Dim origHeight As Integer
  Dim fSize As SizeF
  ''' <summary>
  ''' String() here declares the same type as the Dim x() As String form used above.
  ''' </summary>
  Dim PrintToArray As String()
  ''' <summary>
  ''' A class-level Declare is Private by default, and the A alias selects the ANSI entry point. The
  ''' ByVal String buffers must be pre-filled to the stated size, for example Space(256) with 256,
  ''' and the result trimmed at the first Chr(0). The root path needs a trailing backslash, as in
  ''' "C:\". The function returns nonzero on success and zero on failure, with the reason in
  ''' Err.LastDllError. The three ByRef Integers receive the serial, the longest file-name component
  ''' and the file-system flag bits.
  ''' </summary>
  Private Declare Function GetVolumeInformation Lib "kernel32" Alias _
  "GetVolumeInformationA" (ByVal lpRootPathName As String, _
  ByVal lpVolumeNameBuffer As String, _
  ByVal nVolumeNameSize As Integer, _
  ByRef lpVolumeSerialNumber As Integer, _
  ByRef lpMaximumComponentLength As Integer, _
  ByRef lpFileSystemFlags As Integer, _
  ByVal lpFileSystemNameBuffer As String, _
  ByVal nFileSystemNameSize As Integer) As Integer

End Class
