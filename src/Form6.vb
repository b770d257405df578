''' <summary>
''' The full-page (legal size) invoice. It is never shown: FinishSale, PrntTblRcpt, Form1's tip
''' receipt and Form15's reprint fill its lists 21 lines at a time (List1 line number, List3 item
''' ID, List2 description, List7 quantity, List8 price) and call PrintForm6 for each page, then
''' EndDoc. Only the last page gets the taxes (Label11, Label12), the total (Label10 past its
''' "TOTAL: " caption), the cash collected and change (Label19, Label20) and the signature line
''' (Label13); a label left empty is not printed. Because the form is never shown, its controls
''' never report Visible: the texts and the logo in Image8 decide what is printed.
''' </summary>
Partial Friend Class Form6

    Sub PrintForm6()
        Dim i As Integer
        Dim w As Single = SharePrinter.Printer.ScaleWidth

        If Image8.Image IsNot Nothing Then
            SharePrinter.Printer.PaintPicture(Image8.Image, w - 2200, 0, 2000, 1650)
        End If
        SharePrinter.Printer.CurrentY = 0
        SharePrinter.Printer.FontBold = True
        SharePrinter.Printer.Print(CompanyName1)
        SharePrinter.Printer.FontBold = False
        SharePrinter.Printer.Print(CompanyAddress)
        SharePrinter.Printer.Print(CompanyLocation)
        SharePrinter.Printer.Print(CompanyPhone)
        SharePrinter.Printer.Print("")
        SharePrinter.Printer.Print("Invoice # " & invoiceid & "    " & Now)
        SharePrinter.Printer.Print("Customer # " & customerid & "    " & l4.Text & "    Location: " & location1)
        SharePrinter.Printer.Print(Label7.Text)
        SharePrinter.Printer.Print("")

        PrintRow("Line", "Item ID", "Description", "Qty", "Price", w)
        SharePrinter.Printer.Print("")
        For i = 0 To List1.Items.Count - 1
            PrintRow(List1.Items(i), List3.Items(i), List2.Items(i), List7.Items(i), List8.Items(i), w)
        Next

        SharePrinter.Printer.Print("")
        For Each lbl As Label In New Label() {Label11, Label12, Label10, Label19, Label20}
            If Trim(lbl.Text) <> "" And lbl.Text <> "TOTAL: " Then
                SharePrinter.Printer.CurrentX = w * 0.55
                SharePrinter.Printer.Print(lbl.Text)
            End If
        Next
        If Label10.Text <> "TOTAL: " Then
            SharePrinter.Printer.Print("")
            SharePrinter.Printer.Print("Payment: " & payment)
            If Label13.Text <> "" Then
                SharePrinter.Printer.Print("")
                SharePrinter.Printer.Print(Label13.Text)
            End If
        End If
    End Sub

    ' One line of the item table; the price is right-aligned at the right edge.
    Private Sub PrintRow(ByVal line As String, ByVal item As String, ByVal desc As String, ByVal qty As String, ByVal price As String, ByVal w As Single)
        Dim y As Single = SharePrinter.Printer.CurrentY
        SharePrinter.Printer.CurrentX = 0
        SharePrinter.Printer.Print(line)
        SharePrinter.Printer.CurrentY = y
        SharePrinter.Printer.CurrentX = w * 0.07
        SharePrinter.Printer.Print(item)
        SharePrinter.Printer.CurrentY = y
        SharePrinter.Printer.CurrentX = w * 0.27
        SharePrinter.Printer.Print(desc)
        SharePrinter.Printer.CurrentY = y
        SharePrinter.Printer.CurrentX = w * 0.75
        SharePrinter.Printer.Print(qty)
        SharePrinter.Printer.CurrentY = y
        SharePrinter.Printer.CurrentX = w - SharePrinter.Printer.TextWidth(price) - 100
        SharePrinter.Printer.Print(price)
    End Sub
End Class
