' A travel-agency record for the SuministroLR schema: a counterpart, a total amount and a
' succeeded entity, added after the members RegistroSii contributes. The XmlSerializer writes the
' inherited members first and then these three elements in declaration order, and each property
' just stores its field.
Imports System.Xml.Serialization

Namespace BienesInversion.bizkaia
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 Global.System.SerializableAttribute(),  _
 Global.System.Diagnostics.DebuggerStepThroughAttribute(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroLR.xsd")>  _
Public Class LRAgenciasViajesType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' ImporteTotal is a String, so the amount appears in the XML exactly as the caller formats it;
    ''' for example, "1500.00" stays "1500.00".
    ''' </summary>
    Private importeTotalField As String
    
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set
            Me.importeTotalField = value
        End Set
    End Property
    
    ''' <summary>
    ''' When EntidadSucedida is Nothing, its element is left out rather than written empty.
    ''' </summary>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class
End Namespace
