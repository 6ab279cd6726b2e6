' Query filter in the ConsultaLR namespace with the same layout as LRFiltroEmitidasType, minus the
' Contraparte criterion. It uses IDFacturaConsulta1Type as the identifier and
' IDFacturaRecibidaNombreBCType as the pagination key. Reference criteria are omitted while
' Nothing, and FacturaModificada and EstadoCuadre are written only when their Specified flags are
' True. ClavePaginacion shares its type with IDFactura of RespuestaConsultaFacturaPagosType, so
' the two are assignment-compatible.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion
Imports System.Xml.Serialization

Namespace CobrosEmitidos.araba

    ''' <remarks/>
    <System.Serializable(),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018")>
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Starts False, so a new filter sends no FacturaModificada whatever that field holds. Set
        ''' this flag to True alongside the value to filter on it.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Same convention for EstadoCuadre. XmlSerializer sets it to True on deserialization when
        ''' the element was present, so after reading a filter back it distinguishes an absent
        ''' criterion from one present with a default value.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Has no Specified companion; because it is a reference type, its absence is expressed by
        ''' Nothing.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. Its link to FacturaModificada
                ' rests only on the name, so renaming either property makes the serializer ignore
                ' the flag and always write the value.
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnore()>
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class
End Namespace
