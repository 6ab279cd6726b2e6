' Holds one RegistroSii record made of an IDFactura of type IDFacturaComunitariaType and two
' free-text fields, IdentificacionBien and RefExterna, for XmlSerializer to write into the
' namespace given by the class's XmlType attribute. The properties only store and return values
' with no checks, so the caller must keep IdentificacionBien consistent with the invoice.
Option Compare Text

Imports System.CodeDom.Compiler

Namespace BienesInversion
'''<summary>
'''<para>Clase generada por el sistema para tipificar.</para>
'''<para>lrBajaBienesInversionType</para>
'''</summary>
<System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThrough(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Partial Public Class LRBajaBienesInversionType
    Inherits RegistroSii

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Written verbatim as an element when set; left as Nothing, the element is omitted.
    ''' </summary>
    Private identificacionBienField As String

    Private refExternaField As String

    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property
End Class
End Namespace
