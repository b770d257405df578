' Stand-in for the ChargeItPro card service and its card device (a payment service that can't be
' had here). RM's ChargeItPro form hands it the account (UserID, password) and its Setup, the
' station that runs the device service, which must be this machine. Process answers from what it is
' given: a well-formed sale or refund is approved for its own amount with an approval code and a
' unique transaction id made here; one that isn't is declined with the reason in ResultText. It
' keeps the gift card's balance: add value and a gift refund raise it, a gift sale lowers it or is
' declined for insufficient funds. Nothing is sent anywhere.
Imports System.Collections.Generic
Imports System.Globalization

Namespace Global.ChargeItProClient

    Public Class Device

        Private Shared ReadOnly Rnd As New Random()
        Private Shared _sequence As Integer = 0
        ' Gift card balances by account (the device reads the card; the stand-in has one gift card).
        Private Shared ReadOnly GiftBalances As New Dictionary(Of String, Decimal)

        Public Property UserID As String = ""
        Public Property Password As String = ""
        Public Property Setup As String = ""

        ' The answer of the last Process.
        Public Property ResultText As String = ""
        Public Property ApprovalCode As String = ""
        Public Property AccountLast4 As String = ""
        Public Property CardType As String = ""
        Public Property UniqueTransID As String = ""
        Public Property Balance As String = ""

        ''' <summary>
        ''' tranType: CreditSale, DebitSale, CreditReturn, DebitReturn, Void, GiftSale, GiftAddValue,
        ''' GiftReturn or GiftBalance; a card return or void names the original sale by its unique
        ''' transaction id. Returns whether it was approved.
        ''' </summary>
        Public Function Process(ByVal tranType As String, ByVal amount As String, ByVal invoice As String, ByVal uniqueTransRef As String) As Boolean
            ApprovalCode = "" : AccountLast4 = "" : CardType = "" : UniqueTransID = "" : Balance = ""
            If Not IsThisMachine(Trim(Setup)) Then Return Decline("COULD NOT CONNECT TO THE DEVICE SERVICE AT " & Setup)
            If Trim(UserID) = "" OrElse Trim(Password) = "" Then Return Decline("LOGIN FAILED: USER ID AND PASSWORD REQUIRED")
            Dim value As Decimal
            Select Case tranType
                Case "CreditSale", "DebitSale", "CreditReturn", "DebitReturn", "GiftSale"
                    If Not ParseAmount(amount, value) Then Return Decline("INVALID AMOUNT " & amount)
                    If Trim(invoice) = "" Then Return Decline("INVOICE NUMBER REQUIRED")
                    If tranType.EndsWith("Return") AndAlso Not IsTransID(uniqueTransRef) Then Return Decline("INVALID ORIGINAL TRANSACTION " & uniqueTransRef)
                Case "GiftAddValue", "GiftReturn"
                    If Not ParseAmount(amount, value) Then Return Decline("INVALID AMOUNT " & amount)
                Case "Void"
                    If Not IsTransID(uniqueTransRef) Then Return Decline("INVALID ORIGINAL TRANSACTION " & uniqueTransRef)
                Case "GiftBalance"
                Case Else
                    Return Decline("INVALID TRANSACTION TYPE " & tranType)
            End Select
            Dim gift As Boolean = tranType.StartsWith("Gift")
            If gift Then
                SyncLock GiftBalances
                    Dim bal As Decimal = 0
                    GiftBalances.TryGetValue(UserID, bal)
                    If tranType = "GiftSale" AndAlso value > bal Then
                        Balance = bal.ToString("0.00", CultureInfo.CurrentCulture)
                        Return Decline("INSUFFICIENT FUNDS")
                    End If
                    ' A balance inquiry carries no amount (value stays 0).
                    If tranType = "GiftSale" Then bal -= value Else bal += value
                    GiftBalances(UserID) = bal
                    Balance = bal.ToString("0.00", CultureInfo.CurrentCulture)
                End SyncLock
            End If
            ResultText = "APPROVED"
            ApprovalCode = NewNumber(6)
            AccountLast4 = If(gift, "5678", "1111")
            CardType = If(gift, "GIFT", If(tranType.StartsWith("Debit"), "DEBIT", "VISA"))
            UniqueTransID = "CIP" & Date.Now.ToString("yyMMddHHmmss") & Threading.Interlocked.Increment(_sequence).ToString("0000")
            Return True
        End Function

        Private Function Decline(ByVal reason As String) As Boolean
            ResultText = "DECLINED: " & reason
            Return False
        End Function

        Private Shared Function IsTransID(ByVal s As String) As Boolean
            s = Trim(If(s, ""))
            Return s.Length = 19 AndAlso s.StartsWith("CIP") AndAlso s.Substring(3).All(AddressOf Char.IsDigit)
        End Function

        Private Shared Function IsThisMachine(ByVal host As String) As Boolean
            If host = "" Then Return False
            If host.Equals("localhost", StringComparison.OrdinalIgnoreCase) OrElse host.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase) Then Return True
            Dim ip As Net.IPAddress = Nothing
            Return Net.IPAddress.TryParse(host, ip) AndAlso Net.IPAddress.IsLoopback(ip)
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
