' Query filter in the ConsultaLR namespace, inheriting RegistroSii. It carries an identifier, a
' counterparty, FechaPresentacion and FechaCuadre ranges, FacturaModificada, EstadoCuadre and a
' pagination key. Reference criteria are written only when they are not Nothing. FacturaModificada
' and EstadoCuadre follow the XmlSerializer Specified convention and are written only when their
' flag is True. ClavePaginacion has the same type as IDFactura in
' RespuestaConsultaFacturaCobrosType, so the two are assignment-compatible.
Option Compare Text

Imports Cyrinex.Expertis.Business.SII.SuministroInformacion

Namespace CobrosEmitidos.araba

    ''' <remarks/>
    <System.Serializable(),
     System.CodeDom.Compiler.GeneratedCode("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlType([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd"),
     System.ComponentModel.DesignerCategory("code"),
     System.Diagnostics.DebuggerStepThrough()>
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Shares RangoFechaPresentacionType with FechaPresentacion, but the two are independent
        ''' objects, and nothing checks that the ranges agree.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Never serialized itself. XmlSerializer reads this flag to decide whether to write
        ''' FacturaModificada, and sets it to True when that element is present during
        ''' deserialization. Leaving it False drops the criterion even if FacturaModificada was
        ''' assigned.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Same rule for EstadoCuadre: if EstadoCuadre is set but this flag stays False, the filter
        ''' goes out without that criterion.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' A reference type, so it needs no Specified flag; Nothing omits the element.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

#Region " Constructores "

        Public Sub New()
        End Sub

#End Region

        ''' <remarks/>
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As ContraparteConsultaType)
                Me.contraparteField = value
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
                ' XmlIgnore keeps this flag out of the XML. The serializer links it to
                ' FacturaModificada only through the naming convention, so renaming either
                ' property makes the serializer ignore the flag and always write the value.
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
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

End Namespace
