Imports System.Data.SqlServerCe

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Friend Class Form64
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' ToolTip1 is declared without WithEvents, so no Handles clause can attach to its events;
    ''' every other control field here has WithEvents.
    ''' </summary>
    Public ToolTip1 As ToolTip
    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive the controls' events;
    ''' assigning another control to a field moves those handlers to it, and assigning Nothing
    ''' detaches them.
    ''' </summary>
    Public WithEvents ImgUnOpt9 As PictureBox
    Public WithEvents ImgOpt8 As PictureBox
    Public WithEvents Label4 As Label
    Public WithEvents Label3 As Label
    Public WithEvents Image2 As PictureBox
    Public WithEvents Image1 As PictureBox
    Public WithEvents Label20 As Label
    Public WithEvents Label21 As Label
    Public WithEvents ImgOpt9 As PictureBox
    Public WithEvents ImgUnOpt8 As PictureBox
    Public WithEvents Frame4 As GroupBox
    Public WithEvents Text12 As TextBox
    Public WithEvents ImgChk5 As PictureBox
    Public WithEvents ImgChk6 As PictureBox
    Public WithEvents ImgChk7 As PictureBox
    Public WithEvents Label10 As Label
    Public WithEvents Label11 As Label
    Public WithEvents Label12 As Label
    Public WithEvents ImgUnChk5 As PictureBox
    Public WithEvents ImgUnChk6 As PictureBox
    Public WithEvents ImgUnChk7 As PictureBox
    Public WithEvents Frame3 As GroupBox
    Public WithEvents Text7 As TextBox
    Public WithEvents Text8 As TextBox
    Public WithEvents Text9 As TextBox
    Public WithEvents Text10 As TextBox
    Public WithEvents ImgChk4 As PictureBox
    Public WithEvents ImgChk3 As PictureBox
    Public WithEvents ImgChk2 As PictureBox
    Public WithEvents ImgChk1 As PictureBox
    Public WithEvents Label6 As Label
    Public WithEvents Label7 As Label
    Public WithEvents Label8 As Label
    Public WithEvents Label9 As Label
    Public WithEvents ImgUnChk4 As PictureBox
    Public WithEvents ImgUnChk3 As PictureBox
    Public WithEvents ImgUnChk2 As PictureBox
    Public WithEvents ImgUnChk1 As PictureBox
    Public WithEvents Frame2 As GroupBox
    Public WithEvents Text6 As TextBox
    Public WithEvents Text5 As TextBox
    Public WithEvents Text4 As TextBox
    Public WithEvents Text3 As TextBox
    Public WithEvents Text2 As TextBox
    Friend WithEvents BindingSource1 As BindingSource
    Friend WithEvents Button19 As Button
    Friend WithEvents Button20 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents Button17 As Button
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Combo6 As ComboBox
    Friend WithEvents Text15 As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents Text11 As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents ComboBox1 As ComboBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents Label25 As Label

    ''' <summary>
    ''' A class-level Dim makes this private to Form64; it stays Nothing until some code assigns a
    ''' Word Application, and the Dispose override below does not touch it.
    ''' </summary>
    Dim oApp As Microsoft.Office.Interop.Word.Application
    ''' <summary>
    ''' The number in a VB array declaration is the upper bound, so this holds 495 strings at
    ''' indices 0 to 494; each starts as Nothing, not as an empty string.
    ''' </summary>
    Dim Array1(494) As String

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor and Dispose when Just My
    ''' Code is on.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        ' The base Form constructor runs first, so the form exists before InitializeComponent;
        ' until the control fields are assigned they hold Nothing.
        MyBase.New()
        InitializeComponent()
    End Sub

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal Disposing As Boolean)
        ' Disposing is False on the finalizer path, where other managed objects may already be
        ' finalized, so components is disposed only on an explicit Dispose. The Nothing check
        ' covers a form whose container was never created.
        If Disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' This runs on both paths, so the base Form still releases its window handle and child
        ' controls.
        MyBase.Dispose(Disposing)
    End Sub
End Class
