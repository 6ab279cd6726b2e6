' Models a capital-goods cancellation as three plain properties, which the XML serializer writes
' in declaration order as the IDFactura, IdentificacionBien and RefExterna elements in the
' namespace set on the class. None of the accessors validate or transform values. The caller fills
' the object, and the serializer copies each field out as it stands.
Option Compare Text
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Business.SII.FacturasEmitidas
Namespace FacturasEmitidas
    ''' <summary>
    ''' Cancellation of a capital-goods record. Unlike LRBajaOperacionIntracomunitariaType, it adds
    ''' IdentificacionBien to the IDFacturaComunitariaType key, the same good field that
    ''' ClavePaginacionBienType carries.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        Private identificacionBienField As String

        Private refExternaField As String

        ''' <summary>
        ''' A Nothing key leaves the IDFactura element out of the output rather than writing an
        ''' empty one.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written unchanged. The serializer neither trims nor compares it.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional caller reference written last; when it is Nothing, the serializer omits the
        ''' RefExterna element.
        ''' </summary>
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
