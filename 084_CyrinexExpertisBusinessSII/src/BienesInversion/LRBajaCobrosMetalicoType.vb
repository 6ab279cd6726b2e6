' Two RegistroSii record classes for XmlSerializer in the namespace set by their XmlType
' attribute. LRBajaCobrosMetalicoType carries only a Contraparte, and LRCobrosMetalicoType carries
' the same Contraparte plus ImporteTotal and EntidadSucedida. The second class declares its setter
' parameters explicitly, which behaves the same as the implicit value parameter used in the first.
' Values pass straight through with no checks.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrBajaCobroMetalicoType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRBajaCobrosMetalicoType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Nothing until set, and a Nothing value makes the serializer skip the Contraparte element.
    ''' </summary>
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

'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrCobrosMetalicoType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRCobrosMetalicoType
    Inherits RegistroSii

    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Kept as a string, so a value such as 3000.00 is written exactly as typed; no parsing,
    ''' rounding or culture formatting happens here.
    ''' </summary>
    Private importeTotalField As String

    ''' <summary>
    ''' While this is Nothing, no EntidadSucedida element appears in the serialized record.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property

    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class
End Namespace
