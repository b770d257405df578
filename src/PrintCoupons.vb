Imports System.Data.SQLite

Partial Friend Class PrintCoupons
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Coupon Printing: prints the coupon chosen in Combo1, Text1 copies, on the receipt printer.
    ''' Each copy is the coupon's lines (CouponLines, in line order, each in its own font, style and
    ''' alignment) and then its barcode number in the barcode font, as a document of its own.
    ''' </summary>
    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button17.Click
        Button17.Top = Button17.Top + 1
        Call Pause(0.04)
        Button17.Top = Button17.Top - 1
        Me.Close()
        Form1.Show()
        Form1.Activate()
    End Sub

    Private Sub PrintCoupons_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Call CenterForm(Me)
        Call OpenCoupons()
        FillList(Combo1, "SELECT cpnname FROM " & TableString & " ORDER BY cpnname")
        If Combo1.Items.Count > 0 Then Combo1.SelectedIndex = 0
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Button1.Top = Button1.Top + 1
        Call Pause(0.04)
        Button1.Top = Button1.Top - 1
        If Trim(Combo1.Text) = "" Then
            MsgBox("Select the coupon to print!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If Not IsNumeric(Text1.Text) OrElse Val(Text1.Text) < 1 Then
            MsgBox("Please enter how many coupons to print!", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        If printeroff = True Then
            MsgBox("Printing is turned off on this station (no printer was found).", MsgBoxStyle.Critical, "Error")
            Exit Sub
        End If
        Call ReceiptPrintSet()
        For i As Integer = 1 To CInt(Val(Text1.Text))
            PrintCoupon(Combo1.Text)
        Next
    End Sub

    ''' <summary>
    ''' Prints one coupon through SharePrinter.Printer and ends the document.
    ''' </summary>
    Private Sub PrintCoupon(ByVal cpnname As String)
        Dim cpncode As String = ""
        Dim brcdfntsize As Single = 24
        Dim barcodeAlignment As String = "Center"

        Call OpenCoupons()
        Dim cn As New SQLiteConnection(SQLConnectionString)
        Dim cmd As New SQLiteCommand("SELECT * FROM " & TableString & " WHERE cpnname = @cpnname", cn)
        cmd.Parameters.AddWithValue("@cpnname", cpnname)
        cn.Open()
        Dim dr As SQLiteDataReader = cmd.ExecuteReader
        If dr.Read Then
            cpncode = dr("cpncode").ToString
            brcdfntsize = Val(dr("brcdfntsize").ToString)
            barcodeAlignment = dr("barcodeAlignment").ToString
        End If
        dr.Close()

        ' The usable width, as the receipts work it out from the horizontal margin.
        Dim wdth As Single = SharePrinter.Printer.ScaleWidth - (SharePrinter.Printer.ScaleWidth * Hpm / 100) - 86

        Call OpenCouponLines()
        cmd = New SQLiteCommand("SELECT * FROM " & TableString & " WHERE cpnname = @cpnname ORDER BY [lineNo]", cn)
        cmd.Parameters.AddWithValue("@cpnname", cpnname)
        dr = cmd.ExecuteReader
        Do While dr.Read
            Dim style As FontStyle = FontStyle.Regular
            If InStr(UCase(dr("fntstyle").ToString), "BOLD") > 0 Then style = style Or FontStyle.Bold
            If InStr(UCase(dr("fntstyle").ToString), "ITALIC") > 0 Then style = style Or FontStyle.Italic
            If InStr(UCase(dr("fnteffect").ToString), "UNDERLINE") > 0 Then style = style Or FontStyle.Underline
            If InStr(UCase(dr("fnteffect").ToString), "STRIKE") > 0 Then style = style Or FontStyle.Strikeout
            Dim size As Single = Val(dr("fntsize").ToString)
            SharePrinter.Printer.Font = New Font(dr("fntname").ToString, If(size > 0, size, 10), style)
            PrintAligned(dr("lntext").ToString, dr("txtalignment").ToString, wdth)
            ' LineSpacing is extra space after the line in points (20 twips each).
            SharePrinter.Printer.CurrentY = SharePrinter.Printer.CurrentY + Val(dr("LineSpacing").ToString) * 20
        Loop
        dr.Close()
        cn.Close()

        ' The barcode number between asterisks in the barcode font, as the receipts print theirs.
        SharePrinter.Printer.Print()
        If Trim(BarcodeFont1) <> "" Then SharePrinter.Printer.FontName = BarcodeFont1
        If brcdfntsize > 0 Then SharePrinter.Printer.FontSize = brcdfntsize
        PrintAligned("*" & cpncode & "*", barcodeAlignment, wdth)
        SharePrinter.Printer.EndDoc()
    End Sub

    Private Sub PrintAligned(ByVal text As String, ByVal alignment As String, ByVal wdth As Single)
        Select Case UCase(Trim(alignment))
            Case "CENTER", "CENTRE"
                SharePrinter.Printer.CurrentX = (wdth - SharePrinter.Printer.TextWidth(text)) / 2
            Case "RIGHT"
                SharePrinter.Printer.CurrentX = wdth - SharePrinter.Printer.TextWidth(text)
            Case Else
                SharePrinter.Printer.CurrentX = 0
        End Select
        SharePrinter.Printer.Print(text)
    End Sub
End Class
