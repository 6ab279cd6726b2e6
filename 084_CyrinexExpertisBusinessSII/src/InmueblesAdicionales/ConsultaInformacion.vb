' Acts as the shared base of the query requests and responses, holding nothing but the Cabecera
' header. The XmlInclude list registers each listed derived type with XmlSerializer. A serializer
' created for this class, or a member declared as this class, can then read and write any of them,
' marking the concrete type with xsi:type. A new derived type must be added there too, or
' serializing it through a base-typed reference throws InvalidOperationException. Dropping an
' entry also breaks reading: XML whose xsi:type names that type is no longer accepted.
Option Compare Text
Option Strict On
Option Explicit On

Namespace InmueblesAdicionales

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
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
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasEmitidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaLRFacturasType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaInmueblesType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType))> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' RespuestaConsultaFacturaPagosType inherits this field, and RespuestaConsultaPagosType
        ''' inherits it through that class. XmlSerializer writes base-class members first, so
        ''' Cabecera precedes their own elements. Nothing here creates the header: a caller must
        ''' assign one, and if it stays Nothing the element is left out of the output.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        '''<remarks/>
        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = Value
            End Set
        End Property
    End Class

End Namespace
