' Two record classes that inherit RegistroSii and only carry values for XmlSerializer, both mapped
' to the schema namespace named in their XmlType attribute. LRBajaAgenciasViajesType holds just a
' Contraparte. LRAgenciasViajesType repeats that Contraparte and adds ImporteTotal and
' EntidadSucedida, so the first class's elements are a subset of the second's. Nothing here
' validates, computes or needs calls in a set order: a caller sets the properties and the
' serializer writes them, leaving out any reference-typed property left as Nothing.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrBajaAgenciaViajesType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRBajaAgenciasViajesType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Stays Nothing until Contraparte is set, and while it is Nothing the serializer writes no
    ''' Contraparte element for this record.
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
'''<para>lrAgenciaViajesType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRAgenciasViajesType
    Inherits RegistroSii
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' The amount is held as text, so the serializer writes exactly the characters assigned, and
    ''' formatting such as the decimal separator is up to the caller.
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
