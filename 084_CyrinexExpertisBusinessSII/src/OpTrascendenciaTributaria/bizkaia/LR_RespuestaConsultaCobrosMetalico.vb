' Declares two data classes that XmlSerializer maps to SII XML: a name-and-NIF identity and a
' cash-collection query-response record holding collection data, submission data and a status.
' Each property is a plain get/set over one private field with no checks, so whatever the
' serializer or a caller assigns is kept as is. With no XmlElement attributes, element names come
' from the property names, and the serializer writes them in declaration order.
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
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType

        Inherits Object

        ''' <summary>
        ''' Identity limited to a name and a NIF, with no IDOtro choice, unlike
        ''' PersonaFisicaJuridicaType.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' NIF is held as text, so the serializer keeps leading zeros and letters as they are and
        ''' does no format check on it.
        ''' </summary>
        Private nIFField As String

#Region " Propiedades Públicas "

        ''' <summary>
        ''' Declared before NIF, so on output the NombreRazon element comes first; a Nothing value
        ''' leaves the element out.
        ''' </summary>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal Value As String)
                Me.nombreRazonField = Value
            End Set
        End Property

        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal Value As String)
                Me.nIFField = Value
            End Set
        End Property

#End Region

    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType

        Inherits Object

        ''' <summary>
        ''' Cash-collection record from a query response, with its own status element
        ''' EstadoCobroMetalico of the shared EstadoFactura2Type. Members absent from the response
        ''' stay Nothing.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        ''' <summary>
        ''' The record is written in the order DatosCobroMetalico, DatosPresentacion,
        ''' EstadoCobroMetalico; moving a declaration changes that order.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

#Region " Propiedades Públicas "

        ''' <summary>
        ''' The getter does not create an instance, so this is Nothing until assigned or read from
        ''' the response, and callers must check it before reading nested members such as
        ''' ImporteTotal.
        ''' </summary>
        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal Value As RespuestaCobrosMetalicoType)
                Me.datosCobroMetalicoField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal Value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' Holds the status as returned; the class neither computes it nor checks it against the
        ''' collection data.
        ''' </summary>
        Public Property EstadoCobroMetalico() As EstadoFactura2Type
            Get
                Return Me.estadoCobroMetalicoField
            End Get
            Set(ByVal Value As EstadoFactura2Type)
                Me.estadoCobroMetalicoField = Value
            End Set
        End Property

#End Region
    End Class

End Namespace
