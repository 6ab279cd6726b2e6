' Extends RespuestaConsultaFacturaPagosType with the array of returned records and a numeric
' paging key. The serialized order is the header, then the parent's three elements, then the
' records, then ClavePaginacion if its Specified flag is True. The array is held by reference, not
' copied.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaPagosType

        Inherits RespuestaConsultaFacturaPagosType

        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' ClavePaginacion is a Double that defaults to 0. It is written only when
        ''' ClavePaginacionSpecified is True, so a key of zero and a missing key are told apart only
        ''' by that flag.
        ''' </summary>
        Private clavePaginacionField As Double

        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' Naming an XmlElement on an array makes each item a repeated sibling element with no
        ''' wrapper. For example, three items produce three RegistroRespuestaConsultaPagos elements
        ''' in a row, and a Nothing array produces none.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()

            Get

                Return Me.registroRespuestaConsultaPagosField

            End Get

            Set(ByVal value As RegistroRespuestaConsultaPagosType())

                Me.registroRespuestaConsultaPagosField = value

            End Set

        End Property


        Public Property ClavePaginacion() As Double

            Get

                Return Me.clavePaginacionField

            End Get

            Set(ByVal value As Double)

                Me.clavePaginacionField = value

            End Set

        End Property


        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; XmlSerializer links it to ClavePaginacion by
        ''' name and sets it to True when the element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean

            Get

                Return Me.clavePaginacionFieldSpecified

            End Get

            Set(ByVal value As Boolean)

                Me.clavePaginacionFieldSpecified = value

            End Set

        End Property

    End Class
End Namespace
