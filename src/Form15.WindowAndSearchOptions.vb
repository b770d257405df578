Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Compatibility
Imports System.Drawing.Printing
Partial Friend Class Form15
	Inherits System.Windows.Forms.Form
	''' <summary>
	''' Set to True by DataGrid1_Enter when the grid gains focus.
	''' </summary>
	Dim DataGrid1SetFocus As Boolean
	''' <summary>
	''' The four options are pairs of images: for each option, either its ImgOpt image (selected) or
	''' its ImgUnOpt image (unselected) is visible.
	''' </summary>
	Public WithEvents ImgUnOpt4 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt3 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt4 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt3 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt2 As System.Windows.Forms.PictureBox
	Public WithEvents ImgOpt1 As System.Windows.Forms.PictureBox
	Public WithEvents ImgUnOpt1 As System.Windows.Forms.PictureBox
	Friend WithEvents Button25 As System.Windows.Forms.Button

	Private Sub Button1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Button1.Click
		' The button moves down one pixel and back after a short Pause, which looks like a press.
		' Then this form closes and Form1 is shown and brought to the front.
		Button1.Top = Button1.Top + 1
		Pause(0.04)
		Button1.Top = Button1.Top - 1
		Me.Close()
		Form1.Show()
		Form1.Activate()
	End Sub
	
	
	Private Sub DataGrid1_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)
		
		DataGrid1SetFocus = True
		
	End Sub
	
	Private Sub Form15_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        CenterForm(Me)
        ' The form is shown and activated inside Load so that it is visible before Text1.Focus
        ' runs. A control on a form that is not yet shown cannot take focus.
        Me.Show()
		Me.Activate()
		Text1.Focus()
	End Sub
	
	''' <summary>
	''' Each ImgUnOpt click handler selects its own option and resets the other three to unselected,
	''' so exactly one option appears selected at a time.
	''' </summary>
	Private Sub ImgUnOpt1_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt1.Click
		ImgOpt1.Visible = True
		ImgUnOpt1.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
	End Sub
	
	Private Sub ImgUnOpt2_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt2.Click
		ImgOpt2.Visible = True
		ImgUnOpt2.Visible = False
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
	End Sub
	
	Private Sub ImgUnOpt3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt3.Click
		ImgOpt3.Visible = True
		ImgUnOpt3.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
		ImgOpt4.Visible = False
		ImgUnOpt4.Visible = True
	End Sub
	
	Private Sub ImgUnOpt4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ImgUnOpt4.Click
		ImgOpt4.Visible = True
		ImgUnOpt4.Visible = False
		ImgOpt2.Visible = False
		ImgUnOpt2.Visible = True
		ImgOpt3.Visible = False
		ImgUnOpt3.Visible = True
		ImgOpt1.Visible = False
		ImgUnOpt1.Visible = True
	End Sub
	
	Private Sub Text1_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles Text1.KeyPress
		Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
		' Only Enter (13) with text that is not blank after trimming runs the search through
		' Button25_Click. A blank or spaces-only term does nothing.
		If KeyAscii = 13 And Trim(Text1.Text) <> "" Then Button25_Click(Button25, New System.EventArgs())
		eventArgs.KeyChar = Chr(KeyAscii)
		' A KeyAscii of 0 suppresses the character by marking the event handled.
		If KeyAscii = 0 Then
			eventArgs.Handled = True
		End If
	End Sub
	
	
    Private Sub DataGridView1_Click(sender As Object, e As System.EventArgs) Handles DataGridView1.Click
        ' The row check keeps CurrentRow from being read when the grid has no rows.
        If DataGridView1.RowCount > 0 Then
            index = DataGridView1.CurrentRow.Index + 1
        End If
    End Sub
	
	Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.BeginPrint
		
	End Sub
	
	Private Sub PrintDocument1_EndPrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles PrintDocument1.EndPrint
		
	End Sub
End Class
