' Wraps the reply of the operation so that one Item property can hold either of two payloads: a
' MensajeError read from an ErrorSalida element, or an IESH1V1Sal read from an IESH1V1Sal element.
' Callers must test the runtime type of Item before using it.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1.wsdl")>  _
    Partial Public Class IESH1V1SalType

        Private itemField As Object

        ''' <summary>
        ''' On read, the element name chooses the type; on write, the runtime type chooses the
        ''' element name, and any other type makes serialization throw.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IESH1V1Sal", GetType(IESH1V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Sal.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class

End Namespace
