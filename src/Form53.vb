Imports System.Drawing.Printing
Imports System.Web.Services
Imports Newtonsoft.Json
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form53
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declares the controls and private state of the menu and receipt-layout form, and handles its
    ''' construction and disposal. Every control is a public field, so other forms in the program
    ''' can read or change these controls directly. Fields marked WithEvents can be bound to
    ''' handlers through Handles clauses, while ToolTip1 is not marked and cannot be. The
    ''' constructor runs field initializers, then InitializeComponent, so any control field is still
    ''' Nothing until something assigns it. Dispose releases the components container before letting
    ''' the base form finish its own cleanup.
    ''' </summary>
    Public ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Because this field is WithEvents, assigning a new TextBox to it detaches any Handles-bound
    ''' handlers from the old control and attaches them to the new one; assigning Nothing leaves no
    ''' control raising those handlers.
    ''' </summary>
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Slots 1 to 24 each have four fields, a PicCom, LblCom, ImgCom and ClkImgCom, so 24 × 4 = 96
    ''' declarations. They are listed out of numeric order, for example 17, 24, 22, 23. Declaration
    ''' order sets neither on-screen position nor tab order, and code cannot loop over the numbers;
    ''' each field has to be named.
    ''' </summary>
    Public WithEvents PicCom17 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom17 As System.Windows.Forms.Label
    Public WithEvents PicCom24 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom24 As System.Windows.Forms.Label
    Public WithEvents PicCom22 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom23 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom22 As System.Windows.Forms.Label
    Public WithEvents LblCom23 As System.Windows.Forms.Label
    Public WithEvents PicCom21 As System.Windows.Forms.PictureBox
    Public WithEvents LblCom21 As System.Windows.Forms.Label
    Public WithEvents PicCom18 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom19 As System.Windows.Forms.PictureBox
    Public WithEvents PicCom20 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A BindingSource only sends data to the controls that are bound to it. Declaring it here
    ''' binds nothing by itself.
    ''' </summary>
    Public WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Public WithEvents Button21 As System.Windows.Forms.Button
    Public WithEvents Button22 As System.Windows.Forms.Button
    Public WithEvents Button23 As System.Windows.Forms.Button
    Public WithEvents Button24 As System.Windows.Forms.Button
    Public WithEvents Button19 As System.Windows.Forms.Button
    Public WithEvents Button20 As System.Windows.Forms.Button
    Public WithEvents Button18 As System.Windows.Forms.Button
    Public WithEvents Button17 As System.Windows.Forms.Button
    Public WithEvents Button16 As System.Windows.Forms.Button
    Public WithEvents Button15 As System.Windows.Forms.Button
    Public WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Public WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents Button4 As System.Windows.Forms.Button
    Public WithEvents Button3 As System.Windows.Forms.Button
    Public WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents Button1 As System.Windows.Forms.Button
    Public WithEvents Button12 As System.Windows.Forms.Button
    Public WithEvents Button5 As System.Windows.Forms.Button
    Public WithEvents Button6 As System.Windows.Forms.Button
    Public WithEvents Button7 As System.Windows.Forms.Button
    Public WithEvents Button8 As System.Windows.Forms.Button
    Public WithEvents Button9 As System.Windows.Forms.Button
    Public WithEvents Button10 As System.Windows.Forms.Button
    Public WithEvents Button11 As System.Windows.Forms.Button
    Public WithEvents Button13 As System.Windows.Forms.Button
    Public WithEvents Button14 As System.Windows.Forms.Button
    Public WithEvents Button25 As System.Windows.Forms.Button
    Public WithEvents Button26 As System.Windows.Forms.Button
    Public WithEvents Button27 As System.Windows.Forms.Button
    Public WithEvents Button28 As System.Windows.Forms.Button
    Public WithEvents Button29 As System.Windows.Forms.Button
    Public WithEvents Button30 As System.Windows.Forms.Button
    Public WithEvents Button31 As System.Windows.Forms.Button
    Public WithEvents Button32 As System.Windows.Forms.Button
    Public WithEvents Button33 As System.Windows.Forms.Button
    Public WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' A Windows Forms Timer raises Tick on the UI thread, so a handler for it can update the
    ''' controls above directly without marshalling, but a slow handler will freeze the form while
    ''' it runs.
    ''' </summary>
    Public WithEvents Timer1 As System.Windows.Forms.Timer
    Public WithEvents List5 As System.Windows.Forms.ListBox
    Public WithEvents Button34 As System.Windows.Forms.Button
    Public WithEvents Button35 As System.Windows.Forms.Button
    Public WithEvents Button37 As System.Windows.Forms.Button
    Public WithEvents Label23 As System.Windows.Forms.Label
    ''' <summary>
    ''' ImgChk3 and ImgUnChk3 are separate picture boxes, so the form has to keep their visibility
    ''' in step itself; nothing here links the two.
    ''' </summary>
    Public WithEvents ImgChk3 As System.Windows.Forms.PictureBox
    Public WithEvents ImgUnChk3 As System.Windows.Forms.PictureBox

    ''' <summary>
    ''' Class-level Dim fields are Private and start at their type defaults, so the Short fields
    ''' start at 0 and can only hold -32768 to 32767. A value above 32767 assigned or computed into
    ''' one raises an OverflowException under default integer checking.
    ''' </summary>
    Dim MenuNum As Short
    Dim k As Short
    Dim TotMod As Short
    ''' <summary>
    ''' The Boolean flags from here through SameSubName all start as False, so any branch that tests
    ''' them takes its False path until code sets them.
    ''' </summary>
    Dim vieword As Boolean
    Dim nsm As Boolean
    ''' <summary>
    ''' SubMenu, NewName and MainSubMenu start as Nothing, not an empty string. Calling a String
    ''' method such as Trim on one before it is assigned throws, while VB's &amp; and Len treat
    ''' Nothing as empty, giving "" and 0.
    ''' </summary>
    Dim SubMenu As String
    Dim nm As Boolean
    Dim BrandNew As Boolean
    Dim SameSubName As Boolean
    Dim NewName As String
    ''' <summary>
    ''' ModPg is a Short like MenuNum, so it starts at 0 and has the same range limits.
    ''' </summary>
    Dim ModPg As Short
    Dim MainSubMenu As String
    ''' <summary>
    ''' CompressedReceipt starts False, so any receipt-layout code that tests it takes its False
    ''' branch until the flag is changed.
    ''' </summary>
    Dim CompressedReceipt As Boolean
    ''' <summary>
    ''' The List3 top index Timer1_Tick copied last onto List1 and List2.
    ''' </summary>
    Dim x As Integer
    ''' <summary>
    ''' Starting at DateTime.MinValue means that subtracting this field from the current time gives
    ''' a span far larger than any realistic interval, so the first comparison against it always
    ''' exceeds any threshold of seconds or minutes.
    ''' </summary>
    Private m_LastAcceptedClick As DateTime = DateTime.MinValue

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base constructor must run first so the underlying Form exists before initializers
        ' and InitializeComponent touch it.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' When Disposing is False the call comes from finalization, so the managed components
        ' container is skipped. When components is Nothing, there is nothing to release.
        If Disposing AndAlso components IsNot Nothing Then
            ' Disposing the container releases every component that was added to it, along with
            ' any resources those components own.
            components.Dispose()
        End If
        ' The base call always runs, whether or not components existed, so the form itself is
        ' always torn down.
        MyBase.Dispose(Disposing)
    End Sub
End Class
