' Stand-in for DSIPDCXLib.DsiPDCX (the card-processing control for Mercury and its card device,
' which can't be had here): it answers each request XML itself, from what the request holds. A
' well-formed sale or return is approved with its own amount, an authorization and a record number
' made here; a request that isn't well-formed is declined or answered with an error. Nothing is sent
' over the network.
Imports System.Collections.Generic
Imports System.Globalization
Imports System.Xml.Linq

Namespace Global.DSIPDCXLib

    Public Class DsiPDCX

        Private Shared ReadOnly Rnd As New Random()
        Private Shared _sequence As Integer = 0
        ' Gift card balances by merchant (the device reads the card; the stand-in has one card).
        Private Shared ReadOnly GiftBalances As New Dictionary(Of String, Decimal)
        Private _hosts As String = ""

        ''' <summary>Sets the processor hosts (comma-separated names or addresses).</summary>
        Public Function ServerIPConfig(ByVal HostList As String, ByVal ProcessControl As Short) As String
            _hosts = If(HostList, "").Trim()
            If _hosts = "" Then Return Response("Error", "No host list given", "ServerIPConfig", Nothing)
            Return Response("Success", "Host list set", "ServerIPConfig", Nothing)
        End Function

        ' Nothing is sent over the network, so the timeouts are accepted and have nothing to bound.
        Public Function SetConnectTimeout(ByVal Timeout As Short) As String
            Return ""
        End Function

        Public Function SetResponseTimeout(ByVal Timeout As Short) As String
            Return ""
        End Function

        ''' <summary>Answers one request: TStream/Transaction or TStream/Admin.</summary>
        Public Function ProcessTransaction(ByVal XMLCommand As String, ByVal ProcessControl As Short,
                                           ByVal ClientServerPassword As String, ByVal UserTraceData As String) As String
            If _hosts = "" Then Return Response("Error", "No host list: call ServerIPConfig first", "", Nothing)
            Dim req As XElement
            Try
                Dim doc = XDocument.Parse(XMLCommand)
                req = FindRequest(doc.Root)
            Catch ex As Exception
                Return Response("Error", "Invalid XML request: " & ex.Message, "", Nothing)
            End Try
            If req Is Nothing Then Return Response("Error", "No Transaction or Admin element in the request", "", Nothing)

            Dim tranCode As String = Field(req, "TranCode")
            Dim tranType As String = Field(req, "TranType")
            If req.Name.LocalName = "Admin" Then
                If tranCode = "SecureDeviceInit" Then
                    If Field(req, "SecureDevice") = "" Then Return Response("Error", "No SecureDevice given", tranCode, Nothing)
                    Return Response("Success", "Device initialized", tranCode, Nothing)
                End If
                Return Response("Error", "Unknown Admin TranCode " & tranCode, tranCode, Nothing)
            End If

            Dim merchant As String = Field(req, "MerchantID")
            If merchant = "" Then Return Response("Error", "MerchantID is missing", tranCode, Nothing)
            If Field(req, "InvoiceNo") = "" Then Return Response("Error", "InvoiceNo is missing", tranCode, Nothing)
            Dim acct As String = Field(req, "AcctNo")
            If acct = "" Then Return Response("Error", "AcctNo is missing", tranCode, Nothing)

            Dim out As New Dictionary(Of String, String)
            out("MerchantID") = merchant
            out("AcctNo") = Masked(acct)
            out("CardType") = If(tranType = "PrePaid", "Other", CardType(acct))
            out("TranCode") = tranCode
            out("InvoiceNo") = Field(req, "InvoiceNo")
            out("RefNo") = If(Field(req, "RefNo") <> "", Field(req, "RefNo"), Field(req, "InvoiceNo"))
            out("OperatorID") = Field(req, "OperatorID")

            Dim amountText As String = Field(req, "Purchase")
            Dim amount As Decimal
            Dim needsAmount As Boolean = tranCode <> "VoidSaleByRecordNo" AndAlso tranCode <> "Balance"
            If needsAmount AndAlso Not ParseAmount(amountText, amount) Then
                Return Response("Declined", "INVALID AMOUNT " & amountText, tranCode, out)
            End If

            Select Case tranType
                Case "Credit", "Debit"
                    Select Case tranCode
                        Case "Sale", "Return"
                        Case "VoidSaleByRecordNo"
                            Dim rec As String = Field(req, "RecordNo")
                            ' Any record number other than empty or the placeholder is accepted
                            ' and no earlier sale is looked up, so the same record can be voided
                            ' repeatedly, whereas the processor voids only a sale it has on
                            ' record.
                            If rec = "" OrElse rec = "RecordNumberRequested" Then Return Response("Declined", "INVALID RECORD NUMBER", tranCode, out)
                        Case Else
                            Return Response("Error", "Unknown TranCode " & tranCode, tranCode, out)
                    End Select
                Case "PrePaid"
                    Dim bal As Decimal = 0
                    SyncLock GiftBalances
                        GiftBalances.TryGetValue(merchant, bal)
                        Select Case tranCode
                            Case "Issue", "Reload", "Return"
                                bal += amount
                            Case "Sale"
                                If amount > bal Then
                                    out("Balance") = bal.ToString("0.00", CultureInfo.CurrentCulture)
                                    Return Response("Declined", "INSUFFICIENT FUNDS", tranCode, out)
                                End If
                                bal -= amount
                            Case "Balance"
                            Case Else
                                Return Response("Error", "Unknown TranCode " & tranCode, tranCode, out)
                        End Select
                        GiftBalances(merchant) = bal
                    End SyncLock
                    out("Balance") = bal.ToString("0.00", CultureInfo.CurrentCulture)
                Case Else
                    Return Response("Error", "Unknown TranType " & tranType, tranCode, out)
            End Select

            If needsAmount Then
                out("Purchase") = amount.ToString("0.00", CultureInfo.CurrentCulture)
                out("Authorize") = out("Purchase")
            End If
            out("AuthCode") = NewNumber(6)
            out("RecordNo") = NewRecordNo()
            out("CaptureStatus") = "Captured"
            Return Response("Approved", "AP", tranCode, out)
        End Function

        Private Shared Function FindRequest(ByVal root As XElement) As XElement
            For Each el In root.DescendantsAndSelf()
                If el.Name.LocalName = "Transaction" OrElse el.Name.LocalName = "Admin" Then Return el
            Next
            Return Nothing
        End Function

        ' The text of the first element of that name under the request (nested ones too).
        Private Shared Function Field(ByVal req As XElement, ByVal name As String) As String
            For Each el In req.Descendants()
                If el.Name.LocalName = name AndAlso Not el.HasElements Then Return el.Value.Trim()
            Next
            Return ""
        End Function

        ' A positive amount with at most two decimals.
        Private Shared Function ParseAmount(ByVal s As String, ByRef value As Decimal) As Boolean
            s = If(s, "").Trim()
            If Not Decimal.TryParse(s, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return False
            Return value > 0 AndAlso Decimal.Round(value, 2) = value
        End Function

        ' The account the device read: a card number given in the request, or (SecureDevice/Prompt)
        ' the stand-in device's test card.
        Private Shared Function CardNumber(ByVal acct As String) As String
            If acct.Length >= 12 AndAlso acct.All(AddressOf Char.IsDigit) Then Return acct
            Return "4111111111111111"
        End Function

        Private Shared Function Masked(ByVal acct As String) As String
            Dim n As String = CardNumber(acct)
            Return New String("X"c, n.Length - 4) & n.Substring(n.Length - 4)
        End Function

        Private Shared Function CardType(ByVal acct As String) As String
            Select Case CardNumber(acct)(0)
                Case "4"c : Return "VISA"
                Case "5"c : Return "M/C"
                Case "3"c : Return "AMEX"
                Case "6"c : Return "DCVR"
                Case Else : Return "OTHER"
            End Select
        End Function

        Private Shared Function NewNumber(ByVal digits As Integer) As String
            SyncLock Rnd
                Dim s As String = ""
                For i As Integer = 1 To digits
                    s &= Rnd.Next(0, 10).ToString()
                Next
                Return s
            End SyncLock
        End Function

        Private Shared Function NewRecordNo() As String
            Dim n As Integer = Threading.Interlocked.Increment(_sequence)
            Return Date.Now.ToString("yyMMddHHmmss") & n.ToString("0000")
        End Function

        ' RStream/CmdResponse (+ TranResponse when there are fields to return).
        Private Shared Function Response(ByVal status As String, ByVal text As String, ByVal tranCode As String,
                                         ByVal fields As Dictionary(Of String, String)) As String
            Dim cmd As New XElement("CmdResponse",
                New XElement("ResponseOrigin", If(status = "Error", "Client", "Processor")),
                New XElement("DSIXReturnCode", If(status = "Error", "003010", "000000")),
                New XElement("CmdStatus", status),
                New XElement("TextResponse", text))
            Dim root As New XElement("RStream", cmd)
            If fields IsNot Nothing Then
                Dim tran As New XElement("TranResponse")
                Dim amount As XElement = Nothing
                For Each kv In fields
                    If kv.Key = "Purchase" OrElse kv.Key = "Authorize" OrElse kv.Key = "Balance" Then
                        If amount Is Nothing Then amount = New XElement("Amount") : tran.Add(amount)
                        amount.Add(New XElement(kv.Key, kv.Value))
                    Else
                        tran.Add(New XElement(kv.Key, kv.Value))
                    End If
                Next
                root.Add(tran)
            End If
            Return root.ToString(SaveOptions.DisableFormatting)
        End Function

    End Class

End Namespace
