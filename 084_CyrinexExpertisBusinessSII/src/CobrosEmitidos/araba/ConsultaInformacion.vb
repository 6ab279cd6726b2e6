' Base for query and query-response messages; it carries only the shared Cabecera header. The
' XmlInclude list registers subtypes with XmlSerializer, so a reference declared as
' ConsultaInformacion can hold any listed type and is written with an xsi:type naming it. A
' derived type missing from such a list is rejected by the serializer as not expected.
' RespuestaConsultaFacturaCobrosType, RespuestaConsultaFacturaPagosType and
' RespuestaConsultaInmueblesType inherit directly from it, and their subtypes inherit through
' them, so each of those messages starts with the header.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Imports System.Xml.Serialization
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.DataLayer
Imports System.Xml
Imports System.Xml.Schema
Imports Cyrinex.Expertis.Engine

Namespace CobrosEmitidos.araba

    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType)),
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType)),
     System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType)),
     System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType)),
     System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType)),
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType))>
    Public Class ConsultaInformacion

        ''' <summary>
        ''' The only state of the base class. Subclasses add their fields after it, and
        ''' XmlSerializer writes base members before derived ones, so Cabecera comes first in every
        ''' derived message.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

#Region " Constructores "
        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor to create instances when it
        ''' deserializes; the constructor leaves Cabecera as Nothing.
        ''' </summary>
        Public Sub New()
        End Sub
#End Region

        ''' <remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                ' Returns exactly the object that was assigned, with no validation, so later
                ' changes a caller makes to that header show up in what is serialized.
                Return Me.cabeceraField
            End Get
            Set(value As CabeceraConsultaSii)
                Me.cabeceraField = value
            End Set
        End Property

    End Class
End Namespace
