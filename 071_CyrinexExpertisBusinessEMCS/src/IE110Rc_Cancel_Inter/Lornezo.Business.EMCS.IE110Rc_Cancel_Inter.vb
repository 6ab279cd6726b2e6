' Defines one delegate type only. Its handlers take the raising object plus an
' Ie110RcV1CompletedEventArgs.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE110Rc_Cancel_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905")>  _
    Public Delegate Sub Ie110RcV1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie110RcV1CompletedEventArgs)
    
End Namespace
