' Stand-in for SIM.Charge (the PCCharge client component with its PCCharge server and USB card
' reader, which can't be had here). It serves this machine only: the PCCharge settings point it at
' 127.0.0.1. Process answers from the properties it is given: a well-formed sale or return is
' captured for its own amount with an authorization code, reference and TroutD made here; one that
' isn't well-formed is declined with the reason in GetAuthCode/GetResponseText.
Imports System.Collections.Generic
Imports System.Globalization


Namespace Global.SIM

    Public Class Charge

        Private Shared ReadOnly Rnd As New Random()
        Private Shared _troutSeq As Integer = 0
        Private Const ReaderName As String = "USB Card Reader (stand-in)"

        ' Request properties.
        Public Property Action As Integer
        Public Property Amount As String = ""
        Public Property CommMethod As Integer
        Public Property PaymentEngine As Integer
        Public Property IPAddress As String = ""
        Public Property Port As String = ""
        Public Property MerchantNumber As String = ""
        Public Property Processor As String = ""
        Public Property UserID As String = ""
        Public Property SSL As Boolean
        Public Property Timeout As String = ""
        Public Property LoggingLevel As String = ""
        Public Property MaxLogSize As String = ""
        Public Property SwipeTimeout As String = ""
        Public Property Ticket As String = ""
        Public Property TroutD As String = ""
        Public Property USBDeviceIndex As Integer
        Public Property UseUSBCardReader As Boolean

        ' Communication errors (Process returns False).
        Public Property ErrorCode As String = ""
        Public Property ErrorDescription As String = ""

        ' The answer of the last Process.
        Private _result As String = ""
        Private _resultCode As String = ""
        Private _responseText As String = ""
        Private _authCode As String = ""
        Private _card As String = ""
        Private _reference As String = ""
        Private _resultTroutD As String = ""

        ''' <summary>The card readers attached: the stand-in's one reader.</summary>
        Public Function GetUSBDeviceList() As List(Of String)
            Return New List(Of String) From {ReaderName}
        End Function

        Public Sub ClearProps()
            Action = 0 : Amount = "" : CommMethod = 0 : PaymentEngine = 0 : IPAddress = "" : Port = ""
            MerchantNumber = "" : Processor = "" : UserID = "" : SSL = False : Timeout = "" : LoggingLevel = ""
            MaxLogSize = "" : SwipeTimeout = "" : Ticket = "" : TroutD = ""
            ClearResult()
        End Sub

        ''' <summary>Sends the transaction; False when the server can't be reached (see ErrorCode).</summary>
        Public Function Process() As Boolean
            ClearResult()
            Dim portNo As Integer
            If Not Integer.TryParse(If(Port, "").Trim(), portNo) OrElse portNo <= 0 OrElse portNo > 65535 Then
                Return Fail("-1", "Invalid port " & Port)
            End If
            ' No connection is made here. The real client contacts the PCCharge server at
            ' IPAddress and Port, while this one accepts only localhost, this machine's name or a
            ' loopback address and sends nothing.
            If Not IsThisMachine(If(IPAddress, "").Trim()) Then
                Return Fail("-2", "Could not connect to the PCCharge server at " & IPAddress & ":" & Port)
            End If
            ' Only one reader, index 0, exists here, and no card is ever read from it.
            If UseUSBCardReader AndAlso (USBDeviceIndex < 0 OrElse USBDeviceIndex >= 1) Then
                Return Fail("-3", "The USB card reader was not found")
            End If

            If Trim(MerchantNumber) = "" Then Return Decline("INVALID MERCHANT NUMBER")
            If Trim(Processor) = "" Then Return Decline("INVALID PROCESSOR")
            If Trim(UserID) = "" Then Return Decline("INVALID USER")

            Select Case Action
                Case 1, 2
                    Dim amt As Decimal
                    If Not ParseAmount(Amount, amt) Then Return Decline("INVALID AMOUNT " & Amount)
                    If Action = 1 AndAlso Trim(Ticket) = "" Then Return Decline("INVALID TICKET")
                    _result = "CAPTURED"
                    _responseText = If(Action = 1, "SALE ", "RETURN ") & amt.ToString("0.00", CultureInfo.CurrentCulture) & " APPROVED"
                    ' The TroutD is a running count followed by six random digits made in this
                    ' process, not one assigned by a server, and the count restarts with the
                    ' process.
                    _resultTroutD = CStr(Threading.Interlocked.Increment(_troutSeq)) & NewNumber(6)
                Case 3
                    Dim t As Long
                    If Not Long.TryParse(Trim(TroutD), t) OrElse t <= 0 Then Return Decline("INVALID TROUTD " & TroutD)
                    _result = "VOIDED"
                    _responseText = "VOID OF " & Trim(TroutD) & " APPROVED"
                    _resultTroutD = Trim(TroutD)
                Case Else
                    Return Decline("INVALID ACTION " & Action)
            End Select
            _resultCode = "0"
            ' The authorization code, reference and card number are made up here rather than
            ' returned by a processor, and the card is always the same masked number.
            _authCode = NewNumber(6)
            _reference = NewNumber(10)
            _card = "XXXXXXXXXXXX1111"
            Return True
        End Function

        Public Function GetResult() As String
            Return _result
        End Function

        Public Function GetResultCode() As String
            Return _resultCode
        End Function

        Public Function GetResponseText() As String
            Return _responseText
        End Function

        Public Function GetAuthCode() As String
            Return _authCode
        End Function

        Public Function GetCard() As String
            Return _card
        End Function

        Public Function GetReference() As String
            Return _reference
        End Function

        Public Function GetTroutD() As String
            Return _resultTroutD
        End Function

        ' Forgets the answer of the last Process, its communication error included.
        Private Sub ClearResult()
            ErrorCode = "" : ErrorDescription = ""
            _result = "" : _resultCode = "" : _responseText = "" : _authCode = "" : _card = "" : _reference = "" : _resultTroutD = ""
        End Sub

        Private Function Fail(ByVal code As String, ByVal text As String) As Boolean
            ErrorCode = code
            ErrorDescription = text
            Return False
        End Function

        ' A declined answer carries its reason where the program reads it (GetAuthCode).
        Private Function Decline(ByVal reason As String) As Boolean
            _result = "DECLINED"
            _resultCode = "1"
            _authCode = reason
            _responseText = reason
            Return True
        End Function

        Private Shared Function IsThisMachine(ByVal host As String) As Boolean
            If host = "" Then Return False
            If host.Equals("localhost", StringComparison.OrdinalIgnoreCase) OrElse
               host.Equals(Environment.MachineName, StringComparison.OrdinalIgnoreCase) Then Return True
            Dim ip As Net.IPAddress = Nothing
            Return Net.IPAddress.TryParse(host, ip) AndAlso Net.IPAddress.IsLoopback(ip)
        End Function

        Private Shared Function ParseAmount(ByVal s As String, ByRef value As Decimal) As Boolean
            s = If(s, "").Trim()
            If Not Decimal.TryParse(s, NumberStyles.AllowDecimalPoint Or NumberStyles.AllowThousands, CultureInfo.CurrentCulture, value) Then Return False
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
