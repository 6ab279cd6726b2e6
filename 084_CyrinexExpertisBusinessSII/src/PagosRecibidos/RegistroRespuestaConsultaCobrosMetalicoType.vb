' Holds one cash-collection record from a query response, with the same shape as the travel-agency
' record. XmlSerializer creates it and sets each public property from the child element of the
' same name in the response schema's namespace. The getters and setters only pass values through
' their private fields, so nothing here converts or checks values. Code that reads the response
' goes from this record into the shared data type, the presentation details and the status.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione" & _
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Partial Public Class RegistroRespuestaConsultaCobrosMetalicoType

        ''' <summary>
        ''' One cash-collection record. Its data element shares RespuestaCobrosMetalicoType with
        ''' travel-agency records; only the element names differ.
        ''' </summary>
        Private datosCobroMetalicoField As RespuestaCobrosMetalicoType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoCobroMetalicoField As EstadoFactura2Type

        Public Property DatosCobroMetalico() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosCobroMetalicoField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                ' The setter stores whatever it is given, including Nothing, without validation.
                Me.datosCobroMetalicoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' If the element is missing, this property stays Nothing, so check it before reading its
        ''' fields.
        ''' </summary>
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
