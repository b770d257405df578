' The completed-event delegates and argument classes the proxy names but did not hold, in its generated style.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics

Namespace MWGift
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ActivateCardCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateCardCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub AddPointsCompletedEventHandler(ByVal sender As Object, ByVal e As AddPointsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub AddValueCompletedEventHandler(ByVal sender As Object, ByVal e As AddValueCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub BalanceInquiryCompletedEventHandler(ByVal sender As Object, ByVal e As BalanceInquiryCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ForceSaleCompletedEventHandler(ByVal sender As Object, ByVal e As ForceSaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub RedeemPointsCompletedEventHandler(ByVal sender As Object, ByVal e As RedeemPointsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SaleCompletedEventHandler(ByVal sender As Object, ByVal e As SaleCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ActivateCardKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As ActivateCardKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub AddPointsKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As AddPointsKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub AddValueKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As AddValueKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ApplyTipCompletedEventHandler(ByVal sender As Object, ByVal e As ApplyTipCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub BalanceInquiryKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As BalanceInquiryKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub ForceSaleKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As ForceSaleKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub RedeemPointsKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As RedeemPointsKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub RetrieveTransactionsCompletedEventHandler(ByVal sender As Object, ByVal e As RetrieveTransactionsCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub SaleKeyedCompletedEventHandler(ByVal sender As Object, ByVal e As SaleKeyedCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub TransferBalanceCompletedEventHandler(ByVal sender As Object, ByVal e As TransferBalanceCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub VoidSaleCompletedEventHandler(ByVal sender As Object, ByVal e As VoidSaleCompletedEventArgs)
    
End Namespace
