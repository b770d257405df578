Partial Friend Class Form1
	Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Public WithEvents menu items: code in the same assembly can reach them (the class is
    ''' Friend), and any handler written with a Handles clause on one of these fields is attached
    ''' again whenever a new item is assigned to it.
    ''' </summary>
    Public WithEvents FInv As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents BrwsInv As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents bcid As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ins As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CD As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CR As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents CPrnt As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents Inv As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents cdb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents pr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents btr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents lsr As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents cstrep As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents rpts As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ri As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Hs As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Gi As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents rds As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents rss As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents qmb As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents scrt As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents rdfv As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Stp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents pi As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents lpi As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents PLI As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents hst As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents ref As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents tor As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents et As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents tct As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents cp As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents mm As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents tc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ap As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents wwl As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ci As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents MLS As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents bcd As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents cc As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents cust As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents Acc As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ix As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ud As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents id As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents abt As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents hlp As System.Windows.Forms.ToolStripMenuItem
	Public WithEvents ext As System.Windows.Forms.ToolStripMenuItem
	''' <summary>
	''' Like the other WithEvents fields, this stays Nothing until something assigns it, so nothing
	''' may touch it before the constructor's InitializeComponent call.
	''' </summary>
	Public WithEvents MainMenu1 As System.Windows.Forms.MenuStrip
	''' <summary>
	''' The numbers in the text box names do not follow their declaration order, and declaration
	''' order does not set their place on screen.
	''' </summary>
	Public WithEvents Text1 As System.Windows.Forms.TextBox
	Public WithEvents Text7 As System.Windows.Forms.TextBox
    Public WithEvents Text6 As System.Windows.Forms.TextBox
    Public WithEvents Text2 As System.Windows.Forms.TextBox
    Public WithEvents Text3 As System.Windows.Forms.TextBox
    Public WithEvents Text5 As System.Windows.Forms.TextBox
    Public WithEvents Text4 As System.Windows.Forms.TextBox
    Public WithEvents Text8 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Picture boxes of the main screen; as WithEvents fields they can carry Click handlers through
    ''' Handles clauses.
    ''' </summary>
    Public WithEvents Image2 As System.Windows.Forms.PictureBox
	Public WithEvents Image3 As System.Windows.Forms.PictureBox
	Public WithEvents Image1 As System.Windows.Forms.PictureBox
	Public WithEvents PicCom17 As System.Windows.Forms.PictureBox
    ''' <summary>
    ''' Dim at class level makes this Private, and VB's upper bound gives twelve slots, indices 0 to
    ''' 11, each Nothing until assigned.
    ''' </summary>
    Dim array1(11) As String
	''' <summary>
	''' The debugger steps over this constructor rather than into it.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		' The base Form is built first, so InitializeComponent runs on a fully built form.
		MyBase.New()
		InitializeComponent()
	End Sub
    ''' <summary>
    ''' Disposing is True when called through Dispose() and False from the finalizer.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Other managed objects are released only on the Dispose() path, since during finalization
        ' they may already have been finalized.
        If Disposing Then
            ' components can be Nothing, and this check keeps that case from raising a
            ' NullReferenceException.
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        ' The base call runs on both paths, so the form's own cleanup always happens, even when
        ' Disposing is False.
        MyBase.Dispose(Disposing)
    End Sub
End Class
