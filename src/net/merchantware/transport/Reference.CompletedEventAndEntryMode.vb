' The completed-event delegates and argument classes the proxy names but did not hold, in its generated style.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics

Namespace net.merchantware.transport
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.8.3761.0")>  _
    Public Delegate Sub CreateTransactionCompletedEventHandler(ByVal sender As Object, ByVal e As CreateTransactionCompletedEventArgs)
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.3761.0"),  _
     System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://transport.merchantware.net/v4/")>  _
    Public Enum EntryMode
        
        '''<remarks/>
        Keyed
        
        '''<remarks/>
        Swiped
    End Enum
    
End Namespace
