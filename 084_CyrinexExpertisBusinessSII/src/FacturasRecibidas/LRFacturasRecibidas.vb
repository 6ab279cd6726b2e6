' Maps a batch of received-invoice records to and from XML through XmlSerializer.
' SuministroLRFacturasRecibidas holds an array of LRFacturasRecibidasType records, and each record
' pairs an IDFacturaRecibidaType identifier with a FacturaRecibidaType body. The identifier names
' its issuer through IDFacturaRecibidaTypeIDEmisorFactura, whose single Item holds either a NIF
' string or an IDOtroType; the serializer picks the element name from the runtime type of that
' value. The classes only hold state. Callers fill the properties, set the Specified flags for
' optional value members, and give the root object to an XmlSerializer, which writes or reads each
' element in the namespace declared on its owning type.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas
    ''' <summary>
    ''' Root element type for a batch. It is marked anonymous, so the schema gives it no type name
    ''' of its own. Members inherited from SuministroInformacion are written before
    ''' RegistroLRFacturasRecibidas, because the serializer emits base-class members ahead of
    ''' derived ones.
    ''' </summary>
    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class SuministroLRFacturasRecibidas
        Inherits SuministroInformacion

        Private registroLRFacturasRecibidasField() As LRFacturasRecibidasType

        ''' <summary>
        ''' There is no array wrapper, so each array entry becomes its own
        ''' RegistroLRFacturasRecibidas element directly under the root. A Nothing array writes no
        ''' records, and reading gathers every such element back into a new array.
        ''' </summary>
        <XmlElement("RegistroLRFacturasRecibidas")>  _
        Public Property RegistroLRFacturasRecibidas() As LRFacturasRecibidasType()
            Get
                Return Me.registroLRFacturasRecibidasField
            End Get
            Set(ByVal value As LRFacturasRecibidasType())
                Me.registroLRFacturasRecibidasField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One invoice record: the RegistroSii base members come first, then IDFactura, then
    ''' FacturaRecibida. The serializer follows the order in which members are declared, so moving
    ''' these properties changes the element order in the output.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This type is declared in the SuministroInformacion namespace, not the one used by its
    ''' containing record. Its child elements are therefore written and matched in that namespace.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IDFacturaRecibidaType

        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' This member is independent of NumSerieFacturaEmisor. Like every reference-typed member
        ''' here, it is left out of the output when Nothing.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        ''' <summary>
        ''' The date is stored and written as a raw string. The caller must supply it already in the
        ''' format the schema expects, because nothing here parses or checks it.
        ''' </summary>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    <Serializable(), XmlType(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        Private itemField As Object

        ''' <summary>
        ''' This works as an XML choice: assigning a String writes a NIF element, and assigning an
        ''' IDOtroType writes an IDOtro element. Any other runtime type makes serialization fail
        ''' with InvalidOperationException. On reading, Item receives whichever of the two elements
        ''' appeared, so test its type before casting.
        ''' </summary>
        <XmlElement("IDOtro", GetType(IDOtroType)), XmlElement("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This type is the IDOtro alternative to the NIF string in
    ''' IDFacturaRecibidaTypeIDEmisorFactura.Item. It carries CodigoPais, IDType and ID.
    ''' </summary>
    <Serializable(), XmlType([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.ComponentModel.DesignerCategoryAttribute("code"), System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class IDOtroType

        Private codigoPaisField As CountryType2

        Private codigoPaisFieldSpecified As Boolean

        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        Private idField As String

        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set(ByVal value As CountryType2)
                Me.codigoPaisField = value
            End Set
        End Property

        ''' <summary>
        ''' While this flag is False, the CodigoPais element is left out whatever CodigoPais holds,
        ''' so setting CodigoPais alone changes nothing in the output. Reading sets the flag True
        ''' only when the element was present, and XmlIgnore keeps the flag itself out of the XML.
        ''' </summary>
        <XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' IDType and ID have no Specified companion, so neither can be suppressed through a flag
        ''' the way CodigoPais can.
        ''' </summary>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaIDTypeType)
                Me.iDTypeField = value
            End Set
        End Property

        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

End Namespace
