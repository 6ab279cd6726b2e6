' Serves as the shared base of query request and response types and carries only the query header.
' Derived types shown here, such as RespuestaConsultaFacturaCobrosType and
' RespuestaConsultaFacturaPagosType, add their own elements after it. XmlSerializer writes
' base-class members before derived ones, so Cabecera leads those documents.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
''' <summary>
''' The XmlInclude list tells XmlSerializer about the subtypes in advance. A serializer built for
''' ConsultaInformacion can then write or read an instance of any listed type, marking it with
''' xsi:type. A subtype left off this list is rejected when serialized through the base type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType))>  _
Public Class ConsultaInformacion
    
    ''' <summary>
    ''' Header inherited by every subtype. CabeceraConsultaSii is a class, so a null value means no
    ''' Cabecera element is written.
    ''' </summary>
    Private cabeceraField As CabeceraConsultaSii
    
    '''<remarks/>
    Public Property Cabecera() As CabeceraConsultaSii
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
End Class
End Namespace
