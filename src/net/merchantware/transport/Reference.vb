Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace net.merchantware.transport
    
    ''' <summary>
    ''' A SOAP client opens a hosted card transaction: CreateTransaction sends the merchant name,
    ''' site id, key and a TransportRequest, and returns a TransportResponse holding keys and any
    ''' validation messages. The request nests HealthCareAmountDetails, DisplayColors and
    ''' DisplayOptions, and all of them are serialised as XML in a single namespace. A call runs
    ''' either synchronously through Invoke or asynchronously through InvokeAsync, whose completion
    ''' becomes a CreateTransactionCompleted event carrying CreateTransactionCompletedEventArgs. The
    ''' endpoint is read from application settings at construction. The Url and
    ''' UseDefaultCredentials wrappers share a flag, so Windows credentials switched on
    ''' automatically for a local endpoint are switched off again when the URL moves elsewhere,
    ''' unless a caller set them on purpose.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Web.Services.WebServiceBindingAttribute(Name:="TransportServiceSoap", [Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class TransportService
        Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
        
        ''' <summary>
        ''' Created on the first asynchronous call and reused for every later one, so all
        ''' completions go through OnCreateTransactionOperationCompleted.
        ''' </summary>
        Private CreateTransactionOperationCompleted As System.Threading.SendOrPostCallback
        
        ''' <summary>
        ''' True once a caller has chosen the credential setting, or when the starting endpoint was
        ''' not local. While it is false, the Url setter may turn default credentials back off by
        ''' itself.
        ''' </summary>
        Private useDefaultCredentialsSetExplicitly As Boolean
        
        '''<remarks/>
        Public Sub New()
            MyBase.New
            ' Assigning through the shadowed Url runs its credential check while the flag is still
            ' False.
            Me.Url = Global.RM.My.MySettings.Default.RM_net_merchantware_transport_TransportService
            If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
                ' Going through the shadowed property sets the flag to True as a side effect, so
                ' the next line must run after it to mark this choice as automatic.
                Me.UseDefaultCredentials = true
                ' Leaving the flag False lets a later move to a non-local URL undo the automatic
                ' credential setting.
                Me.useDefaultCredentialsSetExplicitly = false
            Else
                ' For a non-local starting URL the flag is set at once, so later Url changes never
                ' touch the credentials.
                Me.useDefaultCredentialsSetExplicitly = true
            End If
        End Sub
        
        ''' <summary>
        ''' Shadows the base property so that every URL change passes through the credential rule
        ''' below.
        ''' </summary>
        Public Shadows Property Url() As String
            Get
                Return MyBase.Url
            End Get
            Set
                ' All three conditions must hold. For example, if the proxy started on host
                ' LOCALHOST at port 8080 with no explicit credential choice and is then pointed at
                ' a remote host, default credentials are dropped. If the new URL is also local, or
                ' the caller had set credentials, nothing changes.
                If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                            AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                            AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                    ' Writes the base property directly so the explicit flag stays False and this
                    ' change still counts as automatic.
                    MyBase.UseDefaultCredentials = false
                End If
                ' The new URL is stored only after the check, because the check has to test the
                ' old URL held in MyBase.Url.
                MyBase.Url = value
            End Set
        End Property
        
        ''' <summary>
        ''' Shadows the base property so that any assignment, True or False, records a deliberate
        ''' choice.
        ''' </summary>
        Public Shadows Property UseDefaultCredentials() As Boolean
            Get
                Return MyBase.UseDefaultCredentials
            End Get
            Set
                MyBase.UseDefaultCredentials = value
                ' After this, the Url setter leaves the credentials alone whatever endpoints
                ' follow.
                Me.useDefaultCredentialsSetExplicitly = true
            End Set
        End Property
        
        '''<remarks/>
        Public Event CreateTransactionCompleted As CreateTransactionCompletedEventHandler
        
        '''<remarks/>
        <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://transport.merchantware.net/v4/CreateTransaction", RequestNamespace:="http://transport.merchantware.net/v4/", ResponseNamespace:="http://transport.merchantware.net/v4/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
        Public Function CreateTransaction(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal request As TransportRequest) As TransportResponse
            ' Blocks until the reply arrives. The argument array must keep the signature's order,
            ' because Invoke maps it by position onto this method's SOAP parameters. A SOAP fault
            ' comes back as a SoapException.
            Dim results() As Object = Me.Invoke("CreateTransaction", New Object() {merchantName, merchantSiteId, merchantKey, request})
            ' The wrapped response puts the single return value in element 0.
            Return CType(results(0),TransportResponse)
        End Function
        
        '''<remarks/>
        Public Overloads Sub CreateTransactionAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal request As TransportRequest)
            ' Passes Nothing as the state token, so the completed event's UserState is Nothing and
            ' CancelAsync cannot single out this call by token.
            Me.CreateTransactionAsync(merchantName, merchantSiteId, merchantKey, request, Nothing)
        End Sub
        
        '''<remarks/>
        Public Overloads Sub CreateTransactionAsync(ByVal merchantName As String, ByVal merchantSiteId As String, ByVal merchantKey As String, ByVal request As TransportRequest, ByVal userState As Object)
            ' The delegate is created once and kept in a field, so repeated calls do not allocate
            ' new callbacks.
            If (Me.CreateTransactionOperationCompleted Is Nothing) Then
                Me.CreateTransactionOperationCompleted = AddressOf Me.OnCreateTransactionOperationCompleted
            End If
            ' Returns at once. The userState token is handed back in the completed event and is
            ' also the key CancelAsync uses to stop this call.
            Me.InvokeAsync("CreateTransaction", New Object() {merchantName, merchantSiteId, merchantKey, request}, Me.CreateTransactionOperationCompleted, userState)
        End Sub
        
        ''' <summary>
        ''' Runs through the async operation captured by InvokeAsync, which in a Windows Forms app
        ''' posts the callback to the thread that started the call.
        ''' </summary>
        Private Sub OnCreateTransactionOperationCompleted(ByVal arg As Object)
            ' CreateTransactionCompletedEvent is the hidden backing field of the event. When no
            ' handler is attached the reply is dropped with no error, so a handler must be
            ' attached before the call is started.
            If (Not (Me.CreateTransactionCompletedEvent) Is Nothing) Then
                ' The async machinery always passes InvokeCompletedEventArgs here, so this cast
                ' carries the reply, error, cancel flag and token across.
                Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
                ' The reply array, error, cancel flag and token are passed unchanged, so the
                ' event's Result property enforces the same error and cancellation checks.
                RaiseEvent CreateTransactionCompleted(Me, New CreateTransactionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
            End If
        End Sub
        
        '''<remarks/>
        Public Shadows Sub CancelAsync(ByVal userState As Object)
            ' Stops the pending call started with this token. That call then completes with
            ' Cancelled set to True, so reading Result in its handler throws.
            MyBase.CancelAsync(userState)
        End Sub
        
        ''' <summary>
        ''' Decides whether a URL points at a local development endpoint: the host must be localhost
        ''' in any letter case and the port must be 1024 or higher.
        ''' </summary>
        Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
            If ((url Is Nothing)  _
                        OrElse (url Is String.Empty)) Then
                ' A missing URL counts as not local without being parsed.
                Return false
            End If
            ' The Uri constructor throws UriFormatException for a relative or malformed string, so
            ' both the constructor and the Url setter can fail on bad settings.
            Dim wsUri As System.Uri = New System.Uri(url)
            ' Example: host LOCALHOST with port 8080 gives True; the same host on the default HTTP
            ' port 80 gives False, as does any other host on any port.
            If ((wsUri.Port >= 1024)  _
                        AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
                Return true
            End If
            Return false
        End Function
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    <System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class CreateTransactionCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Reply values from the completed async invoke; CreateTransaction's return value is
        ''' element 0.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As TransportResponse
            Get
                ' Throws the wrapped error or the cancellation error before the array is read.
                Me.RaiseExceptionIfNecessary
                ' Casts to TransportResponse, the same type the synchronous CreateTransaction
                ' returns.
                Return CType(Me.results(0),TransportResponse)
            End Get
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class TransportRequest
        
        ''' <summary>
        ''' The body of the CreateTransaction request. XmlSerializer writes each public property as
        ''' an element in the service namespace.
        ''' </summary>
        Private transactionTypeField As String
        
        ''' <summary>
        ''' Decimal is a value type, so Amount is always serialised and is sent as 0 when left
        ''' unset.
        ''' </summary>
        Private amountField As Decimal
        
        Private clerkIdField As String
        
        Private orderNumberField As String
        
        Private dbaField As String
        
        Private softwareNameField As String
        
        Private softwareVersionField As String
        
        Private addressLine1Field As String
        
        Private zipField As String
        
        Private cardholderField As String
        
        Private logoLocationField As String
        
        Private redirectLocationField As String
        
        Private transactionIdField As String
        
        ''' <summary>
        ''' Boolean properties are always serialised, so an untouched ForceDuplicate goes out as
        ''' False.
        ''' </summary>
        Private forceDuplicateField As Boolean
        
        Private customerCodeField As String
        
        Private poNumberField As String
        
        ''' <summary>
        ''' Kept apart from Amount; nothing in this class adds one to the other or checks one
        ''' against the other.
        ''' </summary>
        Private taxAmountField As Decimal
        
        ''' <summary>
        ''' Reference-typed options start as Nothing, and XmlSerializer omits a Nothing object, so
        ''' display colours, display options and health-care details are optional unless the caller
        ''' fills them.
        ''' </summary>
        Private displayColorsField As DisplayColors
        
        Private displayOptionsField As DisplayOptions
        
        Private entryModeField As EntryMode
        
        Private authorizationCodeField As String
        
        Private terminalIdField As String
        
        ''' <summary>
        ''' Holds the nested health-care breakdown, which is sent only when this property is set.
        ''' </summary>
        Private healthCareAmountDetailsField As HealthCareAmountDetails
        
        '''<remarks/>
        Public Property TransactionType() As String
            Get
                Return Me.transactionTypeField
            End Get
            Set
                Me.transactionTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Amount() As Decimal
            Get
                Return Me.amountField
            End Get
            Set
                Me.amountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClerkId() As String
            Get
                Return Me.clerkIdField
            End Get
            Set
                Me.clerkIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Dba() As String
            Get
                Return Me.dbaField
            End Get
            Set
                Me.dbaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SoftwareName() As String
            Get
                Return Me.softwareNameField
            End Get
            Set
                Me.softwareNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SoftwareVersion() As String
            Get
                Return Me.softwareVersionField
            End Get
            Set
                Me.softwareVersionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddressLine1() As String
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Zip() As String
            Get
                Return Me.zipField
            End Get
            Set
                Me.zipField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cardholder() As String
            Get
                Return Me.cardholderField
            End Get
            Set
                Me.cardholderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LogoLocation() As String
            Get
                Return Me.logoLocationField
            End Get
            Set
                Me.logoLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RedirectLocation() As String
            Get
                Return Me.redirectLocationField
            End Get
            Set
                Me.redirectLocationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransactionId() As String
            Get
                Return Me.transactionIdField
            End Get
            Set
                Me.transactionIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ForceDuplicate() As Boolean
            Get
                Return Me.forceDuplicateField
            End Get
            Set
                Me.forceDuplicateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerCode() As String
            Get
                Return Me.customerCodeField
            End Get
            Set
                Me.customerCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PoNumber() As String
            Get
                Return Me.poNumberField
            End Get
            Set
                Me.poNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxAmount() As Decimal
            Get
                Return Me.taxAmountField
            End Get
            Set
                Me.taxAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DisplayColors() As DisplayColors
            Get
                Return Me.displayColorsField
            End Get
            Set
                Me.displayColorsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DisplayOptions() As DisplayOptions
            Get
                Return Me.displayOptionsField
            End Get
            Set
                Me.displayOptionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntryMode() As EntryMode
            Get
                Return Me.entryModeField
            End Get
            Set
                Me.entryModeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AuthorizationCode() As String
            Get
                Return Me.authorizationCodeField
            End Get
            Set
                Me.authorizationCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TerminalId() As String
            Get
                Return Me.terminalIdField
            End Get
            Set
                Me.terminalIdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HealthCareAmountDetails() As HealthCareAmountDetails
            Get
                Return Me.healthCareAmountDetailsField
            End Get
            Set
                Me.healthCareAmountDetailsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class HealthCareAmountDetails
        
        ''' <summary>
        ''' Each breakdown amount is a Decimal, so all six are always serialised and default to 0.
        ''' </summary>
        Private copayAmountField As Decimal
        
        Private clinicalAmountField As Decimal
        
        Private dentalAmountField As Decimal
        
        ''' <summary>
        ''' The total is stored separately. No code here derives it from, or compares it with, the
        ''' five other amounts, so it is sent exactly as the caller sets it.
        ''' </summary>
        Private healthCareTotalAmountField As Decimal
        
        Private prescriptionAmountField As Decimal
        
        Private visionAmountField As Decimal
        
        '''<remarks/>
        Public Property CopayAmount() As Decimal
            Get
                Return Me.copayAmountField
            End Get
            Set
                Me.copayAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClinicalAmount() As Decimal
            Get
                Return Me.clinicalAmountField
            End Get
            Set
                Me.clinicalAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DentalAmount() As Decimal
            Get
                Return Me.dentalAmountField
            End Get
            Set
                Me.dentalAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HealthCareTotalAmount() As Decimal
            Get
                ' Returns the stored total without any recalculation.
                Return Me.healthCareTotalAmountField
            End Get
            Set
                Me.healthCareTotalAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrescriptionAmount() As Decimal
            Get
                Return Me.prescriptionAmountField
            End Get
            Set
                Me.prescriptionAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VisionAmount() As Decimal
            Get
                Return Me.visionAmountField
            End Get
            Set
                Me.visionAmountField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class DisplayColors
        
        ''' <summary>
        ''' Colour values are free strings with no format check here; whatever text is set is sent
        ''' as given, and Nothing values are left out.
        ''' </summary>
        Private screenBackgroundColorField As String
        
        Private containerBackgroundColorField As String
        
        Private containerFontColorField As String
        
        Private containerHelpFontColorField As String
        
        Private containerBorderColorField As String
        
        Private logoBackgroundColorField As String
        
        Private logoBorderColorField As String
        
        Private tooltipBackgroundColorField As String
        
        Private tooltipBorderColorField As String
        
        Private tooltipFontColorField As String
        
        Private textboxBackgroundColorField As String
        
        Private textboxBorderColorField As String
        
        Private textboxFocusBackgroundColorField As String
        
        Private textboxFocusBorderColorField As String
        
        Private textboxFontColorField As String
        
        '''<remarks/>
        Public Property ScreenBackgroundColor() As String
            Get
                Return Me.screenBackgroundColorField
            End Get
            Set
                ' Any string is accepted; an empty string is serialised as an empty element,
                ' unlike Nothing.
                Me.screenBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContainerBackgroundColor() As String
            Get
                Return Me.containerBackgroundColorField
            End Get
            Set
                Me.containerBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContainerFontColor() As String
            Get
                Return Me.containerFontColorField
            End Get
            Set
                Me.containerFontColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContainerHelpFontColor() As String
            Get
                Return Me.containerHelpFontColorField
            End Get
            Set
                Me.containerHelpFontColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContainerBorderColor() As String
            Get
                Return Me.containerBorderColorField
            End Get
            Set
                Me.containerBorderColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LogoBackgroundColor() As String
            Get
                Return Me.logoBackgroundColorField
            End Get
            Set
                Me.logoBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LogoBorderColor() As String
            Get
                Return Me.logoBorderColorField
            End Get
            Set
                Me.logoBorderColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TooltipBackgroundColor() As String
            Get
                Return Me.tooltipBackgroundColorField
            End Get
            Set
                Me.tooltipBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TooltipBorderColor() As String
            Get
                Return Me.tooltipBorderColorField
            End Get
            Set
                Me.tooltipBorderColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TooltipFontColor() As String
            Get
                Return Me.tooltipFontColorField
            End Get
            Set
                Me.tooltipFontColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TextboxBackgroundColor() As String
            Get
                Return Me.textboxBackgroundColorField
            End Get
            Set
                Me.textboxBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TextboxBorderColor() As String
            Get
                Return Me.textboxBorderColorField
            End Get
            Set
                Me.textboxBorderColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TextboxFocusBackgroundColor() As String
            Get
                Return Me.textboxFocusBackgroundColorField
            End Get
            Set
                Me.textboxFocusBackgroundColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TextboxFocusBorderColor() As String
            Get
                Return Me.textboxFocusBorderColorField
            End Get
            Set
                Me.textboxFocusBorderColorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TextboxFontColor() As String
            Get
                Return Me.textboxFontColorField
            End Get
            Set
                ' Last of the colour settings; the set of colour properties is fixed by this class
                ' and has no collection or extension point.
                Me.textboxFontColorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class DisplayOptions
        
        ''' <summary>
        ''' Every option is a Boolean defaulting to False, and once a DisplayOptions object is
        ''' attached all seven are sent, including the ones never set.
        ''' </summary>
        Private alignLeftField As Boolean
        
        Private noCardNumberMaskField As Boolean
        
        Private hideDetailsField As Boolean
        
        Private hideDowngradeMessageField As Boolean
        
        Private hideMessageField As Boolean
        
        Private hideTooltipsField As Boolean
        
        Private useNativeButtonsField As Boolean
        
        '''<remarks/>
        Public Property AlignLeft() As Boolean
            Get
                Return Me.alignLeftField
            End Get
            Set
                Me.alignLeftField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoCardNumberMask() As Boolean
            Get
                Return Me.noCardNumberMaskField
            End Get
            Set
                Me.noCardNumberMaskField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HideDetails() As Boolean
            Get
                Return Me.hideDetailsField
            End Get
            Set
                Me.hideDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HideDowngradeMessage() As Boolean
            Get
                Return Me.hideDowngradeMessageField
            End Get
            Set
                Me.hideDowngradeMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HideMessage() As Boolean
            Get
                Return Me.hideMessageField
            End Get
            Set
                Me.hideMessageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HideTooltips() As Boolean
            Get
                Return Me.hideTooltipsField
            End Get
            Set
                Me.hideTooltipsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UseNativeButtons() As Boolean
            Get
                Return Me.useNativeButtonsField
            End Get
            Set
                ' Like the other flags, this is only stored and sent, with nothing here reading
                ' it.
                Me.useNativeButtonsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class TransportResponse
        
        ''' <summary>
        ''' Filled when the reply is deserialised; nothing in this client checks or transforms the
        ''' keys.
        ''' </summary>
        Private transportKeyField As String
        
        Private validationKeyField As String
        
        ''' <summary>
        ''' The field is never initialised here, so Messages can be Nothing and must be checked
        ''' before it is looped over.
        ''' </summary>
        Private messagesField() As Message
        
        '''<remarks/>
        Public Property TransportKey() As String
            Get
                Return Me.transportKeyField
            End Get
            Set
                Me.transportKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidationKey() As String
            Get
                Return Me.validationKeyField
            End Get
            Set
                Me.validationKeyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Messages() As Message()
            Get
                ' Returns the array itself, so changes made by the caller to its elements are seen
                ' through this property.
                Return Me.messagesField
            End Get
            Set
                Me.messagesField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Class Message
        
        ''' <summary>
        ''' One reply message pairs a Field string with an Information string; both are plain
        ''' strings and may be Nothing.
        ''' </summary>
        Private fieldField As String
        
        Private informationField As String
        
        '''<remarks/>
        Public Property Field() As String
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Information() As String
            Get
                ' Returned exactly as deserialised, with no formatting.
                Return Me.informationField
            End Get
            Set
                Me.informationField = value
            End Set
        End Property
    End Class
End Namespace
