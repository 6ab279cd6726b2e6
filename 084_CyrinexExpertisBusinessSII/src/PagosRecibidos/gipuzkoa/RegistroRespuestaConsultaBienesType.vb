' Defines RegistroRespuestaConsultaBienesType and the BienDeInversionType it holds. The record
' combines an IDFacturaComunitariaType identifier, BienDeInversionType data, a
' DatosPresentacion2Type and an EstadoFactura2Type status. BienDeInversionType sits in a different
' XML namespace from the record: the DatosBienInversion element takes the record's namespace,
' while its children take the other one. Every member is a plain get/set over a private field, and
' XmlSerializer writes the members in declaration order, leaving out any that are Nothing.
Option Compare Text
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.gipuzkoa
    '''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
 System.SerializableAttribute(), _
 System.Diagnostics.DebuggerStepThroughAttribute(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")> _
Public Class BienDeInversionType

    ''' <summary>
    ''' Eight string members, none of them parsed. A figure such as ProrrataAnualDefinitiva "80" is
    ''' stored and written as the text "80", with no numeric conversion or range check.
    ''' </summary>
    Private identificacionBienField As String

    Private fechaInicioUtilizacionField As String

    Private prorrataAnualDefinitivaField As String

    Private regularizacionAnualDeduccionField As String

    Private identificacionEntregaField As String

    Private regularizacionDeduccionEfectuadaField As String

    Private refExternaField As String

    Private numRegistroAcuerdoFacturacionField As String

    ''' <summary>
    ''' EntidadSucedida is the only member here that is not a string, and Nothing omits its element.
    ''' OperacionIntracomunitariaType and RespuestaCobrosMetalicoType use the same
    ''' PersonaFisicaJuridicaUnicaESType, so a change to that class reaches all three.
    ''' </summary>
    Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

    '''<remarks/>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set(ByVal value As String)
            Me.identificacionBienField = value
        End Set
    End Property

    '''<remarks/>
    Public Property FechaInicioUtilizacion() As String
        Get
            Return Me.fechaInicioUtilizacionField
        End Get
        Set(ByVal value As String)
            Me.fechaInicioUtilizacionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property ProrrataAnualDefinitiva() As String
        Get
            Return Me.prorrataAnualDefinitivaField
        End Get
        Set(ByVal value As String)
            Me.prorrataAnualDefinitivaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularizacionAnualDeduccion() As String
        Get
            Return Me.regularizacionAnualDeduccionField
        End Get
        Set(ByVal value As String)
            Me.regularizacionAnualDeduccionField = value
        End Set
    End Property

    '''<remarks/>
    Public Property IdentificacionEntrega() As String
        Get
            Return Me.identificacionEntregaField
        End Get
        Set(ByVal value As String)
            Me.identificacionEntregaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RegularizacionDeduccionEfectuada() As String
        Get
            Return Me.regularizacionDeduccionEfectuadaField
        End Get
        Set(ByVal value As String)
            Me.regularizacionDeduccionEfectuadaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set(ByVal value As String)
            Me.refExternaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property NumRegistroAcuerdoFacturacion() As String
        Get
            Return Me.numRegistroAcuerdoFacturacionField
        End Get
        Set(ByVal value As String)
            Me.numRegistroAcuerdoFacturacionField = value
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
Public Class RegistroRespuestaConsultaBienesType

    ''' <summary>
    ''' Uses IDFacturaComunitariaType, not IDFacturaRecibidaType, so the issuer here can carry
    ''' NombreRazon alongside the NIF or IDOtro choice.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    Private datosBienInversionField As BienDeInversionType

    Private datosPresentacionField As DatosPresentacion2Type

    ''' <summary>
    ''' The status is an EstadoFactura2Type, which is shared with the DetOperIntracomunitarias,
    ''' AgenciasViajes and CobrosMetalico records.
    ''' </summary>
    Private estadoFacturaField As EstadoFactura2Type

    '''<remarks/>
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set(ByVal value As IDFacturaComunitariaType)
            Me.iDFacturaField = value
        End Set
    End Property

    '''<remarks/>
    Public Property DatosBienInversion() As BienDeInversionType
        Get
            Return Me.datosBienInversionField
        End Get
        Set(ByVal value As BienDeInversionType)
            Me.datosBienInversionField = value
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
    Public Property EstadoFactura() As EstadoFactura2Type
        Get
            Return Me.estadoFacturaField
        End Get
        Set(ByVal value As EstadoFactura2Type)
            Me.estadoFacturaField = value
        End Set
    End Property
End Class

End Namespace
