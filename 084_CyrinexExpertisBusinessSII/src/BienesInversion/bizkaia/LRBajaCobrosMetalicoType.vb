' Adds one element to what RegistroSii supplies: the counterparty, exposed through a plain
' property over a private field, so XmlSerializer reads and writes it as an element in the
' SuministroLR namespace.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
''' <summary>
''' Cancellation of a cash-receipt record. The only element of its own is the counterparty.
''' </summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Assignment is not checked, and a Nothing value makes XmlSerializer skip the element.
    ''' </summary>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
End Class
End Namespace
