' Models one OperacionesSeguros record of a RespuestaConsultaLR response for XmlSerializer. Unlike
' the other response records here it has no IDFactura; it holds only the
' RespuestaOperacionesSegurosType data, the DatosPresentacion2Type data and a state.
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
    Partial Public Class RegistroRespuestaConsultaOperacionesSegurosType

        ''' <summary>
        ''' Declaration order is the element order: DatosOperacionesSeguros first, then
        ''' DatosPresentacion, then the state.
        ''' </summary>
        Private datosOperacionesSegurosField As RespuestaOperacionesSegurosType

        Private datosPresentacionField As DatosPresentacion2Type

        Private estadoOperacionesSegurosField As EstadoFactura2Type

        Public Property DatosOperacionesSeguros() As RespuestaOperacionesSegurosType
            Get
                Return Me.datosOperacionesSegurosField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosType)
                Me.datosOperacionesSegurosField = value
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
        ''' The state reuses EstadoFactura2Type but is named EstadoOperacionesSeguros, so the
        ''' serializer reads and writes an element with that name; renaming the property changes the
        ''' element it expects.
        ''' </summary>
        Public Property EstadoOperacionesSeguros() As EstadoFactura2Type
            Get
                Return Me.estadoOperacionesSegurosField
            End Get
            Set(ByVal value As EstadoFactura2Type)
                Me.estadoOperacionesSegurosField = value
            End Set
        End Property
    End Class

End Namespace
