' The completed-event delegates and argument classes the proxy names but did not hold, in its generated style.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics

Namespace net.merchantware.ps1
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedLevel2SaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedLevel2SaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedPreAuthCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedPreAuthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueVoidCompletedEventHandler(ByVal sender As Object, ByVal e As IssueVoidCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ApplyTipCompletedEventHandler(ByVal sender As Object, ByVal e As ApplyTipCompletedEventArgs)
    
    '''<remarks/>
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
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueBatchCompletedEventHandler(ByVal sender As Object, ByVal e As IssueBatchCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueBatchCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Arguments for the batch operation's completion, and the one class here whose Result is a
        ''' RetailBatchStatusInfo2. Creating it is limited to Friend callers in this assembly, and
        ''' its four parameters arrive in the same order as in every other class in this file.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' Hands the failure, the cancel flag and the caller's token to
            ' AsyncCompletedEventArgs, which keeps them as Error, Cancelled and UserState for
            ' handlers to inspect before they touch Result.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailBatchStatusInfo2
            Get
                ' Whenever Error is set or Cancelled is True, this throws before the batch array
                ' is indexed. Handlers that want to avoid exceptions should test those two
                ' properties first.
                Me.RaiseExceptionIfNecessary
                ' Looks at element 0 only. For results = {batchInfo}, the getter returns
                ' batchInfo. An element of any other type throws InvalidCastException, even though
                ' Option Strict is off.
                Return CType(Me.results(0),RetailBatchStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueDebitSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueDebitSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueDebitSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The results array holds the debit sale's return values as plain Objects. Result is their
        ''' only reader and turns element 0 into a RetailTransactionStatusInfo2.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is validated when the object is built. A Nothing, empty or wrongly typed results
        ''' array is only found out when Result is read, and only if the call neither failed nor was
        ''' cancelled.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' This check comes before the cast. A handler that reads Result for a failed call
                ' therefore gets the wrapped original error, not a cast or index error from the
                ' array.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {status}, with exception Nothing and cancelled False, returns
                ' status. Each further read repeats both the check and the cast, because no value
                ' is cached.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedDebitSaleMagensa10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedDebitSaleMagensa10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedDebitSaleMagensa10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the same reference the constructor was given, because array assignment copies the
        ''' reference and not the elements. Changing the caller's array later therefore changes what
        ''' Result sees.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array without checking its length. Index 0 is first touched in Result, so
            ' an empty array fails there with IndexOutOfRangeException and not here.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Whenever the arguments report an error or a cancel, this throws:
                ' TargetInvocationException holding Error, or InvalidOperationException for a
                ' cancel.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedDebitSaleMagensa20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedDebitSaleMagensa20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedDebitSaleMagensa20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' A Private field, so the only way to reach the outcome from outside is through Result,
        ''' which passes every read through the error and cancel check.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor order is results, exception, cancelled, userState. Only the last three
        ''' go to the base class; results stays in this class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' The guard lives in AsyncCompletedEventArgs. Here it means a cancelled call makes
                ' Result throw InvalidOperationException and never hands back a value.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to RetailTransactionStatusInfo2. If that element is Nothing, the
                ' getter returns Nothing and does not throw, so callers must check it for Nothing.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedDebitSaleMagTek10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedDebitSaleMagTek10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedDebitSaleMagTek10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only index 0 of this array is used. Any further elements are kept but never exposed
        ''' through this class.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array as it is, so element 0 must already be a
            ' RetailTransactionStatusInfo2 or Nothing for Result to succeed later.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Read Error or Cancelled instead of Result to find out about a failure without
                ' catching an exception. This line turns either one into a thrown exception.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedDebitSaleMagTek20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedDebitSaleMagTek20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedDebitSaleMagTek20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array holds the raw outcome of the completed call, typed as Object so the same field
        ''' shape serves every arguments class in this file.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend keeps construction inside the assembly. userState comes back unchanged as
        ''' UserState, so a caller running several requests at once can tell which one finished.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' With cancelled True and exception Nothing, reading Result raises
                ' InvalidOperationException. With exception set, it raises
                ' TargetInvocationException whose InnerException is that exception.
                Me.RaiseExceptionIfNecessary
                ' Reads a new value on every access. Two reads of Result on the same arguments
                ' cast the same element twice and return the same reference.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedLevel2SaleIdTechCompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedLevel2SaleIdTechCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedLevel2SaleIdTechCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The field behind Result for this level 2 sale. Its first element must be a
        ''' RetailLevel2TransactionStatusInfo2, not the plain transaction status used by the
        ''' non-level 2 sales.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The shape matches the other classes, but this class's Result casts to
        ''' RetailLevel2TransactionStatusInfo2. Passing a plain transaction status here compiles and
        ''' only fails when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' The error and cancel check runs before the level 2 cast, so a failed call
                ' surfaces its own exception and not an InvalidCastException.
                Me.RaiseExceptionIfNecessary
                ' For results = {level2Info}, the getter returns level2Info. For results =
                ' {plainStatus}, it throws InvalidCastException, because the two types are
                ' unrelated classes.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedLevel2SaleMagensa10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedLevel2SaleMagensa10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedLevel2SaleMagensa10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Kept as the reference the constructor received. Result later indexes it at 0 and casts
        ''' it to the level 2 status type.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Saving the array is the last step. A Nothing array is accepted, and reading Result
            ' after a successful call would then throw NullReferenceException.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' The base class decides here. The level 2 status is handed back only when Error
                ' is Nothing and Cancelled is False.
                Me.RaiseExceptionIfNecessary
                ' Casts to RetailLevel2TransactionStatusInfo2, the same target as the other level
                ' 2 sale arguments in this file.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedLevel2SaleMagensa20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedLevel2SaleMagensa20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedLevel2SaleMagensa20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Gets its values from whatever in this assembly raises the completion. exception and
        ''' cancelled are fixed for the object's lifetime because the base class exposes them
        ''' read-only.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' A handler may test e.Error and e.Cancelled first. This call enforces the same
                ' rule for anyone who goes straight to Result.
                Me.RaiseExceptionIfNecessary
                ' Only element 0 counts. A longer array such as {level2Info, other} still returns
                ' level2Info.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedLevel2SaleMagTek10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedLevel2SaleMagTek10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedLevel2SaleMagTek10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private storage for the level 2 result. It is never replaced after construction, so
        ''' every read of Result sees the same array.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' The assignment leaves the array's contents unchecked. Any type errors surface in
            ' Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' On a cancel this throws InvalidOperationException, even when the array holds a
                ' valid status.
                Me.RaiseExceptionIfNecessary
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedLevel2SaleMagTek20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedLevel2SaleMagTek20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedLevel2SaleMagTek20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Same four-parameter shape as the other level 2 arguments. Only results is kept in this
        ''' class, while the rest belongs to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' The error and cancel check must stay before the index. Swapping the two lines
                ' would let a failed call throw an unrelated array or cast error and hide the real
                ' exception.
                Me.RaiseExceptionIfNecessary
                ' Returns Nothing, without throwing, when element 0 is Nothing.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedPreAuthIdTechCompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedPreAuthIdTechCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedPreAuthIdTechCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array for the pre-authorization outcome. Result reads element 0 as a
        ''' RetailTransactionStatusInfo2.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Builds the arguments from the call's outcome. The constructor does no checking, so all
        ''' failure handling happens when Result is read.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Throws TargetInvocationException wrapping Error when the pre-authorization call
                ' failed, so the caller can reach the original exception through InnerException.
                Me.RaiseExceptionIfNecessary
                ' The pre-authorization arguments share their result type with the sale arguments.
                ' Here the same RetailTransactionStatusInfo2 cast is applied to element 0.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedPreAuthMagensa10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedPreAuthMagensa10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedPreAuthMagensa10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the array reference given to the constructor. Result exposes only its first
        ''' element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Keeps the array without copying it. Later changes to its elements by the caller show
            ' up in Result.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Result can throw even when the array is well formed, because the error and
                ' cancel state is checked before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {auth} returns auth. results = {} throws
                ' IndexOutOfRangeException, but only when the call neither failed nor was
                ' cancelled.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedPreAuthMagensa20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedPreAuthMagensa20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedPreAuthMagensa20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception goes into Error and cancelled into Cancelled. Together they decide whether
        ''' this object's Result can ever return a value.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Cancelled arguments give InvalidOperationException here, whatever their Error
                ' holds or not.
                Me.RaiseExceptionIfNecessary
                ' A fresh cast of element 0 on each read. The getter changes no state.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedPreAuthMagTek10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedPreAuthMagTek10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedPreAuthMagTek10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Friend visibility means handlers receive instances but cannot build them outside this
        ''' assembly.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' The getter's first step. Reading the base class's Error or Cancelled properties
                ' does not throw, unlike reading this property.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to RetailTransactionStatusInfo2. A value of another class gives
                ' InvalidCastException.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedPreAuthMagTek20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedPreAuthMagTek20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedPreAuthMagTek20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The outcome array, read only at index 0 by Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' When cancelled was True, this throws and the array is not read, even if it holds
                ' a status.
                Me.RaiseExceptionIfNecessary
                ' With results = {s} and no error or cancel, each read returns s.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedSaleIdTechCompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedSaleIdTechCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedSaleIdTechCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Stores the completed call's return values. Result reads element 0 and casts it to
        ''' RetailTransactionStatusInfo2.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState travels through to UserState unchanged, so a handler can tell which request a
        ''' completion belongs to when several are outstanding.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Stops the getter with the stored exception, wrapped in
                ' TargetInvocationException, or with InvalidOperationException on a cancel.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as the transaction status. A Nothing array throws
                ' NullReferenceException, but only after the check above has passed.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedSaleMagensa10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedSaleMagensa10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedSaleMagensa10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Saved by reference with no length or type checks, so an empty array only fails when
            ' Result is read.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' This runs on every read of Result, so the exception comes back on each attempt
                ' and not only the first.
                Me.RaiseExceptionIfNecessary
                ' Only the first element is read. For {status, extra}, the getter returns status
                ' and ignores extra.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedSaleMagensa20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedSaleMagensa20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedSaleMagensa20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Like the other sale arguments, the constructor's only own step is to keep the array. The
        ''' rest of its state belongs to AsyncCompletedEventArgs.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Where exception is set and cancelled is False, this throws
                ' TargetInvocationException whose InnerException is exception.
                Me.RaiseExceptionIfNecessary
                ' Cast target is RetailTransactionStatusInfo2. A Nothing element comes back as
                ' Nothing and does not throw.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedSaleMagTek10CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedSaleMagTek10CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedSaleMagTek10CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Private, so element 0 is reached only through Result and its error and cancel check.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' The check keeps a failed call's result array from being read.
                Me.RaiseExceptionIfNecessary
                ' Each access repeats the cast of element 0. Handlers reading Result several times
                ' should copy it to a local variable.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueEncryptedSaleMagTek20CompletedEventHandler(ByVal sender As Object, ByVal e As IssueEncryptedSaleMagTek20CompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueEncryptedSaleMagTek20CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' exception, cancelled and userState go to the base constructor. results is the only value
        ''' this class keeps.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Throws InvalidOperationException on a cancel and TargetInvocationException for
                ' an error, before any index is taken.
                Me.RaiseExceptionIfNecessary
                ' Example: results = {t}, exception Nothing, cancelled False returns t. Any
                ' failing case throws on the line above.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedEBTBalanceCheckCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedEBTBalanceCheckCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedEBTBalanceCheckCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This balance check's result array holds a RetailEBTStatusInfo1 at index 0, not the
        ''' transaction status types used elsewhere in this file.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Shares the four-parameter shape of every class in this file, but Result casts to
        ''' RetailEBTStatusInfo1.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                ' The EBT result is only returned when the call ended with no error and no cancel.
                Me.RaiseExceptionIfNecessary
                ' Casting a RetailTransactionStatusInfo2 here would throw InvalidCastException,
                ' because the getter expects RetailEBTStatusInfo1 at index 0.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedEBTCashBenefitSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedEBTCashBenefitSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedEBTCashBenefitSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The outcome array for the EBT cash benefit sale, read at element 0 as
        ''' RetailEBTStatusInfo1.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                ' Throws for errors and cancels before the EBT status is read.
                Me.RaiseExceptionIfNecessary
                ' For results = {ebt}, the getter returns ebt. A Nothing element comes back as
                ' Nothing.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedEBTFoodStampRefundCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedEBTFoodStampRefundCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedEBTFoodStampRefundCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The EBT refund outcome, in the same single-element form as the other EBT arguments.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                ' A failed refund raises TargetInvocationException here, with the original error
                ' as InnerException.
                Me.RaiseExceptionIfNecessary
                ' Casts element 0 to RetailEBTStatusInfo1, the type shared by all four EBT
                ' argument classes in this file.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedEBTFoodStampSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedEBTFoodStampSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedEBTFoodStampSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Nothing is checked when the object is built. Type and length problems in results appear
        ''' only when Result is read after a successful call.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailEBTStatusInfo1
            Get
                ' The error and cancel guard for the EBT sale. Cancelled True gives
                ' InvalidOperationException.
                Me.RaiseExceptionIfNecessary
                ' Returns element 0 as RetailEBTStatusInfo1 and recasts it on every read.
                Return CType(Me.results(0),RetailEBTStatusInfo1)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedForceCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedForceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedForceCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' The arguments for the forced transaction keep results and pass the rest of their state
        ''' to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Reading Result for a failed forced transaction throws the wrapped error and not
                ' a status.
                Me.RaiseExceptionIfNecessary
                ' Returns the RetailTransactionStatusInfo2 at index 0. An empty array throws
                ' IndexOutOfRangeException here.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedLevel2SaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedLevel2SaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedLevel2SaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' This keyed level 2 sale stores a RetailLevel2TransactionStatusInfo2 at index 0, like the
        ''' encrypted level 2 sales.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailLevel2TransactionStatusInfo2
            Get
                ' The guard comes before the level 2 cast, so a cancel or error is reported as
                ' itself.
                Me.RaiseExceptionIfNecessary
                ' For results = {l2}, the getter returns l2. A plain transaction status here
                ' throws InvalidCastException.
                Return CType(Me.results(0),RetailLevel2TransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedPreAuthCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedPreAuthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedPreAuthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        Private results() As Object
        
        ''' <summary>
        ''' Constructed only from inside this assembly. The arguments' exception and cancel flag
        ''' decide whether Result will throw.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Cancelled arguments throw InvalidOperationException before the pre-authorization
                ' result is read.
                Me.RaiseExceptionIfNecessary
                ' Element 0 cast to RetailTransactionStatusInfo2. Any later elements are ignored.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueKeyedSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueKeyedSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssueKeyedSaleCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The array for the keyed sale outcome. It is Private and reached only through Result.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' Turns a stored error or a cancel into an exception on every read of Result.
                Me.RaiseExceptionIfNecessary
                ' Trace: results = {sale}, exception Nothing, cancelled False returns sale.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssuePostAuthCompletedEventHandler(ByVal sender As Object, ByVal e As IssuePostAuthCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IssuePostAuthCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' The post-authorization outcome array. Element 0 holds a RetailTransactionStatusInfo2.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            ' Stores the array reference unchanged. Result reads it later and does no earlier
            ' validation.
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As RetailTransactionStatusInfo2
            Get
                ' This throws when the post-authorization call failed or was cancelled, so a
                ' returned status means both checks passed.
                Me.RaiseExceptionIfNecessary
                ' Recasts element 0 on each read. A Nothing element comes back as Nothing, so the
                ' returned status may need a Nothing check.
                Return CType(Me.results(0),RetailTransactionStatusInfo2)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssuePreAuthVoidCompletedEventHandler(ByVal sender As Object, ByVal e As IssuePreAuthVoidCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueRefundByReferenceCompletedEventHandler(ByVal sender As Object, ByVal e As IssueRefundByReferenceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueRepeatSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueRepeatSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedEBTBalanceCheckCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedEBTBalanceCheckCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedEBTCashBenefitSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedEBTCashBenefitSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedEBTFoodStampRefundCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedEBTFoodStampRefundCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub IssueSwipedEBTFoodStampSaleCompletedEventHandler(ByVal sender As Object, ByVal e As IssueSwipedEBTFoodStampSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailLevel2TransactionStatusInfo2
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail")>  _
    Public Class RetailBatchStatusInfo2
    End Class
    
End Namespace
