' Holds a RegistroSii record for XmlSerializer made of an IDFactura, a Contraparte and an
' OperacionIntracomunitaria, in the namespace named on the class. Its IDFactura type,
' IDFacturaComunitariaType, is the one LRBajaOperacionIntracomunitariaType carries, so the same
' identifier object can populate both records.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrOperacionIntracomunitariaType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LROperacionIntracomunitariaType
    Inherits RegistroSii
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Nothing until set, and while it is Nothing the Contraparte element is omitted.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' While this is Nothing, no OperacionIntracomunitaria element is written; nothing here
    ''' requires it to be set before serializing.
    ''' </summary>
    Private operacionIntracomunitariaField As OperacionIntracomunitariaType
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
            Me.contraparteField = value
        End Set
    End Property
    
    Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
        Get
            Return Me.operacionIntracomunitariaField
        End Get
        Set
            Me.operacionIntracomunitariaField = value
        End Set
    End Property
End Class
End Namespace
