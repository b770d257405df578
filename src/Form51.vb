Option Strict Off
Option Explicit On

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form51
	Inherits System.Windows.Forms.Form

	'為 Windows Form 設計工具的必要項
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' ToolTip1 is declared without WithEvents, so no handler in the class can be bound to its
	''' events through a Handles clause. It is Public, but the class is Friend, so the field can
	''' still be reached only from code in the same assembly.
	''' </summary>
	Public ToolTip1 As System.Windows.Forms.ToolTip
	''' <summary>
	''' WithEvents makes each of these fields a property in Visual Basic. Assigning a new Label to
	''' one moves every Handles-clause handler from the old instance to the new one. Assigning
	''' Nothing unhooks those handlers.
	''' </summary>
	Public WithEvents Label71 As System.Windows.Forms.Label
	Public WithEvents Label70 As System.Windows.Forms.Label
	Public WithEvents Label69 As System.Windows.Forms.Label
	Public WithEvents Label58 As System.Windows.Forms.Label
	''' <summary>
	''' Label71 down to Label62 are Public, while the labels that follow are Friend. Because the
	''' enclosing class is Friend, both groups have the same reach: any code in the assembly that
	''' holds a Form51 instance can read or replace them.
	''' </summary>
	Public WithEvents Label66 As System.Windows.Forms.Label
	Public WithEvents Label65 As System.Windows.Forms.Label
	Public WithEvents Label64 As System.Windows.Forms.Label
	Public WithEvents Label63 As System.Windows.Forms.Label
	Public WithEvents Label62 As System.Windows.Forms.Label
	''' <summary>
	''' From here the labels are Friend WithEvents. The numbers in their names are not sequential in
	''' declaration order, so nothing in this file ties a label's number to its position, tab order
	''' or meaning.
	''' </summary>
	Friend WithEvents Label61 As System.Windows.Forms.Label
	Friend WithEvents Label60 As System.Windows.Forms.Label
	Friend WithEvents Label59 As System.Windows.Forms.Label
	Friend WithEvents Label57 As System.Windows.Forms.Label
	Friend WithEvents Label56 As System.Windows.Forms.Label
	Friend WithEvents Label55 As System.Windows.Forms.Label
	''' <summary>
	''' Image67 is the only PictureBox declared among the labels. A PictureBox raises Click like a
	''' Label does, so any of these tiles can take a Handles clause in another part of this partial
	''' class.
	''' </summary>
	Friend WithEvents Image67 As System.Windows.Forms.PictureBox
	Friend WithEvents Label9 As System.Windows.Forms.Label
	Friend WithEvents Label8 As System.Windows.Forms.Label
	Friend WithEvents Label7 As System.Windows.Forms.Label
	Friend WithEvents Label6 As System.Windows.Forms.Label
	Friend WithEvents Label5 As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents Label3 As System.Windows.Forms.Label
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Label14 As System.Windows.Forms.Label
	Friend WithEvents Label13 As System.Windows.Forms.Label
	Friend WithEvents Label12 As System.Windows.Forms.Label
	Friend WithEvents Label11 As System.Windows.Forms.Label
	Friend WithEvents Label10 As System.Windows.Forms.Label
	Friend WithEvents Label54 As System.Windows.Forms.Label
	Friend WithEvents Label53 As System.Windows.Forms.Label
	Friend WithEvents Label52 As System.Windows.Forms.Label
	Friend WithEvents Label51 As System.Windows.Forms.Label
	Friend WithEvents Label50 As System.Windows.Forms.Label
	Friend WithEvents Label49 As System.Windows.Forms.Label
	Friend WithEvents Label48 As System.Windows.Forms.Label
	Friend WithEvents Label47 As System.Windows.Forms.Label
	Friend WithEvents Label46 As System.Windows.Forms.Label
	Friend WithEvents Label45 As System.Windows.Forms.Label
	Friend WithEvents Label44 As System.Windows.Forms.Label
	Friend WithEvents Label43 As System.Windows.Forms.Label
	Friend WithEvents Label42 As System.Windows.Forms.Label
	Friend WithEvents Label41 As System.Windows.Forms.Label
	Friend WithEvents Label40 As System.Windows.Forms.Label
	Friend WithEvents Label39 As System.Windows.Forms.Label
	Friend WithEvents Label38 As System.Windows.Forms.Label
	Friend WithEvents Label37 As System.Windows.Forms.Label
	Friend WithEvents Label36 As System.Windows.Forms.Label
	Friend WithEvents Label35 As System.Windows.Forms.Label
	Friend WithEvents Label34 As System.Windows.Forms.Label
	Friend WithEvents Label33 As System.Windows.Forms.Label
	Friend WithEvents Label32 As System.Windows.Forms.Label
	Friend WithEvents Label31 As System.Windows.Forms.Label
	Friend WithEvents Label30 As System.Windows.Forms.Label
	Friend WithEvents Label29 As System.Windows.Forms.Label
	Friend WithEvents Label28 As System.Windows.Forms.Label
	Friend WithEvents Label27 As System.Windows.Forms.Label
	Friend WithEvents Label26 As System.Windows.Forms.Label
	Friend WithEvents Label25 As System.Windows.Forms.Label
	Friend WithEvents Label24 As System.Windows.Forms.Label
	Friend WithEvents Label23 As System.Windows.Forms.Label
	Friend WithEvents Label22 As System.Windows.Forms.Label
	Friend WithEvents Label21 As System.Windows.Forms.Label
	Friend WithEvents Label20 As System.Windows.Forms.Label
	Friend WithEvents Label19 As System.Windows.Forms.Label
	Friend WithEvents Label18 As System.Windows.Forms.Label
	Friend WithEvents Label17 As System.Windows.Forms.Label
	Friend WithEvents Label16 As System.Windows.Forms.Label
	Friend WithEvents Label15 As System.Windows.Forms.Label
	''' <summary>
	''' Both buttons are Friend WithEvents. Their click handling, if any, comes from Handles clauses
	''' or AddHandler calls in another part of this partial class.
	''' </summary>
	Friend WithEvents Button3 As System.Windows.Forms.Button
	Friend WithEvents Button17 As System.Windows.Forms.Button
	''' <summary>
	''' PictureBox5 follows a different naming pattern from the ImageNN tiles. Code that finds tiles
	''' by an "Image" name prefix will not pick it up.
	''' </summary>
	Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
	''' <summary>
	''' A System.Windows.Forms.Timer raises Tick through the form's message loop on the UI thread.
	''' Tick handlers can therefore touch these controls directly without Invoke. Tick does not fire
	''' while that thread is busy, for example inside a long loop in a handler.
	''' </summary>
	Friend WithEvents Timer1 As System.Windows.Forms.Timer

	''' <summary>
	''' Dim at class level declares a Private instance field that starts at 0. Every method of this
	''' partial class reads and writes the same variable. Used as a loop counter, it can be changed
	''' by a nested call or by a Tick handler that runs while a modal dialog pumps messages, so its
	''' value is not private to one method.
	''' </summary>
	Dim i As Integer

	''' <summary>
	''' DebuggerNonUserCode makes the debugger step over this constructor. The constructor must call
	''' InitializeComponent before any other code touches a control field, because every field above
	''' is Nothing until then. A NullReferenceException is the result if that order is reversed.
	''' </summary>
	<System.Diagnostics.DebuggerNonUserCode()> _
	Public Sub New()
		InitializeComponent()
	End Sub

	'Form 覆寫 Dispose 以清除元件清單。
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
		' Disposing is True only on an explicit Dispose or Close path, not from the finalizer.
		' Other managed objects may be touched only in that case. The components container is
		' tested for Nothing because it is assigned only when the form creates one.
		If Disposing AndAlso components IsNot Nothing Then
			' Disposing the container disposes each component that was added to it, such as a
			' timer or tooltip built with the container constructor. Controls placed on the form
			' are disposed separately by the base Form through its Controls collection.
			components.Dispose()
		End If
		' MyBase.Dispose runs on both the explicit and the finalizer paths, outside the If, so the
		' base Form always releases its window handle and child controls. Leaving it out would
		' keep the native window and every tile's handle alive after the form closes.
		MyBase.Dispose(Disposing)
	End Sub
End Class
