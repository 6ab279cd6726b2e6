' Declares three XmlSerializer data classes for query-response records: a payment record, a
' travel-agency record with its own status, and RespuestaCobrosMetalicoType, which holds the
' counterpart, total amount and succeeded entity. The travel-agency record nests
' RespuestaCobrosMetalicoType under DatosAgenciasViajes, and the cash-collection record nests the
' same class under DatosCobroMetalico, so both element shapes come from one class. Every property
' is an unchecked get/set over a private field, and members left Nothing are omitted when written.
Option Explicit On
Option Strict On

Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.bizkaia

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaPagosType

        Inherits Object

        ''' <summary>
        ''' Payment record from a query response. It uses the same DatosPagoCobroType as collection
        ''' records; only the element name DatosPago differs.
        ''' </summary>
        Private datosPagoField As DatosPagoCobroType

        ''' <summary>
        ''' Declared after DatosPago, so a payment record is written as DatosPago then
        ''' DatosPresentacion.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

#Region " Propiedades Públicas "

        Public Property DatosPago() As DatosPagoCobroType
            Get
                Return Me.datosPagoField
            End Get
            Set(ByVal value As DatosPagoCobroType)
                Me.datosPagoField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

#End Region
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType

        Inherits Object

        ''' <summary>
        ''' Travel-agency record. Its data uses RespuestaCobrosMetalicoType, the same class as
        ''' cash-collection records, so a change to that class changes both records.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        ''' <summary>
        ''' Same three-member layout as the cash-collection record; only the element names
        ''' DatosAgenciasViajes and EstadoAgenciasViajes differ.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' Typed as EstadoFactura2Type, the same status class the cash-collection record uses, so
        ''' one status type serves both records.
        ''' </summary>
        Private estadoAgenciasViajesField As EstadoFactura2Type

        ''' <summary>
        ''' Assigning the same RespuestaCobrosMetalicoType instance here and to a cash-collection
        ''' record makes both refer to one object, so a change made through either shows in both.
        ''' </summary>
        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Returned as deserialized; nothing here ties the status to the data in
        ''' DatosAgenciasViajes.
        ''' </summary>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RespuestaCobrosMetalicoType

        Inherits Object

        ''' <summary>
        ''' Counterpart, total amount and succeeded entity shared by cash-collection and
        ''' travel-agency records. ImporteTotal is text and is read and written exactly as it
        ''' appears, with no number or culture conversion.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' A value such as 1500.00 stays exactly that string; code that needs a number must parse
        ''' it and choose the culture, since 1500,00 would be kept just as faithfully.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Typed as the name-and-NIF class, so a succeeded entity carries only NombreRazon and NIF,
        ''' and those child elements are in the SuministroInformacion namespace rather than this
        ''' class's one.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = Value
            End Set
        End Property
        ''' <summary>
        ''' A Nothing value leaves the EntidadSucedida element out of the output.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = Value
            End Set
        End Property
    End Class


End Namespace
