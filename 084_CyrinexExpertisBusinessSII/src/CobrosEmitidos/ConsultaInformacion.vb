' Defines two XML-serializable classes bound to the SII information-supply schema namespace:
' CabeceraConsultaSii, a header holding a schema version and a holder, and ConsultaInformacion,
' the base class that carries one such header as Cabecera. A caller fills a header, assigns it to
' Cabecera on one of the query or response subtypes registered through XmlInclude, and hands the
' object to XmlSerializer, which writes the header elements first and the subtype's members after
' them. Neither class validates or copies what it stores. The Option lines make text comparisons
' in this file case-insensitive and allow late binding.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System

Namespace CobrosEmitidos

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
     "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        ''' <summary>
        ''' Query header. Types deriving from ConsultaInformacion carry it as Cabecera. Both members
        ''' are reference types, and a member left as Nothing is left out of the XML.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Declared after iDVersionSiiField, so without explicit Order attributes XmlSerializer
        ''' emits IDVersionSii before Titular; swapping these two fields changes the element order
        ''' written inside the header.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IDVersionSii() As VersionSiiType
            Get
                ' Returns the stored reference itself, so changes made through it alter this
                ' header directly.
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                ' Stores the reference as given, with no check; Nothing is accepted and leads the
                ' serializer to skip the IDVersionSii element.
                Me.iDVersionSiiField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                ' Same direct access as IDVersionSii; the returned object is shared with whoever
                ' assigned it.
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                ' Accepts Nothing, which drops Titular from the output; a header with both members
                ' Nothing still serializes, as an empty Cabecera element.
                Me.titularField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaci" & _
     "ones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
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
        ''' Each XmlInclude on this class registers a derived query or response type with the
        ''' serializer. Serializing a subtype that is missing from the list through a
        ''' ConsultaInformacion-typed reference throws InvalidOperationException, so a new derived
        ''' type needs its own entry. Base members are written before derived ones, so Cabecera
        ''' always leads the body of every subtype.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                ' Gives back the header object itself, so one CabeceraConsultaSii assigned to
                ' several queries is shared, and a change to it shows in all of them.
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                ' No validation; setting Nothing makes the serializer omit the Cabecera element,
                ' so the subtype's own members then open the body.
                Me.cabeceraField = value
            End Set
        End Property
    End Class
End Namespace
