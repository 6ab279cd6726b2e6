' Holds one travel-agency record from a query response, as a plain data holder that XmlSerializer
' fills and reads through its three public properties. Each property passes straight through to a
' private field with no checks, so deserializing only assigns the parsed child elements, and any
' element that is absent leaves its property Nothing. The XmlType namespace ties the type to the
' query-response schema, and Partial lets other declarations add members to the same class.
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
    Partial Public Class RegistroRespuestaConsultaAgenciasViajesType

        ''' <summary>
        ''' Travel-agency records reuse RespuestaCobrosMetalicoType, the same shape used for cash
        ''' collections. Changing that class changes both record kinds.
        ''' </summary>
        Private datosAgenciasViajesField As RespuestaCobrosMetalicoType

        ''' <summary>
        ''' XmlSerializer ignores private fields, so only the public properties below are read or
        ''' written.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoAgenciasViajesField As EstadoFactura2Type

        Public Property DatosAgenciasViajes() As RespuestaCobrosMetalicoType
            Get
                Return Me.datosAgenciasViajesField
            End Get
            Set(ByVal value As RespuestaCobrosMetalicoType)
                Me.datosAgenciasViajesField = value
            End Set
        End Property

        ''' <summary>
        ''' With no XmlElement attribute, the serializer uses the property name as the element name,
        ''' so renaming this property changes the XML it expects.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The status is EstadoFactura2Type. Unlike received-invoice records, this record has no
        ''' DatosDescuadreContraparte member.
        ''' </summary>
        Public Property EstadoAgenciasViajes() As EstadoFactura2Type
            Get
                Return Me.estadoAgenciasViajesField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoAgenciasViajesField = value
            End Set
        End Property
    End Class

End Namespace
