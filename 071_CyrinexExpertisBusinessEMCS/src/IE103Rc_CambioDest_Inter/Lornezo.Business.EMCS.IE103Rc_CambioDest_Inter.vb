' Holds only a handler signature: the raising object plus an Ie103RcV1CompletedEventArgs instance.
Option Explicit On
Option Strict On

Imports System
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE103Rc_CambioDest_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
    Public Delegate Sub Ie103RcV1CompletedEventHandler(ByVal sender As System.Object, ByVal e As Ie103RcV1CompletedEventArgs)
    
End Namespace
