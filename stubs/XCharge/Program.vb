' Stand-in for the X-Charge client program (a payment program that can't be had here). XCHARGE.vb
' starts it through Shell with /TRANSACTIONTYPE:, /AMOUNT:, /MID:, /RECEIPT:, /CLERK:,
' /XCTRANSACTIONID:, /USERID:, /PASSWORD: and /RESULTFILE: (the LOCK and window switches are
' accepted and ignored). It answers from those arguments and writes KEY=VALUE lines to the result
' file: a well-formed transaction is approved for its own amount with an approval code and a
' transaction id made here; one that isn't is declined with the reason. Then, as the client does,
' it shows a decline's reason or a balance inquiry's balance in a small window of its own until the
' user closes it. Nothing is sent anywhere.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Windows.Forms

Namespace Global.XChargeClient

    Public Module Program

        Private ReadOnly Rnd As New Random()

        ' The folder this program is in. Started as "<folder>\Name.exe" on a system whose separator
        ' is "/", the whole path is one file name to the runtime, so it is split here.
        Public Function ProgramDir() As String
            Return Path.GetDirectoryName(Path.GetFullPath(NativePath(Reflection.Assembly.GetEntryAssembly().Location)))
        End Function

        Public Function Main(ByVal args() As String) As Integer
            Dim opts = ParseArguments(args)
            Dim resultFile As String = Nothing
            If Not opts.TryGetValue("RESULTFILE", resultFile) OrElse resultFile.Trim() = "" Then
                Console.Error.WriteLine("X-Charge stand-in: no /RESULTFILE: given")
                Return 2
            End If
            Dim lines As List(Of String) = Answer(opts)
            WriteResult(NativePath(resultFile.Trim()), lines)
            Dim reason As String = lines.Find(Function(l) l.StartsWith("DESCRIPTION="))
            If reason IsNot Nothing Then
                MessageBox.Show("DECLINED: " & reason.Substring(12), "X-Charge")
            ElseIf Opt(opts, "TRANSACTIONTYPE").ToUpperInvariant() = "GIFTBALANCEINQUIRY" Then
                MessageBox.Show("Gift card balance: " & lines.Find(Function(l) l.StartsWith("BALANCE=")).Substring(8), "X-Charge")
            End If
            Return 0
        End Function

        ''' <summary>Options by upper-case name; a value that had spaces in it is joined back.</summary>
        Public Function ParseArguments(ByVal args() As String) As Dictionary(Of String, String)
            Dim opts As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            Dim last As String = Nothing
            For Each a In args
                Dim m = Text.RegularExpressions.Regex.Match(a, "^/([A-Za-z_]+)(?::(.*))?$")
                If m.Success Then
                    last = m.Groups(1).Value.ToUpperInvariant()
                    opts(last) = m.Groups(2).Value
                ElseIf last IsNot Nothing Then
                    opts(last) &= " " & a
                End If
            Next
            Return opts
        End Function

        ''' <summary>The result lines for a request.</summary>
        Public Function Answer(ByVal o As Dictionary(Of String, String)) As List(Of String)
            Dim tranType As String = Opt(o, "TRANSACTIONTYPE").ToUpperInvariant()
            Dim lines As New List(Of String)
            If Opt(o, "USERID") = "" OrElse Opt(o, "PASSWORD") = "" Then Return Declined(lines, tranType, "LOGIN FAILED: USER ID AND PASSWORD REQUIRED")

            Dim needsAmount As Boolean = tranType <> "GIFTBALANCEINQUIRY" AndAlso tranType <> "GIFTVOID"
            Dim needsId As Boolean = tranType = "ADJUSTMENT" OrElse tranType = "GIFTVOID"
            Dim gift As Boolean = tranType.StartsWith("GIFT")
            Select Case tranType
                Case "PURCHASE", "RETURN", "DEBITPURCHASE", "DEBITRETURN", "PREAUTH", "ADJUSTMENT",
                     "GIFTISSUE", "GIFTBALANCEINQUIRY", "GIFTREDEEM", "GIFTVOID", "GIFTRETURN"
                Case Else
                    Return Declined(lines, tranType, "INVALID TRANSACTION TYPE " & tranType)
            End Select

            Dim amount As Decimal
            If needsAmount AndAlso Not ParseAmount(Opt(o, "AMOUNT"), amount) Then Return Declined(lines, tranType, "INVALID AMOUNT " & Opt(o, "AMOUNT"))
            If needsId AndAlso Opt(o, "XCTRANSACTIONID") = "" Then Return Declined(lines, tranType, "XCTRANSACTIONID REQUIRED")

            Dim balance As Decimal = 0
            If gift Then
                balance = GiftBalance()
                Select Case tranType
                    Case "GIFTISSUE", "GIFTRETURN" : balance += amount
                    Case "GIFTREDEEM"
                        If amount > balance Then Return Declined(lines, tranType, "INSUFFICIENT FUNDS, BALANCE " & Money(balance))
                        balance -= amount
                End Select
                SaveGiftBalance(balance)
            End If

            lines.Add("RESULT=SUCCESS")
            lines.Add("TYPE=" & tranType)
            lines.Add("APPROVALCODE=" & Digits(6))
            lines.Add("ACCOUNT=" & If(gift, "XXXXXXXXXXXX5678", "XXXXXXXXXXXX1111"))
            lines.Add("ACCOUNTTYPE=" & If(gift, "GIFT", "VISA"))
            If needsAmount Then lines.Add("APPROVEDAMOUNT=" & Money(amount))
            If gift Then lines.Add("BALANCE=" & Money(balance))
            ' 15 digits with no leading zero: the program keeps a gift sale's id through Val, whose
            ' Double holds that many whole.
            lines.Add("XCTRANSACTIONID=" & If(needsId, Opt(o, "XCTRANSACTIONID"), Date.Now.ToString("yyMMddHHmmss") & Digits(3)))
            If Opt(o, "RECEIPT") <> "" Then lines.Add("RECEIPTNUMBER=" & Opt(o, "RECEIPT"))
            lines.Add("RECEIPT_ENTRYMETHOD=SWIPED")
            Return lines
        End Function

        Private Function Declined(ByVal lines As List(Of String), ByVal tranType As String, ByVal reason As String) As List(Of String)
            lines.Add("RESULT=DECLINED")
            lines.Add("TYPE=" & tranType)
            lines.Add("DESCRIPTION=" & reason)
            Return lines
        End Function

        Private Function Opt(ByVal o As Dictionary(Of String, String), ByVal key As String) As String
            Dim v As String = Nothing
            If o.TryGetValue(key, v) Then Return v.Trim()
            Return ""
        End Function

        ' A positive amount with at most two decimals.
        Private Function ParseAmount(ByVal s As String, ByRef value As Decimal) As Boolean
            If Not Decimal.TryParse(s, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return False
            Return value > 0 AndAlso Decimal.Round(value, 2) = value
        End Function

        Private Function Money(ByVal d As Decimal) As String
            Return d.ToString("0.00", CultureInfo.CurrentCulture)
        End Function

        Private Function Digits(ByVal n As Integer) As String
            Dim s As String = ""
            For i As Integer = 1 To n
                s &= Rnd.Next(0, 10).ToString()
            Next
            Return s
        End Function

        ' The stand-in's one gift card keeps its balance in a file beside the program.
        Private Function GiftFile() As String
            Return Path.Combine(ProgramDir(), "XChargeGiftBalance.txt")
        End Function

        Private Function GiftBalance() As Decimal
            Dim d As Decimal = 0
            If File.Exists(GiftFile()) Then Decimal.TryParse(File.ReadAllText(GiftFile()).Trim(), NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, d)
            Return d
        End Function

        Private Sub SaveGiftBalance(ByVal d As Decimal)
            File.WriteAllText(GiftFile(), Money(d))
        End Sub

        ' A Windows path written with backslashes, in this system's form.
        Private Function NativePath(ByVal p As String) As String
            If Path.DirectorySeparatorChar = "\"c Then Return p
            Return p.Replace("\"c, Path.DirectorySeparatorChar)
        End Function

        ' Written beside the target and moved into place, so the reader never sees half a file.
        Private Sub WriteResult(ByVal file As String, ByVal lines As List(Of String))
            Dim tmp As String = file & ".tmp"
            IO.File.WriteAllLines(tmp, lines)
            If IO.File.Exists(file) Then IO.File.Delete(file)
            IO.File.Move(tmp, file)
        End Sub

    End Module

End Namespace
