' Stand-in for Mercury's terminal payment service (the second Mercury integration: a card terminal
' known by its TerminalID and serial, reached with an API key and password; a payment service that
' can't be had here). Process answers from the request it is given: a well-formed sale or return is
' approved for its own amount with an authorization code and a reference number made here; one
' that isn't is declined, the reason in TextResponse. It keeps the gift card's balance: issue, add
' value and a gift return raise it, a gift sale lowers it or is declined for insufficient funds.
' Nothing is sent anywhere.
Imports System.Collections.Generic
Imports System.Globalization

Namespace Global.MercuryTerminalClient

    Public Class Terminal

        Private Shared ReadOnly Rnd As New Random()
        Private Shared _sequence As Integer = 0
        ' Gift card balances by terminal (the terminal reads the card; the stand-in has one gift card).
        Private Shared ReadOnly GiftBalances As New Dictionary(Of String, Decimal)

        Public Property TerminalID As String = ""
        Public Property TerminalSerial As String = ""
        Public Property ApiKey As String = ""
        Public Property ApiPassword As String = ""

        ''' <summary>
        ''' tranCode: Sale, DebitSale, Return, DebitReturn or VoidSale (a card return or void names
        ''' the original by refNo), GiftSale, GiftIssue, GiftAddValue, GiftReturn or GiftBalance. The
        ''' answer: CmdStatus (Approved/Declined), TextResponse, and on approval AcctNo, CardType,
        ''' AuthCode, RefNo, Purchase, TranCode; a gift answer has the card's Balance.
        ''' </summary>
        Public Function Process(ByVal tranCode As String, ByVal amount As String, ByVal invoiceNo As String, ByVal refNo As String, ByVal operatorID As String) As Dictionary(Of String, String)
            Dim r As New Dictionary(Of String, String)
            r("TranCode") = tranCode
            If Trim(TerminalID) = "" OrElse Trim(TerminalSerial) = "" Then Return Decline(r, "UNKNOWN TERMINAL")
            If Trim(ApiKey) = "" OrElse Trim(ApiPassword) = "" Then Return Decline(r, "AUTHENTICATION FAILED")
            Dim value As Decimal
            Select Case tranCode
                Case "Sale", "DebitSale", "Return", "DebitReturn", "GiftSale"
                    If Not ParseAmount(amount, value) Then Return Decline(r, "INVALID AMOUNT " & amount)
                    If Trim(invoiceNo) = "" Then Return Decline(r, "INVOICE NUMBER REQUIRED")
                    If tranCode.EndsWith("Return") AndAlso Not IsRefNo(refNo) Then Return Decline(r, "INVALID REFERENCE " & refNo)
                    r("Purchase") = value.ToString("0.00", CultureInfo.CurrentCulture)
                Case "GiftIssue", "GiftAddValue", "GiftReturn"
                    If Not ParseAmount(amount, value) Then Return Decline(r, "INVALID AMOUNT " & amount)
                    r("Purchase") = value.ToString("0.00", CultureInfo.CurrentCulture)
                Case "VoidSale"
                    If Not IsRefNo(refNo) Then Return Decline(r, "INVALID REFERENCE " & refNo)
                Case "GiftBalance"
                Case Else
                    Return Decline(r, "INVALID TRANSACTION " & tranCode)
            End Select
            Dim gift As Boolean = tranCode.StartsWith("Gift")
            If gift Then
                SyncLock GiftBalances
                    Dim bal As Decimal = 0
                    GiftBalances.TryGetValue(TerminalID, bal)
                    If tranCode = "GiftSale" AndAlso value > bal Then
                        r("Balance") = bal.ToString("0.00", CultureInfo.CurrentCulture)
                        Return Decline(r, "INSUFFICIENT FUNDS")
                    End If
                    ' A balance inquiry carries no amount (value stays 0).
                    If tranCode = "GiftSale" Then bal -= value Else bal += value
                    GiftBalances(TerminalID) = bal
                    r("Balance") = bal.ToString("0.00", CultureInfo.CurrentCulture)
                End SyncLock
            End If
            r("CmdStatus") = "Approved"
            r("TextResponse") = "AP"
            r("AcctNo") = If(gift, "XXXXXXXXXXXX5678", "XXXXXXXXXXXX1111")
            r("CardType") = If(gift, "GIFT", If(tranCode.StartsWith("Debit"), "DEBIT", "VISA"))
            r("AuthCode") = NewNumber(6)
            r("RefNo") = Date.Now.ToString("yyMMddHHmmss") & Threading.Interlocked.Increment(_sequence).ToString("0000")
            r("OperatorID") = operatorID
            Return r
        End Function

        Private Shared Function Decline(ByVal r As Dictionary(Of String, String), ByVal reason As String) As Dictionary(Of String, String)
            r("CmdStatus") = "Declined"
            r("TextResponse") = reason
            Return r
        End Function

        Private Shared Function IsRefNo(ByVal s As String) As Boolean
            s = Trim(If(s, ""))
            Return s.Length = 16 AndAlso s.All(AddressOf Char.IsDigit)
        End Function

        ' A positive amount with at most two decimals.
        Private Shared Function ParseAmount(ByVal s As String, ByRef value As Decimal) As Boolean
            If Not Decimal.TryParse(Trim(If(s, "")), NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return False
            Return value > 0 AndAlso Decimal.Round(value, 2) = value
        End Function

        Private Shared Function NewNumber(ByVal digits As Integer) As String
            SyncLock Rnd
                Dim s As String = CStr(Rnd.Next(1, 10))
                For i As Integer = 2 To digits
                    s &= Rnd.Next(0, 10).ToString()
                Next
                Return s
            End SyncLock
        End Function

    End Class

End Namespace
