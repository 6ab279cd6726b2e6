' Holds the filter for a query of issued invoices as a plain data class that XmlSerializer reads
' and writes as XML in the ConsultaLR.xsd namespace. Each public property only reads or writes its
' private field, with no checks. Whatever a caller assigns, including an empty filter, therefore
' reaches the serializer unchanged. Two optional elements, FacturaModificada and EstadoCuadre,
' each have a Boolean flag, and the serializer checks the flag rather than the value to decide
' whether to write the element. When XML is read, the serializer fills the same fields and flags.
#Region "Imports"
Imports System
Imports System.Xml.Serialization
#End Region

Namespace BienesInversion.gipuzkoa

#Region "Consulta"
    ''' <summary>
    ''' Query filter for issued invoices. It differs from LRFiltroRecibidasType in three ways.
    ''' IDFactura is IDFacturaConsulta2Type, which has no issuer block. A Contraparte filter comes
    ''' before FechaPresentacion. ClavePaginacion is IDFacturaExpedidaBCType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
        System.SerializableAttribute(), _
        System.Diagnostics.DebuggerStepThroughAttribute(), _
        System.ComponentModel.DesignerCategoryAttribute("code"), _
        System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta2Type

        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Same range type as FechaPresentacion, with the same child elements.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Like every Boolean field, this starts False, so a new filter leaves FacturaModificada
        ''' out of the XML until the flag is set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' This starts False, so EstadoCuadre is left out of a new filter's XML by default.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' No Specified flag goes with this field, unlike the two above, so the serializer decides
        ''' on ClavePaginacion from its value alone.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' XmlSerializer writes the element properties in the order reflection returns them, which
        ''' in practice follows their order here. Moving a property can therefore change the element
        ''' order that the schema expects.
        ''' </summary>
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
                ' This setter does not touch FacturaModificadaSpecified. A caller who wants the
                ' element written must set both.
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' FacturaModificada is sent only while this flag is True, whatever FacturaModificada
        ''' holds. Reading XML sets the flag when the element appears.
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
                ' This setter also leaves EstadoCuadreSpecified unchanged, so assigning a value
                ' without setting the flag sends nothing.
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' The same rule applies to EstadoCuadre: it is omitted unless this flag is True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' Set this to False to drop EstadoCuadre from the output again without clearing
                ' the stored value.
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

#End Region

End Namespace
