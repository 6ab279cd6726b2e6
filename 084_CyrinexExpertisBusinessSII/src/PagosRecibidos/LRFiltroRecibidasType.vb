' Query filter with the same layout as LRFiltroEmitidasType minus the counterparty. Its identifier
' is IDFacturaConsulta1Type, shared with LRFiltroBienInversionType, and its paging key is
' IDFacturaRecibidaNombreBCType. References left Nothing are not written. FacturaModificada and
' EstadoCuadre each go out only while their Specified flag is True, which XmlSerializer also sets
' on reading.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType

        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only when FacturaModificadaSpecified is True. For example, setting
        ''' FacturaModificada while the flag remains False leaves the element out entirely.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Same gating as FacturaModificada, through EstadoCuadreSpecified. After reading, a False
        ''' flag means the source XML had no EstadoCuadre element.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Typed IDFacturaRecibidaNombreBCType, the same type as IDFactura in
        ''' RespuestaConsultaFacturaPagosType and LRBajaRecibidasType, so an identifier taken from
        ''' one of those objects can be assigned here without conversion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        Public Property IDFactura() As IDFacturaConsulta1Type

            Get

                Return Me.iDFacturaField

            End Get

            Set(ByVal value As IDFacturaConsulta1Type)

                Me.iDFacturaField = value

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


        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML; XmlSerializer matches it to EstadoCuadre by
        ''' its name.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean

            Get

                Return Me.estadoCuadreFieldSpecified

            End Get

            Set(ByVal value As Boolean)

                Me.estadoCuadreFieldSpecified = value

            End Set

        End Property


        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType

            Get

                Return Me.clavePaginacionField

            End Get

            Set(ByVal value As IDFacturaRecibidaNombreBCType)

                Me.clavePaginacionField = value

            End Set

        End Property


    End Class
End Namespace
