' Declares a base class whose only member is a Cabecera header, and registers a long list of
' derived types with XmlSerializer through XmlInclude. Because of that list, a root object or
' member declared as ConsultaInformacion can hold any listed subtype. The serializer marks such an
' instance with an xsi:type attribute naming the subtype, and uses that attribute to rebuild the
' matching class when reading.
Option Compare Text

Imports System.Xml.Serialization


Namespace InmueblesAdicionales.gipuzkoa
    ''' <summary>
    ''' A new class derived from ConsultaInformacion needs its own XmlInclude here. If an
    ''' unregistered subtype is placed where ConsultaInformacion is declared, XmlSerializer throws
    ''' InvalidOperationException during serialization, because the type was not known ahead of
    ''' time.
    ''' </summary>
    <System.Serializable()> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType))> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType))> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' Every subclass inherits this header. XmlSerializer writes base-class members before a
        ''' subclass's own members, so Cabecera comes first in each serialized derived object, ahead
        ''' of elements such as IDFactura or the result records.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

End Namespace
