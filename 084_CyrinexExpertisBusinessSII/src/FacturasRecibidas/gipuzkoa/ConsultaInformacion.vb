' Shared base for the query requests and the query responses in this namespace. Every subclass
' inherits the single Cabecera header and adds its own filter or result members. The XmlInclude
' list tells XmlSerializer which subclasses it may meet when it works through this base type. When
' the declared type is ConsultaInformacion, the serializer writes the xsi:type attribute and reads
' it back to choose the concrete subclass.
Option Compare Text

Namespace FacturasRecibidas.gipuzkoa
    ''' <summary>
    ''' XmlSerializer knows only the subclasses named here when it handles a
    ''' ConsultaInformacion-typed value. A new subclass left off this list fails with a "type not
    ''' expected" error through such a reference. The list holds indirect subclasses too, such as
    ''' RespuestaConsultaLRFacturasEmitidasType via RespuestaConsultaLRFacturasType, and the order
    ''' of the entries does not matter.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType))> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' This is the header every subclass inherits. XmlSerializer writes base-class members
        ''' before derived ones, so Cabecera precedes each subclass's own elements.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        ''' <summary>
        ''' When Cabecera is left as Nothing, no element is written; the setter accepts any value
        ''' without a check.
        ''' </summary>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraConsultaSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class
End Namespace
