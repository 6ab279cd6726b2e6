' Response class derived from ConsultaInformacion, so its header is serialized first. It adds an
' invoice identifier, a paging indicator and the query result, each as a plain reference written
' in declaration order and omitted when Nothing. RespuestaConsultaPagosType builds on it to add
' the returned records and the paging key.
Option Strict Off
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace PagosRecibidos

    ''' <summary>
    ''' This XmlInclude lets a serializer built for this type accept RespuestaConsultaPagosType in
    ''' its place. ConsultaInformacion repeats the same registration for serializers built on the
    ''' root base.
    ''' </summary>
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaConsultaPagosType)), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaFacturaPagosType

        Inherits ConsultaInformacion

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private indicadorPaginacionField As IndicadorPaginacionType

        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaRecibidaNombreBCType)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property IndicadorPaginacion() As IndicadorPaginacionType

            Get

                Return Me.indicadorPaginacionField

            End Get

            Set(ByVal value As IndicadorPaginacionType)

                Me.indicadorPaginacionField = value

            End Set

        End Property


        Public Property ResultadoConsulta() As ResultadoConsultaType

            Get

                Return Me.resultadoConsultaField

            End Get

            Set(ByVal value As ResultadoConsultaType)

                Me.resultadoConsultaField = value

            End Set

        End Property

    End Class
End Namespace
