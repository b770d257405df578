Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols

Namespace net.merchantware.ps1
    
    ''' <summary>
    ''' Carry the outcome of asynchronous card-service calls back to the caller, with one completion
    ''' argument type per operation: void, swiped sale and pre-authorisation, level-2 sale, EBT
    ''' sale, refund, balance check and cash-benefit sale, pre-auth void, repeat sale and refund by
    ''' reference. Each type is built from the reply array, any error, the cancelled flag and the
    ''' caller's state token. Its Result property checks for an error or a cancellation before
    ''' handing out the first array element as the operation's typed status record. Handlers should
    ''' test Error or Cancelled first, because reading Result after a failed or cancelled call
    ''' throws instead of returning.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueVoidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the reply values in the order the service returned them; only element 0 is ever
        ''' read here.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly can build these. The base class keeps the
        ''' exception, the cancelled flag and the user state, and the array reference is stored as
        ''' passed.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Throws before the cast when the call failed or was cancelled. The base method
                ' wraps a recorded error in a TargetInvocationException and raises
                ' InvalidOperationException for a cancelled call, so the array is never indexed on
                ' those paths.
                Me.RaiseExceptionIfNecessary
                ' Element 0 is the decoded return value. CType throws InvalidCastException if it
                ' holds another type, and a Nothing element comes back as Nothing.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedPreAuthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Same single-slot layout as the void result; the pre-authorisation reply also sits in
        ''' element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' A Completed handler that reads Result for a cancelled pre-authorisation gets an
                ' exception here, so it should check Cancelled first.
                Me.RaiseExceptionIfNecessary
                ' Returns the same status record type as a void or a plain sale, so handlers for
                ' these results can share code.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Apart from the leading reply array, the arguments match the base AsyncCompletedEventArgs
        ''' constructor in the same order.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Same error-then-cancel check as the other results, so a failed sale never yields
                ' a partial record.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedLevel2SaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                Me.RaiseExceptionIfNecessary
                ' A level-2 sale reply is typed as RetailLevel2TransactionStatusInfo2, which is a
                ' different record from the one the plain swiped sale returns.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedEBTFoodStampSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                Me.RaiseExceptionIfNecessary
                ' An EBT food-stamp sale returns RetailEBTStatusInfo1 rather than the card status
                ' record. Its refund, the balance check and the cash-benefit sale use the same
                ' type.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedEBTFoodStampRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                ' A refund that failed on the wire surfaces here as the wrapped exception, never
                ' as an empty record.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedEBTBalanceCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                Me.RaiseExceptionIfNecessary
                ' A balance check also comes back as RetailEBTStatusInfo1, so the same handler
                ' code can read it.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueSwipedEBTCashBenefitSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                Me.RaiseExceptionIfNecessary
                ' Cash-benefit results share the EBT record type, so the cast matches the
                ' food-stamp cases.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssuePreAuthVoidCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                Me.RaiseExceptionIfNecessary
                ' A pre-authorisation void reports through the common card status record, like an
                ' ordinary void.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueRepeatSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                Me.RaiseExceptionIfNecessary
                ' A repeat sale yields the same status record as the original sale types.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueRefundByReferenceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                Me.RaiseExceptionIfNecessary
                ' A refund by reference also returns the common status record from element 0,
                ' after the same error and cancellation check.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
End Namespace
