Imports System.Net
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MerchantWARE
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' These fields are declared WithEvents, so handler methods can attach to the controls' events
    ''' through Handles clauses. Assigning a new object to one of these fields moves its handlers to
    ''' that object.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button4 As Button
    Friend WithEvents Button6 As Button
    Friend WithEvents PictureBox5 As PictureBox
    Friend WithEvents Button5 As Button
    Friend WithEvents Button18 As Button
    Friend WithEvents lblLast4Digits As Label
    Friend WithEvents lblResultURL As Label
    Friend WithEvents lblAuthCode As Label
    Friend WithEvents lblRefID As Label
    Friend WithEvents lblResult As Label
    Friend WithEvents wb As WebBrowser
    Friend WithEvents CheckBox2 As CheckBox
    Friend WithEvents Button2 As Button
    Friend WithEvents CheckBox1 As CheckBox
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents txtRefNum As TextBox
    Friend WithEvents Button17 As Button
    Friend WithEvents Button19 As Button
    Friend WithEvents Button3 As Button
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, and only while Enabled is true. Their
    ''' handlers therefore never run at the same time as other form code.
    ''' </summary>
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Timer4 As Timer
    Friend WithEvents Timer5 As Timer
    Friend WithEvents Timer6 As Timer
    Friend WithEvents Timer7 As Timer
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents FolderBrowserDialog1 As FolderBrowserDialog
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents PictureBox4 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox6 As PictureBox

#Region "Properties"
    ''' <summary>
    ''' None of these fields has an initializer. Until code assigns them, the String fields are
    ''' Nothing, Ticks1 is 0 and AmountApproved is 0.0.
    ''' </summary>
    Private Ticks1 As Integer
    Private resultURL As String
    Private strAmount As String
    Private sURL As String
    Private strName As String
    Private transportKey As String
    Private MerchantID As String
    Private UserID As String
    Private Amount As String
    Private Invoice As String
    Private StrTerminalID As String
    Private Status As String
    Private AuthorizationCode As String
    Private AccountNumber As String
    Private Token As String
    Private PaymentType As String
    Private TransactionType As String
    Private ErrorMessage1 As String
    ''' <summary>
    ''' AmountApproved is a Single, while Amount is a String. Any comparison or arithmetic between
    ''' the two needs an explicit conversion.
    ''' </summary>
    Private AmountApproved As Single
    ''' <summary>
    ''' A WebRequest cannot be reused once its response has been obtained. Each further request
    ''' needs a new object from WebRequest.Create.
    ''' </summary>
    Private webReq As System.Net.WebRequest
    Private xmlString As String

#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Disposing AndAlso DisposeAfterDialog(Me) Then Return
        ' The Try/Finally makes MyBase.Dispose run even if disposing the component container
        ' throws an exception.
        Try
            ' When disposing is False, as in the finalizer path, managed objects such as
            ' components are left alone. The Nothing check covers a form where components was
            ' never assigned.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through unchanged makes the base form release its own resources in
            ' the same mode.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
