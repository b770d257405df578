Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace MWGift
    
    ''' <summary>
    ''' Holds the reply to a card money operation such as a sale, activation, value load, tip,
    ''' transfer or void. XmlSerializer fills it through the public read/write properties below and
    ''' the implicit parameterless constructor. The XmlType namespace must match the one in the
    ''' service reply, or the elements will not bind and the fields stay at their defaults.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard"),  _
     System.SerializableAttribute()>  _
    Public Class GiftResponse4
        
        ''' <summary>
        ''' Money values are kept as the raw text of the reply. Nothing here parses them, so a
        ''' caller must convert the text and handle Nothing or an empty string itself.
        ''' </summary>
        Private amountField As String
        
        ''' <summary>
        ''' Approval result as text. The class sets no rule on its value and never compares it with
        ''' ErrorMessage or ResponseMessage.
        ''' </summary>
        Private approvalStatusField As String
        
        ''' <summary>
        ''' Card balance as text. It has the same parsing duty as Amount before any arithmetic.
        ''' </summary>
        Private cardBalanceField As String
        
        ''' <summary>
        ''' Card number exactly as the reply returns it. It stays Nothing when the element is
        ''' missing.
        ''' </summary>
        Private cardNumberField As String
        
        ''' <summary>
        ''' Integer is a value type, so when the reply has no such element this stays 0 rather than
        ''' Nothing. A missing value therefore cannot be told apart from an explicit 0.
        ''' </summary>
        Private entryModeField As Integer
        
        ''' <summary>
        ''' Error text from the service. It is Nothing when the reply leaves it out, so test for
        ''' Nothing before calling string methods on it.
        ''' </summary>
        Private errorMessageField As String
        
        ''' <summary>
        ''' Free-form text from the reply. Nothing in this class reads or splits it.
        ''' </summary>
        Private extraDataField As String
        
        ''' <summary>
        ''' Invoice number as text. GiftLoyaltyResponse4 has no such field, so code that handles
        ''' both reply types cannot expect it there.
        ''' </summary>
        Private invoiceNumberField As String
        
        ''' <summary>
        ''' Extra message text, held apart from ResponseMessage and ErrorMessage.
        ''' </summary>
        Private miscMessageField As String
        
        ''' <summary>
        ''' Main response text. No property here derives anything from it.
        ''' </summary>
        Private responseMessageField As String
        
        ''' <summary>
        ''' Token value from the reply, stored and returned unchanged.
        ''' </summary>
        Private tokenField As String
        
        ''' <summary>
        ''' Transaction date as text, not DateTime, so any date format the reply uses reaches the
        ''' caller unparsed.
        ''' </summary>
        Private transactionDateField As String
        
        ''' <summary>
        ''' Defaults to 0 when the element is missing, the same as EntryMode.
        ''' </summary>
        Private transactionTypeField As Integer
        
        ''' <summary>
        ''' Each property only reads or writes its backing field, with no check or conversion. A
        ''' value set by the serializer or by a caller is returned exactly as stored.
        ''' </summary>
        Public Property Amount() As String
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        Public Property ApprovalStatus() As String
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property CardBalance() As String
            Get
                Return Me.cardBalanceField
            End Get
            Set
                Me.cardBalanceField = value
            End Set
        End Property
        
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The Integer is exposed as is. Its values are not given meaning anywhere in this class.
        ''' </summary>
        Public Property EntryMode() As Integer
            Get
                Return Me.entryModeField
            End Get
            Set
                Me.entryModeField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property ExtraData() As String
            Get
                Return Me.extraDataField
            End Get
            Set
                Me.extraDataField = value
            End Set
        End Property
        
        Public Property InvoiceNumber() As String
            Get
                Return Me.invoiceNumberField
            End Get
            Set
                Me.invoiceNumberField = value
            End Set
        End Property
        
        Public Property MiscMessage() As String
            Get
                Return Me.miscMessageField
            End Get
            Set
                Me.miscMessageField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property TransactionDate() As String
            Get
                Return Me.transactionDateField
            End Get
            Set
                Me.transactionDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Like EntryMode, this property returns 0 when the reply did not supply the element.
        ''' </summary>
        Public Property TransactionType() As Integer
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the reply to a transaction summary request. For each kind of operation it has a Count
    ''' and a Total pair, both as text. It also has the same approval, message, date and type fields
    ''' as the single-operation replies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard"),  _
     System.SerializableAttribute()>  _
    Public Class GiftSummary4
        
        ''' <summary>
        ''' Counts are strings too, so they need converting before arithmetic. With both operands as
        ''' String, "2" + "3" joins to "23" instead of adding to 5.
        ''' </summary>
        Private activationsPurchaseCountField As String
        
        ''' <summary>
        ''' Pairs with the count above. Converting "10.50" and "4.25" to Decimal and adding them
        ''' gives 14.75, but joining the two strings would not.
        ''' </summary>
        Private activationsPurchaseTotalField As String
        
        Private activationsReturnedCountField As String
        
        ''' <summary>
        ''' Returned activations are reported separately from purchased ones. Nothing here nets one
        ''' against the other.
        ''' </summary>
        Private activationsReturnedTotalField As String
        
        Private addPointsCountField As String
        
        ''' <summary>
        ''' Points totals are text, the same as the money totals.
        ''' </summary>
        Private addPointsTotalField As String
        
        Private addTipsCountField As String
        
        Private addTipsTotalField As String
        
        Private addValuesCountField As String
        
        ''' <summary>
        ''' Each Count and Total pair is independent. The class never checks that a zero count comes
        ''' with a zero total.
        ''' </summary>
        Private addValuesTotalField As String
        
        ''' <summary>
        ''' Approval status of the summary request itself, not of any single transaction in it.
        ''' </summary>
        Private approvalStatusField As String
        
        Private balanceTransferCountField As String
        
        ''' <summary>
        ''' Balance transfer figures kept as text, like every other total.
        ''' </summary>
        Private balanceTransferTotalField As String
        
        Private creditsCountField As String
        
        Private creditsTotalField As String
        
        ''' <summary>
        ''' Nothing when the reply carries no error text.
        ''' </summary>
        Private errorMessageField As String
        
        Private extraDataField As String
        
        Private miscMessageField As String
        
        Private pointsCountField As String
        
        ''' <summary>
        ''' The summary has separate points fields and add-points fields, and nothing here relates
        ''' them.
        ''' </summary>
        Private pointsTotalField As String
        
        Private redemptionsCountField As String
        
        ''' <summary>
        ''' Redemption total as text. Convert it before comparing it with other totals.
        ''' </summary>
        Private redemptionsTotalField As String
        
        Private responseMessageField As String
        
        Private tipsCountField As String
        
        Private tipsTotalField As String
        
        ''' <summary>
        ''' Date as unparsed text, as in the other reply types.
        ''' </summary>
        Private transactionDateField As String
        
        ''' <summary>
        ''' The only non-string field in this class. It defaults to 0 when the reply omits it.
        ''' </summary>
        Private transactionTypeField As Integer
        
        Private voidsCountField As String
        
        ''' <summary>
        ''' Last pair in the summary. Like the others it may be Nothing if the reply leaves it out.
        ''' </summary>
        Private voidsTotalField As String
        
        ''' <summary>
        ''' The accessors only pass values through, so a summary built by hand in code behaves the
        ''' same as one read from XML.
        ''' </summary>
        Public Property ActivationsPurchaseCount() As String
            Get
                Return Me.activationsPurchaseCountField
            End Get
            Set
                Me.activationsPurchaseCountField = value
            End Set
        End Property
        
        Public Property ActivationsPurchaseTotal() As String
            Get
                Return Me.activationsPurchaseTotalField
            End Get
            Set
                Me.activationsPurchaseTotalField = value
            End Set
        End Property
        
        Public Property ActivationsReturnedCount() As String
            Get
                Return Me.activationsReturnedCountField
            End Get
            Set
                Me.activationsReturnedCountField = value
            End Set
        End Property
        
        Public Property ActivationsReturnedTotal() As String
            Get
                Return Me.activationsReturnedTotalField
            End Get
            Set
                Me.activationsReturnedTotalField = value
            End Set
        End Property
        
        Public Property AddPointsCount() As String
            Get
                Return Me.addPointsCountField
            End Get
            Set
                Me.addPointsCountField = value
            End Set
        End Property
        
        Public Property AddPointsTotal() As String
            Get
                Return Me.addPointsTotalField
            End Get
            Set
                Me.addPointsTotalField = value
            End Set
        End Property
        
        Public Property AddTipsCount() As String
            Get
                Return Me.addTipsCountField
            End Get
            Set
                Me.addTipsCountField = value
            End Set
        End Property
        
        Public Property AddTipsTotal() As String
            Get
                Return Me.addTipsTotalField
            End Get
            Set
                Me.addTipsTotalField = value
            End Set
        End Property
        
        Public Property AddValuesCount() As String
            Get
                Return Me.addValuesCountField
            End Get
            Set
                Me.addValuesCountField = value
            End Set
        End Property
        
        Public Property AddValuesTotal() As String
            Get
                Return Me.addValuesTotalField
            End Get
            Set
                Me.addValuesTotalField = value
            End Set
        End Property
        
        Public Property ApprovalStatus() As String
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property BalanceTransferCount() As String
            Get
                Return Me.balanceTransferCountField
            End Get
            Set
                Me.balanceTransferCountField = value
            End Set
        End Property
        
        Public Property BalanceTransferTotal() As String
            Get
                Return Me.balanceTransferTotalField
            End Get
            Set
                Me.balanceTransferTotalField = value
            End Set
        End Property
        
        Public Property CreditsCount() As String
            Get
                Return Me.creditsCountField
            End Get
            Set
                Me.creditsCountField = value
            End Set
        End Property
        
        Public Property CreditsTotal() As String
            Get
                Return Me.creditsTotalField
            End Get
            Set
                Me.creditsTotalField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property ExtraData() As String
            Get
                Return Me.extraDataField
            End Get
            Set
                Me.extraDataField = value
            End Set
        End Property
        
        Public Property MiscMessage() As String
            Get
                Return Me.miscMessageField
            End Get
            Set
                Me.miscMessageField = value
            End Set
        End Property
        
        Public Property PointsCount() As String
            Get
                Return Me.pointsCountField
            End Get
            Set
                Me.pointsCountField = value
            End Set
        End Property
        
        Public Property PointsTotal() As String
            Get
                Return Me.pointsTotalField
            End Get
            Set
                Me.pointsTotalField = value
            End Set
        End Property
        
        Public Property RedemptionsCount() As String
            Get
                Return Me.redemptionsCountField
            End Get
            Set
                Me.redemptionsCountField = value
            End Set
        End Property
        
        Public Property RedemptionsTotal() As String
            Get
                Return Me.redemptionsTotalField
            End Get
            Set
                Me.redemptionsTotalField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        Public Property TipsCount() As String
            Get
                Return Me.tipsCountField
            End Get
            Set
                Me.tipsCountField = value
            End Set
        End Property
        
        Public Property TipsTotal() As String
            Get
                Return Me.tipsTotalField
            End Get
            Set
                Me.tipsTotalField = value
            End Set
        End Property
        
        Public Property TransactionDate() As String
            Get
                Return Me.transactionDateField
            End Get
            Set
                Me.transactionDateField = value
            End Set
        End Property
        
        Public Property TransactionType() As Integer
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property
        
        Public Property VoidsCount() As String
            Get
                Return Me.voidsCountField
            End Get
            Set
                Me.voidsCountField = value
            End Set
        End Property
        
        Public Property VoidsTotal() As String
            Get
                Return Me.voidsTotalField
            End Get
            Set
                Me.voidsTotalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the reply to points operations and balance inquiries. It has both a card balance and
    ''' two points balances. Unlike GiftResponse4 it has no Amount or InvoiceNumber, and it adds
    ''' MerchantTransactionId.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://schemas.merchantwarehouse.com/merchantware/40/Giftcard"),  _
     System.SerializableAttribute()>  _
    Public Class GiftLoyaltyResponse4
        
        Private approvalStatusField As String
        
        ''' <summary>
        ''' Money balance as text. It is kept beside the points balances below, so one reply can
        ''' report both.
        ''' </summary>
        Private cardBalanceField As String
        
        Private cardNumberField As String
        
        ''' <summary>
        ''' As in GiftResponse4, this stays 0 when the element is missing.
        ''' </summary>
        Private entryModeField As Integer
        
        Private errorMessageField As String
        
        Private extraDataField As String
        
        ''' <summary>
        ''' LifePointsBalance and PointsBalance are separate fields. Neither is computed from the
        ''' other here.
        ''' </summary>
        Private lifePointsBalanceField As String
        
        ''' <summary>
        ''' Appears only in this reply type, so code that expects it cannot read it from a
        ''' GiftResponse4.
        ''' </summary>
        Private merchantTransactionIdField As String
        
        Private miscMessageField As String
        
        ''' <summary>
        ''' Points balance as text. Parse it before arithmetic, e.g. "150" converted to Integer
        ''' minus 50 gives 100.
        ''' </summary>
        Private pointsBalanceField As String
        
        Private responseMessageField As String
        
        ''' <summary>
        ''' Token value passed through unchanged, as in GiftResponse4.
        ''' </summary>
        Private tokenField As String
        
        Private transactionDateField As String
        
        ''' <summary>
        ''' Defaults to 0 when absent.
        ''' </summary>
        Private transactionTypeField As Integer
        
        ''' <summary>
        ''' A plain pass-through accessor, like every property in this class.
        ''' </summary>
        Public Property ApprovalStatus() As String
            Get
                Return Me.approvalStatusField
            End Get
            Set
                Me.approvalStatusField = value
            End Set
        End Property
        
        Public Property CardBalance() As String
            Get
                Return Me.cardBalanceField
            End Get
            Set
                Me.cardBalanceField = value
            End Set
        End Property
        
        Public Property CardNumber() As String
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        Public Property EntryMode() As Integer
            Get
                Return Me.entryModeField
            End Get
            Set
                Me.entryModeField = value
            End Set
        End Property
        
        Public Property ErrorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set
                Me.errorMessageField = value
            End Set
        End Property
        
        Public Property ExtraData() As String
            Get
                Return Me.extraDataField
            End Get
            Set
                Me.extraDataField = value
            End Set
        End Property
        
        Public Property LifePointsBalance() As String
            Get
                Return Me.lifePointsBalanceField
            End Get
            Set
                Me.lifePointsBalanceField = value
            End Set
        End Property
        
        Public Property MerchantTransactionId() As String
            Get
                Return Me.merchantTransactionIdField
            End Get
            Set
                Me.merchantTransactionIdField = value
            End Set
        End Property
        
        Public Property MiscMessage() As String
            Get
                Return Me.miscMessageField
            End Get
            Set
                Me.miscMessageField = value
            End Set
        End Property
        
        Public Property PointsBalance() As String
            Get
                Return Me.pointsBalanceField
            End Get
            Set
                Me.pointsBalanceField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
        
        Public Property Token() As String
            Get
                Return Me.tokenField
            End Get
            Set
                Me.tokenField = value
            End Set
        End Property
        
        Public Property TransactionDate() As String
            Get
                Return Me.transactionDateField
            End Get
            Set
                Me.transactionDateField = value
            End Set
        End Property
        
        Public Property TransactionType() As Integer
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries the outcome of an asynchronous ActivateCard call to its completed-event handler. The
    ''' base class keeps the error, the cancelled flag and the caller's user state, and this class
    ''' adds the typed reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateCardCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The call's return values in order. Index 0 holds the reply object.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Declared Friend, so only code in the same assembly can create these objects. The base
        ''' constructor stores exception, cancelled and userState, and then the results array is
        ''' kept.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                ' Throws a TargetInvocationException that wraps Error if the call failed, or an
                ' InvalidOperationException if it was cancelled. Check Error and Cancelled before
                ' reading Result, or read it inside a Try.
                Me.RaiseExceptionIfNecessary
                ' CType of a Nothing element gives Nothing, so an empty reply comes back as
                ' Nothing rather than an exception. An element of another type would throw
                ' InvalidCastException.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished AddPoints call. The reply type is GiftLoyaltyResponse4, not
    ''' GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddPointsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Keeps the array as given without copying it, so index 0 is read only when Result is
        ''' called.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                ' The same guard as in every other Result property: reading it after a failed or
                ' cancelled call throws instead of returning.
                Me.RaiseExceptionIfNecessary
                ' Casts the first element to the loyalty reply type.
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished AddValue call, carrying a GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddValueCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' Index 0 is the only element read. Any later elements in the array are ignored.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished BalanceInquiry call. It returns GiftLoyaltyResponse4, so a handler
    ''' can read both the card balance and the points balances from it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BalanceInquiryCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                ' Throws for errors and cancellation before the array is touched, so a failed call
                ' never reaches the cast.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished ForceSale call, carrying a GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ForceSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' A cancelled call never gets this far, because the guard above throws first.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished RedeemPoints call. Its reply is the loyalty type, which holds the
    ''' points balances after redemption.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RedeemPointsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' Gives the same Nothing-or-cast result as the other Result properties.
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished Sale call, carrying a GiftResponse4 with Amount and InvoiceNumber.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                ' Read Result only in the completed handler, after checking Error, because the
                ' getter itself throws.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished ActivateCardKeyed call. It has the same shape and reply type as
    ''' ActivateCardCompletedEventArgs.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ActivateCardKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to GiftResponse4, as the unkeyed activation does.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished AddPointsKeyed call, carrying GiftLoyaltyResponse4 like AddPoints.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddPointsKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                ' The guard runs on every read, so reading Result twice after a failure throws
                ' twice.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished AddValueKeyed call, carrying GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AddValueKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished ApplyTip call. Its reply is GiftResponse4, the same type used for
    ''' sales.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ApplyTipCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' Nothing is returned when index 0 holds Nothing, so check for it before reading
                ' fields such as Amount.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished BalanceInquiryKeyed call, carrying GiftLoyaltyResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class BalanceInquiryKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished ForceSaleKeyed call, carrying GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class ForceSaleKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished RedeemPointsKeyed call, carrying GiftLoyaltyResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RedeemPointsKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftLoyaltyResponse4
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftLoyaltyResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished RetrieveTransactions call. This is the only event data type here
    ''' whose reply is GiftSummary4, the per-category counts and totals.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RetrieveTransactionsCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftSummary4
            Get
                ' If the summary call failed or was cancelled, this throws before any cast is
                ' tried.
                Me.RaiseExceptionIfNecessary
                ' Returns the summary object from index 0. All its counts and totals are still
                ' text that the handler must convert.
                Return CType(Me.results(0),GiftSummary4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished SaleKeyed call, carrying GiftResponse4 like Sale.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class SaleKeyedCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished TransferBalance call. It carries a single GiftResponse4 rather
    ''' than one reply for each card.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class TransferBalanceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                Me.RaiseExceptionIfNecessary
                ' Casts index 0 to the money reply type, as for sales.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Event data for a finished VoidSale call, carrying GiftResponse4.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class VoidSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As GiftResponse4
            Get
                ' Throws the same exceptions as the other Result properties for a failed or
                ' cancelled void.
                Me.RaiseExceptionIfNecessary
                ' The last cast in the file. It returns Nothing when the reply element is empty.
                Return CType(Me.results(0),GiftResponse4)
            End Get
        End Property
    End Class
    
End Namespace
