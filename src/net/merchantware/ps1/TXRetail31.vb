Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.ps1
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TXRetail31Soap", [Namespace]:="http://merchantwarehouse.com/MerchantWARE/Client3_1/TransactionRetail"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ITransactionResponse))>  _
    Partial Public Class TXRetail31
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Each of these SendOrPostCallback fields belongs to one service operation and has no
        ''' initializer, so it holds Nothing until something assigns it. A SendOrPostCallback takes
        ''' a single Object state argument, which is the shape a SynchronizationContext uses when it
        ''' posts work back to the thread that started it.
        ''' </summary>
        Private ApplyTipOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueBatchOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueDebitSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedDebitSaleMagensa10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedDebitSaleMagensa20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedDebitSaleMagTek10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedDebitSaleMagTek20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedLevel2SaleIdTechOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedLevel2SaleMagensa10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedLevel2SaleMagensa20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedLevel2SaleMagTek10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedLevel2SaleMagTek20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedPreAuthIdTechOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedPreAuthMagensa10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedPreAuthMagensa20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedPreAuthMagTek10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedPreAuthMagTek20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedSaleIdTechOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedSaleMagensa10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedSaleMagensa20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedSaleMagTek10OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueEncryptedSaleMagTek20OperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedEBTBalanceCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedEBTCashBenefitSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedEBTFoodStampRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedEBTFoodStampSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedForceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedLevel2SaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedPreAuthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueKeyedSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssuePostAuthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssuePreAuthVoidOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueRefundByReferenceOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueRepeatSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedEBTBalanceCheckOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedEBTCashBenefitSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedEBTFoodStampRefundOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedEBTFoodStampSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedLevel2SaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedPreAuthOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueSwipedSaleOperationCompleted As System.Threading.SendOrPostCallback
        
        Private IssueVoidOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' Records whether the credential setting counts as chosen on purpose. False means default
        ''' credentials were turned on only because the configured URL was judged local. That lets
        ''' the Url setter undo the automatic choice when the URL later moves to a non-local one.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        ''' <summary>
        ''' Reads the endpoint from application settings, then decides credentials from where that
        ''' endpoint is. A caller that needs another endpoint can assign Url after construction,
        ''' which passes through the same credential check.
        ''' </summary>
        Public Sub New()
            MyBase.New
            ' Assigning Me.Url rather than MyBase.Url runs the shadowing setter below, so its
            ' credential check already applies during construction.
            Me.Url = My.MySettings.Default.RM_net_merchantware_ps1_TXRetail31
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' This goes through the shadowing UseDefaultCredentials setter, which sets the
                ' flag True. The next line must come after it to clear the flag again. Otherwise
                ' the automatic choice would look explicit, and a later move to a remote URL would
                ' keep sending default credentials.
                Me.UseDefaultCredentials = true
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local URL the flag is set True even though no caller chose anything.
                ' As a result, a later Url change never switches UseDefaultCredentials off on its
                ' own; it keeps whatever the base class holds.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Declared Shadows, so the credential logic runs only when the property is reached through
        ''' a TXRetail31-typed reference. Code holding the object as SoapHttpClientProtocol sets the
        ''' base Url directly and skips the check.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold: the current URL is local, the credentials were
                ' switched on automatically, and the new URL is not local. Example: construct with
                ' a local settings URL, so UseDefaultCredentials is True and the flag is False,
                ' then assign a remote URL; the test passes and default credentials are turned
                ' off. If the caller had set UseDefaultCredentials itself, the flag is True and
                ' the setting is left alone.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes MyBase directly so the flag stays False. A later switch back to a
                    ' local URL does not turn default credentials on again, because only the
                    ' constructor does that.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The base URL is updated in every case, and only after the check, because the
                ' check compares against the old value still held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Also Shadows, with the same caveat for base-typed references. Any assignment through
        ''' this property, even of the current value, counts as explicit and stops the Url setter
        ''' from changing credentials afterwards.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        ''' <summary>
        ''' Each operation has its own completion event, declared with its own handler delegate
        ''' type, so a subscriber to one operation's completion is never handed another operation's.
        ''' </summary>
        Public Event ApplyTipCompleted As ApplyTipCompletedEventHandler
        
        Public Event IssueBatchCompleted As IssueBatchCompletedEventHandler
        
        Public Event IssueDebitSaleCompleted As IssueDebitSaleCompletedEventHandler
        
        Public Event IssueEncryptedDebitSaleMagensa10Completed As IssueEncryptedDebitSaleMagensa10CompletedEventHandler
        
        Public Event IssueEncryptedDebitSaleMagensa20Completed As IssueEncryptedDebitSaleMagensa20CompletedEventHandler
        
        Public Event IssueEncryptedDebitSaleMagTek10Completed As IssueEncryptedDebitSaleMagTek10CompletedEventHandler
        
        Public Event IssueEncryptedDebitSaleMagTek20Completed As IssueEncryptedDebitSaleMagTek20CompletedEventHandler
        
        Public Event IssueEncryptedLevel2SaleIdTechCompleted As IssueEncryptedLevel2SaleIdTechCompletedEventHandler
        
        Public Event IssueEncryptedLevel2SaleMagensa10Completed As IssueEncryptedLevel2SaleMagensa10CompletedEventHandler
        
        Public Event IssueEncryptedLevel2SaleMagensa20Completed As IssueEncryptedLevel2SaleMagensa20CompletedEventHandler
        
        Public Event IssueEncryptedLevel2SaleMagTek10Completed As IssueEncryptedLevel2SaleMagTek10CompletedEventHandler
        
        Public Event IssueEncryptedLevel2SaleMagTek20Completed As IssueEncryptedLevel2SaleMagTek20CompletedEventHandler
        
        Public Event IssueEncryptedPreAuthIdTechCompleted As IssueEncryptedPreAuthIdTechCompletedEventHandler
        
        Public Event IssueEncryptedPreAuthMagensa10Completed As IssueEncryptedPreAuthMagensa10CompletedEventHandler
        
        Public Event IssueEncryptedPreAuthMagensa20Completed As IssueEncryptedPreAuthMagensa20CompletedEventHandler
        
        Public Event IssueEncryptedPreAuthMagTek10Completed As IssueEncryptedPreAuthMagTek10CompletedEventHandler
        
        Public Event IssueEncryptedPreAuthMagTek20Completed As IssueEncryptedPreAuthMagTek20CompletedEventHandler
        
        Public Event IssueEncryptedSaleIdTechCompleted As IssueEncryptedSaleIdTechCompletedEventHandler
        
        Public Event IssueEncryptedSaleMagensa10Completed As IssueEncryptedSaleMagensa10CompletedEventHandler
        
        Public Event IssueEncryptedSaleMagensa20Completed As IssueEncryptedSaleMagensa20CompletedEventHandler
        
        Public Event IssueEncryptedSaleMagTek10Completed As IssueEncryptedSaleMagTek10CompletedEventHandler
        
        Public Event IssueEncryptedSaleMagTek20Completed As IssueEncryptedSaleMagTek20CompletedEventHandler
        
        Public Event IssueKeyedEBTBalanceCheckCompleted As IssueKeyedEBTBalanceCheckCompletedEventHandler
        
        Public Event IssueKeyedEBTCashBenefitSaleCompleted As IssueKeyedEBTCashBenefitSaleCompletedEventHandler
        
        Public Event IssueKeyedEBTFoodStampRefundCompleted As IssueKeyedEBTFoodStampRefundCompletedEventHandler
        
        Public Event IssueKeyedEBTFoodStampSaleCompleted As IssueKeyedEBTFoodStampSaleCompletedEventHandler
        
        Public Event IssueKeyedForceCompleted As IssueKeyedForceCompletedEventHandler
        
        Public Event IssueKeyedLevel2SaleCompleted As IssueKeyedLevel2SaleCompletedEventHandler
        
        Public Event IssueKeyedPreAuthCompleted As IssueKeyedPreAuthCompletedEventHandler
        
        Public Event IssueKeyedSaleCompleted As IssueKeyedSaleCompletedEventHandler
        
        Public Event IssuePostAuthCompleted As IssuePostAuthCompletedEventHandler
        
        Public Event IssuePreAuthVoidCompleted As IssuePreAuthVoidCompletedEventHandler
        
        Public Event IssueRefundByReferenceCompleted As IssueRefundByReferenceCompletedEventHandler
        
        Public Event IssueRepeatSaleCompleted As IssueRepeatSaleCompletedEventHandler
        
        ''' <summary>
        ''' Swiped EBT operations have events separate from the keyed ones above, so a handler
        ''' attached to a keyed balance check is not called when a swiped balance check completes.
        ''' </summary>
        Public Event IssueSwipedEBTBalanceCheckCompleted As IssueSwipedEBTBalanceCheckCompletedEventHandler
        
        Public Event IssueSwipedEBTCashBenefitSaleCompleted As IssueSwipedEBTCashBenefitSaleCompletedEventHandler
        
        Public Event IssueSwipedEBTFoodStampRefundCompleted As IssueSwipedEBTFoodStampRefundCompletedEventHandler
        
        Public Event IssueSwipedEBTFoodStampSaleCompleted As IssueSwipedEBTFoodStampSaleCompletedEventHandler
        
    End Class
    
End Namespace
