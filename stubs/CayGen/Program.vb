' Stand-in for CayGen.exe (the helper program that talks to the card terminal and its processor for
' MerchantWARE, which can't be had here). MerchantWARE writes its request to CayGenInput.txt
' beside this program and starts it; it answers into CayGenOutput.txt there, in tags that the form
' reads. A well-formed request is approved for its own amount with an authorization code and a
' token made here; one that isn't gets a decline or an <Error>. Nothing is sent anywhere.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace Global.CayGen

    Public Module Program

        Private ReadOnly Rnd As New Random()

        ' The folder this program is in. Started as "<folder>\Name.exe" on a system whose separator
        ' is "/", the whole path is one file name to the runtime, so it is split here.
        Public Function ProgramDir() As String
            Dim loc As String = Reflection.Assembly.GetEntryAssembly().Location
            If Path.DirectorySeparatorChar <> "\"c Then loc = loc.Replace("\"c, Path.DirectorySeparatorChar)
            Return Path.GetDirectoryName(Path.GetFullPath(loc))
        End Function

        Public Function Main(ByVal args() As String) As Integer
            Dim dir As String = ProgramDir()
            Dim input As String = Path.Combine(dir, "CayGenInput.txt")
            Dim reply As String
            If File.Exists(input) Then
                reply = Answer(ParseRequest(File.ReadAllText(input)))
            Else
                reply = Tag("Error", "CayGenInput.txt not found")
            End If
            Dim output As String = Path.Combine(dir, "CayGenOutput.txt")
            Dim tmp As String = output & ".tmp"
            File.WriteAllText(tmp, reply)
            If File.Exists(output) Then File.Delete(output)
            File.Move(tmp, output)
            Return 0
        End Function

        ''' <summary>The request's tags by name.</summary>
        Public Function ParseRequest(ByVal text As String) As Dictionary(Of String, String)
            Dim r As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
            For Each m As Match In Regex.Matches(text, "<(\w+)>(.*?)</\1>", RegexOptions.Singleline)
                r(m.Groups(1).Value) = m.Groups(2).Value.Trim()
            Next
            Return r
        End Function

        ''' <summary>The answer's tags for a request.</summary>
        Public Function Answer(ByVal q As Dictionary(Of String, String)) As String
            Dim command As String = Field(q, "Command").ToUpperInvariant()
            If Field(q, "SiteID") = "" OrElse Field(q, "Key") = "" OrElse Field(q, "Name") = "" Then
                Return Tag("Error", "Invalid credentials: Name, SiteID and Key are required")
            End If
            Dim amount As Decimal
            ' An approval: these tags, the command's own in between (a refusal returns its own text).
            Dim sb As New StringBuilder()
            sb.Append(Tag("Status", "APPROVED")).Append(Tag("ApprovalStatus", "APPROVED"))
            Select Case command
                Case "PROCESS CARD", "PREAUTH"
                    ' The terminal at IPAddress is the stand-in itself; an address that isn't one
                    ' can't be reached.
                    If Not IsAddress(Field(q, "IPAddress")) Then Return Tag("Error", "5   Unable to connect to the remote server")
                    If Not ParseAmount(Field(q, "Amount"), amount) Then Return Declined("Invalid amount " & Field(q, "Amount"))
                    sb.Append(Tag("AmountApproved", Money(amount)))
                    sb.Append(Tag("AuthorizationCode", Digits(6)))
                    sb.Append(Tag("Token", Digits(10)))
                    sb.Append(Tag("AccountNumber", "XXXXXXXXXXXX1111"))
                    sb.Append(Tag("PaymentType", "VISA"))
                    sb.Append(Tag("TransactionType", If(command = "PREAUTH", "PREAUTH", Field(q, "TransType"))))
                    sb.Append(Tag("EntryMode", "SWIPE"))
                Case "VOID", "REFUND", "POSTAUTH"
                    If Field(q, "RefNum") = "" Then Return Declined("RefNum (token) required")
                    Dim amountText As String = If(command = "VOID", "", Field(q, "Amount"))
                    If command <> "VOID" AndAlso Not ParseAmount(amountText, amount) Then Return Declined("Invalid amount " & amountText)
                    sb.Append(Tag("AuthorizationCode", Digits(6)))
                    sb.Append(Tag("ReferenceID", Field(q, "RefNum")))
                    sb.Append(Tag("Token", Digits(10)))
                    sb.Append(Tag("PaymentType", "VISA"))
                    sb.Append(Tag("TransactionDate", Date.Now.ToString("M/d/yyyy h:mm:ss tt", CultureInfo.InvariantCulture)))
                    sb.Append(Tag("AccountNumber", "XXXXXXXXXXXX1111"))
                    sb.Append(Tag("AmountApproved", If(command = "VOID", "0.00", Money(amount))))
                Case "GIFT ADD VALUE", "GIFT BALANCE"
                    Dim bal As Decimal = GiftBalance()
                    If command = "GIFT ADD VALUE" Then
                        If Not ParseAmount(Field(q, "Amount"), amount) Then Return Declined("Invalid amount " & Field(q, "Amount"))
                        bal += amount
                        SaveGiftBalance(bal)
                    End If
                    sb.Append(Tag("Token", Digits(10)))
                    sb.Append(Tag("GiftcardNumber", "XXXXXXXXXXXX5678"))
                    sb.Append(Tag("ResponseMessage", If(command = "GIFT BALANCE", "BALANCE INQUIRY", "VALUE ADDED")))
                    sb.Append(Tag("CardBalance", Money(bal)))
                Case Else
                    Return Tag("Error", "Unknown command " & Field(q, "Command"))
            End Select
            sb.Append(Tag("ErrorMessage", ""))
            Return sb.ToString()
        End Function

        Private Function Declined(ByVal reason As String) As String
            Return Tag("Status", "DECLINED") & Tag("ApprovalStatus", "DECLINED") & Tag("AmountApproved", "0.00") &
                   Tag("ErrorMessage", reason) & Tag("ResponseMessage", reason)
        End Function

        Private Function Tag(ByVal name As String, ByVal value As String) As String
            Return "<" & name & ">" & value & "</" & name & ">" & vbCrLf
        End Function

        Private Function Field(ByVal q As Dictionary(Of String, String), ByVal key As String) As String
            Dim v As String = Nothing
            If q.TryGetValue(key, v) Then Return v
            Return ""
        End Function

        Private Function IsAddress(ByVal s As String) As Boolean
            Dim ip As Net.IPAddress = Nothing
            Return Net.IPAddress.TryParse(s, ip) OrElse Uri.CheckHostName(s) = UriHostNameType.Dns
        End Function

        Private Function ParseAmount(ByVal s As String, ByRef value As Decimal) As Boolean
            If Not Decimal.TryParse(s, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return False
            Return value > 0 AndAlso Decimal.Round(value, 2) = value
        End Function

        Private Function Money(ByVal d As Decimal) As String
            Return d.ToString("0.00", CultureInfo.CurrentCulture)
        End Function

        Private Function Digits(ByVal n As Integer) As String
            Dim s As String = CStr(Rnd.Next(1, 10))
            For i As Integer = 2 To n
                s &= Rnd.Next(0, 10).ToString()
            Next
            Return s
        End Function

        ' The stand-in's one gift card keeps its balance in a file beside the program.
        Private Function GiftFile() As String
            Return Path.Combine(ProgramDir(), "CayGenGiftBalance.txt")
        End Function

        Private Function GiftBalance() As Decimal
            Dim d As Decimal = 0
            If File.Exists(GiftFile()) Then Decimal.TryParse(File.ReadAllText(GiftFile()).Trim(), NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, d)
            Return d
        End Function

        Private Sub SaveGiftBalance(ByVal d As Decimal)
            File.WriteAllText(GiftFile(), Money(d))
        End Sub

    End Module

End Namespace
