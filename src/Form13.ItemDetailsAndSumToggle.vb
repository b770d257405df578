Imports System.Drawing.Graphics
Imports System.Drawing.Drawing2D

Partial Class Form13
    Inherits System.Windows.Forms.Form

    Dim NonTaxedExplainedArray(,) As String


    ''' <summary>
    ''' Adds every Tax1 item and then every Tax2 item to GeneralGridWindow's grid, sorts them by
    ''' invoice number, then fits the grid and the window to the columns and centres the window.
    ''' Rows are written by index from 0, so the grid's rows from an earlier list are cleared first.
    ''' </summary>
    Private Sub Label17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label17.Click
        ' Any runtime error, such as UBound on an array that is Nothing, jumps to ErrHandler,
        ' which just leaves the sub, so the window can stay shown but half filled or unsized.
        On Error GoTo ErrHandler
        Dim X As Double
        Dim N As Integer

        With GeneralGridWindow
            .Show()
            .Activate()
            .Label3.Text = "All taxed Items:"
            .DataGridView1.ColumnCount = 3
            .DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
            .DataGridView1.Font = New Font("tahoma", 8)
            .DataGridView1.Columns(0).HeaderText = "Invoice Number"
            .DataGridView1.Columns(1).HeaderText = "Line#"
            .DataGridView1.Columns(2).HeaderText = "Item Price"
            .DataGridView1.Rows.Clear()
        End With

        ' When this loop ends, N is one past the last index, which is the number of Tax1 rows
        ' added.
        For N = 0 To UBound(Tax1ExplainedArray, 2)
            GeneralGridWindow.DataGridView1.Rows.Add()
            GeneralGridWindow.DataGridView1.Rows(N).Cells(0).Value = Tax1ExplainedArray(0, N)
            GeneralGridWindow.DataGridView1.Rows(N).Cells(1).Value = Tax1ExplainedArray(1, N)
            GeneralGridWindow.DataGridView1.Rows(N).Cells(2).Value = Tax1ExplainedArray(2, N)
        Next N

        ' Tax2ExplainedArray may be Nothing; in that case only the Tax1 rows are shown and N keeps
        ' its count from the loop above.
        If Tax2ExplainedArray Is Nothing = False Then
            ' The Tax2 rows are placed straight after the Tax1 rows. For example, a Tax1 upper
            ' bound of 4 fills rows 0 to 4, so the Tax2 rows start at row 5.
            Dim Offset As Integer = UBound(Tax1ExplainedArray, 2) + 1
            For N = 0 To UBound(Tax2ExplainedArray, 2)
                GeneralGridWindow.DataGridView1.Rows.Add()
                GeneralGridWindow.DataGridView1.Rows(Offset + N).Cells(0).Value = Tax2ExplainedArray(0, N)
                GeneralGridWindow.DataGridView1.Rows(Offset + N).Cells(1).Value = Tax2ExplainedArray(1, N)
                GeneralGridWindow.DataGridView1.Rows(Offset + N).Cells(2).Value = Tax2ExplainedArray(2, N)
            Next N
        End If

        With GeneralGridWindow

            ' The sort interleaves both tax sets by invoice number. The cells hold strings, so
            ' they are ordered as text, and "10" sorts before "9".
            .DataGridView1.Sort(.DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

            .DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .DataGridView1.RowHeadersVisible = False

            .DataGridView1.AutoResizeColumns()

            .DataGridView1.ClearSelection()

            ' X is taken after AutoResizeColumns, so it is the width the three columns actually
            ' need.
            X = (.DataGridView1.Columns(0).Width + .DataGridView1.Columns(1).Width + .DataGridView1.Columns(2).Width)

            ' N is whatever the last loop left. When Tax2 rows were added, that is the Tax2 count
            ' and not the total. More than 14 adds 21 pixels instead of 3: columns of 100, 40 and
            ' 70 give X = 210, a grid 231 wide, or 213 wide at 14 rows or fewer.
            If N > 14 Then
                .DataGridView1.Width = X + 21
            Else
                .DataGridView1.Width = X + 3
            End If

            .Label3.Width = .DataGridView1.Width

            ' The window is 25 pixels wider than the grid. Button21 sits 81 pixels in from its
            ' right edge at a fixed height, so a 231 grid gives a 256 window with the button at x
            ' 175.
            .Width = .DataGridView1.Width + 25
            .Button21.Location = New Point(.Width - 81, 369)
            ' Centring comes last so that it uses the final width.
            CenterForm(GeneralGridWindow)
        End With

        Exit Sub
ErrHandler:
    End Sub

    ''' <summary>
    ''' Works like Label17_Click but shows only NonTaxedExplainedArray. It does not sort, so rows
    ''' keep the array's order.
    ''' </summary>
    Private Sub Label19_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label19.Click
        On Error GoTo ErrHandler
        Dim X As Double
        Dim N As Integer


        With GeneralGridWindow
            .Show()
            .Activate()
            .Label3.Text = "All untaxed Items:"
            .DataGridView1.ColumnCount = 3
            .DataGridView1.ColumnHeadersDefaultCellStyle.Font = New Font("tahoma", 8)
            .DataGridView1.Font = New Font("tahoma", 8)
            .DataGridView1.Columns(0).HeaderText = "Invoice Number"
            .DataGridView1.Columns(1).HeaderText = "Line#"
            .DataGridView1.Columns(2).HeaderText = "Item Price"
            .DataGridView1.Rows.Clear()
        End With

        For N = 0 To UBound(NonTaxedExplainedArray, 2)
            GeneralGridWindow.DataGridView1.Rows.Add()
            GeneralGridWindow.DataGridView1.Rows(N).Cells(0).Value = NonTaxedExplainedArray(0, N)
            GeneralGridWindow.DataGridView1.Rows(N).Cells(1).Value = NonTaxedExplainedArray(1, N)
            GeneralGridWindow.DataGridView1.Rows(N).Cells(2).Value = NonTaxedExplainedArray(2, N)
        Next N


        With GeneralGridWindow

            .DataGridView1.Columns(0).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(1).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(2).HeaderCell.Style.Alignment = DataGridViewContentAlignment.MiddleCenter

            .DataGridView1.Columns(0).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
            .DataGridView1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter

            .DataGridView1.RowHeadersVisible = False

            .DataGridView1.AutoResizeColumns()

            .DataGridView1.ClearSelection()

            X = (.DataGridView1.Columns(0).Width + .DataGridView1.Columns(1).Width + .DataGridView1.Columns(2).Width)

            ' N here is the number of untaxed rows.
            If N > 14 Then
                .DataGridView1.Width = X + 21
            Else
                .DataGridView1.Width = X + 3
            End If

            .Label3.Width = .DataGridView1.Width

            .Width = .DataGridView1.Width + 25
            .Button21.Location = New Point(.Width - 81, 369)
            CenterForm(GeneralGridWindow)
        End With

        Exit Sub
ErrHandler:
    End Sub

    ''' <summary>
    ''' Toggles between the two modes. Each click draws a rectangle at the same fixed spot on the
    ''' form, red when switching to SUM and colour 229,236,244 when switching back. It goes through
    ''' CreateGraphics, so it is not redrawn when the form repaints.
    ''' </summary>
    Private Sub Label21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label21.Click

        ' Any text other than exactly "SUM :" counts as Grand Total mode, so the first click
        ' always switches to SUM.
        If Label7.Text = "SUM :" Then
            Dim RectanglePen As New Pen(Color.FromArgb(229, 236, 244))
            Dim G As Graphics
            G = CreateGraphics()

            G.DrawRectangle(RectanglePen, New Rectangle(404, 373, 84, 122))

            RectanglePen.Dispose()
            G.Dispose()
            Label7.Text = "Grand Total :"
            Label7.ForeColor = Color.Black
            Label7.TextAlign = ContentAlignment.TopLeft

        Else
            Dim RectanglePen As New Pen(Color.Red)
            Dim G As Graphics
            G = CreateGraphics()

            G.DrawRectangle(RectanglePen, New Rectangle(404, 373, 84, 122))

            RectanglePen.Dispose()
            G.Dispose()
            Label7.Text = "SUM :"
            Label7.ForeColor = Color.Red
            Label7.TextAlign = ContentAlignment.TopRight
        End If

    End Sub

    Private Sub List3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles List3.SelectedIndexChanged

    End Sub
End Class
