' Defines EstadoFactura2Type, the status block several record classes share, and two records built
' the same way. RegistroRespuestaConsultaAgenciasViajesType and
' RegistroRespuestaConsultaCobrosMetalicoType each hold a RespuestaCobrosMetalicoType payload, a
' DatosPresentacion2Type and an EstadoFactura2Type status, differing only in element names.
' Because both reuse RespuestaCobrosMetalicoType, a member added to it appears in both. Neither
' record has an IDFactura member, unlike the Bienes, DetOperIntracomunitarias and Recibidas
' records.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
    '''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class EstadoFactura2Type

    ''' <summary>
    ''' Held as a string, so no time zone or format conversion happens; the timestamp is written
    ''' exactly as assigned.
    ''' </summary>
    Private timestampUltimaModificacionField As String

    Private estadoRegistroField As EstadoRegistroSIIType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    '''<remarks/>
    Public Property TimestampUltimaModificacion() As String
        Get
            Return Me.timestampUltimaModificacionField
        End Get
        Set(ByVal value As String)
            Me.timestampUltimaModificacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set(ByVal value As EstadoRegistroSIIType)
            Me.estadoRegistroField = value
        End Set
    End Property

    '''<remarks/>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
        Get
            ' DataType integer maps the element to an XML integer while the value stays a String,
            ' so a code of any number of digits fits without overflow. The setter does no checking
            ' of its own.
            Return Me.codigoErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.codigoErrorRegistroField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set(ByVal value As String)
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaAgenciasViajesType

    ''' <summary>
    ''' The status member is named EstadoAgenciasViajes rather than EstadoFactura, so code that
    ''' reads status from several record kinds has to use each class's own property name.
    ''' </summary>
    Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoAgenciasViajesField As EstadoFactura2Type

    '''<remarks/>
    Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
        Get
            Return Me.datosAgenciasViajesField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
            Me.datosAgenciasViajesField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoAgenciasViajes() As EstadoFactura2Type
        Get
            Return Me.estadoAgenciasViajesField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoAgenciasViajesField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RespuestaCobrosMetalicoType

    ''' <summary>
    ''' Shared payload of the AgenciasViajes and CobrosMetalico records. ImporteTotal is a string,
    ''' so "1500.00" is kept and written as that exact text, with no rounding or reformatting.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    Private importeTotalField As String

    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    '''<remarks/>
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaType)
            Me.contraparteField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ImporteTotal() As String
        Get
            Return Me.importeTotalField
        End Get
        Set(ByVal value As String)
            Me.importeTotalField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.entidadSucedidaField
        End Get
        Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
            Me.entidadSucedidaField = value
        End Set
    End Property
End Class

'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")> _
Public Class RegistroRespuestaConsultaCobrosMetalicoType

    ''' <summary>
    ''' Same three-member shape as RegistroRespuestaConsultaAgenciasViajesType; only the payload and
    ''' status element names differ.
    ''' </summary>
    Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

    Private datosPresentacionField As DatosPresentacion2Type

    Private estadoCobroMetalicoField As EstadoFactura2Type

    '''<remarks/>
    Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
        Get
            Return Me.datosCobroMetalicoField
        End Get
        Set(ByVal value As RespuestaCobrosMetalicoType)
            Me.datosCobroMetalicoField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosPresentacion() As DatosPresentacion2Type
        Get
            Return Me.datosPresentacionField
        End Get
        Set(ByVal value As DatosPresentacion2Type)
            Me.datosPresentacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property EstadoCobroMetalico() As EstadoFactura2Type
        Get
            Return Me.estadoCobroMetalicoField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoCobroMetalicoField = value
        End Set
    End Property
End Class

End Namespace
