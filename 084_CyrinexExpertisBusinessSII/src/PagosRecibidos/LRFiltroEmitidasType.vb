' Query filter in the ConsultaLR namespace that extends RegistroSii with optional criteria: an
' invoice identifier, a counterparty, two date ranges, a modification flag, a matching state and a
' paging key. References left Nothing are omitted. FacturaModificada and EstadoCuadre are each
' gated by a Specified flag, so a filter with no flags set and no references sends only the
' inherited elements.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' FechaPresentacion and FechaCuadre share RangoFechaPresentacionType. If the same range
        ''' object is assigned to both, both elements serialize identical contents, and a later
        ''' change to that object affects both.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' EstadoCuadre is written only when EstadoCuadreSpecified is True. On deserialization
        ''' XmlSerializer sets the flag itself, so a False flag afterwards means the element was
        ''' absent, not that it held the default value.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' ClavePaginacion here is an invoice identifier of IDFacturaExpedidaBCType, not a number;
        ''' compare the Double key in RespuestaConsultaPagosType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaConsulta2Type)

                Me.iDFacturaField = value

            End Set

        End Property


        Public Property Contraparte() As ContraparteConsultaType

            Get

                Return Me.contraparteField

            End Get

            Set(ByVal value As ContraparteConsultaType)

                Me.contraparteField = value

            End Set

        End Property


        Public Property FechaPresentacion() As RangoFechaPresentacionType

            Get

                Return Me.fechaPresentacionField

            End Get

            Set(ByVal value As RangoFechaPresentacionType)

                Me.fechaPresentacionField = value

            End Set

        End Property


        Public Property FechaCuadre() As RangoFechaPresentacionType

            Get

                Return Me.fechaCuadreField

            End Get

            Set(ByVal value As RangoFechaPresentacionType)

                Me.fechaCuadreField = value

            End Set

        End Property


        Public Property FacturaModificada() As FacturaModificadaType

            Get

                Return Me.facturaModificadaField

            End Get

            Set(ByVal value As FacturaModificadaType)

                Me.facturaModificadaField = value

            End Set

        End Property


        ''' <summary>
        ''' Found by name and excluded by XmlIgnore. Setting FacturaModificada alone, even to a
        ''' non-default value, sends no element until this flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean

            Get

                Return Me.facturaModificadaFieldSpecified

            End Get

            Set(ByVal value As Boolean)

                Me.facturaModificadaFieldSpecified = value

            End Set

        End Property


        Public Property EstadoCuadre() As EstadoCuadreType

            Get

                Return Me.estadoCuadreField

            End Get

            Set(ByVal value As EstadoCuadreType)

                Me.estadoCuadreField = value

            End Set

        End Property


        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean

            Get

                Return Me.estadoCuadreFieldSpecified

            End Get

            Set(ByVal value As Boolean)

                Me.estadoCuadreFieldSpecified = value

            End Set

        End Property


        Public Property ClavePaginacion() As IDFacturaExpedidaBCType

            Get

                Return Me.clavePaginacionField

            End Get

            Set(ByVal value As IDFacturaExpedidaBCType)

                Me.clavePaginacionField = value

            End Set

        End Property

    End Class
End Namespace
