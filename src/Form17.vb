<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form17
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is Public but has no WithEvents, so no Handles clause can bind to its events; code
    ''' outside the class can still reach it through a Form17 instance.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' The Public WithEvents fields from Text5 to ImgUnChk5 can be read and replaced from outside
    ''' the class. Assigning a new control to one of them moves any Handles-clause handlers over to
    ''' that new instance.
    ''' </summary>
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Label12 As System.Windows.Forms.Label
    Public WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Label24 As System.Windows.Forms.Label
    Public WithEvents Label25 As System.Windows.Forms.Label
    Public WithEvents Label26 As System.Windows.Forms.Label
    Public WithEvents Label27 As System.Windows.Forms.Label
    Public WithEvents Label28 As System.Windows.Forms.Label
    Public WithEvents Label29 As System.Windows.Forms.Label
    Public WithEvents Label30 As System.Windows.Forms.Label
    Public WithEvents Label31 As System.Windows.Forms.Label
    Public WithEvents Label32 As System.Windows.Forms.Label
    Public WithEvents Label33 As System.Windows.Forms.Label
    Public WithEvents Label34 As System.Windows.Forms.Label
    Public WithEvents Label35 As System.Windows.Forms.Label
    ''' <summary>
    ''' Each number from 1 to 16 has one ImgChk and one ImgUnChk PictureBox. They are declared out
    ''' of numeric order, so match a pair by the number in its name and not by its position in this
    ''' list.
    ''' </summary>
    Public WithEvents ImgChk7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk14 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk13 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk12 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk11 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk10 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk9 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk8 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk5 As System.Windows.Forms.PictureBox
    Public WithEvents ImgChk4 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk14 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk13 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk12 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk11 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk10 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk9 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk8 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk7 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk6 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' From here on the fields are Friend, so only code in the same assembly can see them.
    ''' WithEvents still lets Handles clauses hook their events.
    ''' </summary>
    Friend WithEvents ImgUnChk4 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUnChk3 As System.Windows.Forms.PictureBox
    Friend WithEvents Frame1 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The TextBox fields cover Text1 to Text19 with no gaps, and the labels cover Label1 to
    ''' Label37, but both are declared out of order.
    ''' </summary>
    Friend WithEvents Text1 As System.Windows.Forms.TextBox
    Friend WithEvents Text2 As System.Windows.Forms.TextBox
    Friend WithEvents Text3 As System.Windows.Forms.TextBox
    Friend WithEvents Text6 As System.Windows.Forms.TextBox
    Friend WithEvents Text7 As System.Windows.Forms.TextBox
    Friend WithEvents Text8 As System.Windows.Forms.TextBox
    Friend WithEvents Text9 As System.Windows.Forms.TextBox
    Friend WithEvents Text4 As System.Windows.Forms.TextBox
    Friend WithEvents Text16 As System.Windows.Forms.TextBox
    Friend WithEvents Text14 As System.Windows.Forms.TextBox
    Friend WithEvents Text13 As System.Windows.Forms.TextBox
    Friend WithEvents Text10 As System.Windows.Forms.TextBox
    Friend WithEvents Text11 As System.Windows.Forms.TextBox
    Friend WithEvents Text12 As System.Windows.Forms.TextBox
    Friend WithEvents Text17 As System.Windows.Forms.TextBox
    Friend WithEvents Text18 As System.Windows.Forms.TextBox
    Friend WithEvents Text15 As System.Windows.Forms.TextBox
    Friend WithEvents Text19 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ImgChk2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgChk1 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUnChk2 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUnChk1 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A BindingSource keeps a current position within its data list. Because this field is
    ''' WithEvents, events such as CurrentChanged or PositionChanged can be handled on this form.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Only Button17 to Button21 exist on this form, declared out of order, so no lower-numbered
    ''' button field can be referenced.
    ''' </summary>
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents ImgChk15 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUnChk15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents ImgChk16 As System.Windows.Forms.PictureBox
    Friend WithEvents ImgUnChk16 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Dim at class level declares Private instance fields. found starts as False and q1, q2 and q3
    ''' start as Nothing until they are assigned, and their values last for the life of each form
    ''' instance.
    ''' </summary>
    Dim found As Boolean
    Dim q1, q2, q3 As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default. Every control
    ''' field above stays Nothing until InitializeComponent returns, so code that touches the
    ''' controls must run after construction.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, when disposing is True, and
        ' not from the finalizer. The Nothing check covers a form whose container was never
        ' created.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths and after the container is released, so the form's own
        ' resources are freed even when disposing is False.
        MyBase.Dispose(disposing)
    End Sub

End Class
