' Wraps the single counterpart that makes up the pagination key of LRFiltroCobrosMetalicoType,
' using the full PersonaFisicaJuridicaType. As an anonymous type it is defined inline in the
' schema, and a Contraparte left as Nothing leaves the key empty.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")>  _
Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
    Inherits Object
    
    Private contraparteField As PersonaFisicaJuridicaType
    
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
