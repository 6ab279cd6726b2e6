' Holds a RegistroSii record keyed by an IDFactura of type IDFacturaComunitariaType, the same type
' LROperacionIntracomunitariaType uses for its IDFactura, plus a free-text RefExterna, for
' XmlSerializer in the namespace set on the class.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrBajaOperacionIntracomunitariaType</para>
'''</summary>
<GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")>  _
Partial Public Class LRBajaOperacionIntracomunitariaType
    Inherits RegistroSii
    
    ''' <summary>
    ''' Shares its type with the ClavePaginacion of LRFiltroDetOperIntracomunitariasType, so a value
    ''' held here can be assigned there directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Copied verbatim into the output; left as Nothing, the RefExterna element is not written.
    ''' </summary>
    Private refExternaField As String
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
End Class
End Namespace
