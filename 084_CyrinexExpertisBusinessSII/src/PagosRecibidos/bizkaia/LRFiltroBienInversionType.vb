' Holds the criteria of a ConsultaLR query that filters by invoice ID, submission-date range,
' modified-invoice flag and an asset identification string, plus a pagination key of its own type.
' The caller fills the properties and hands the object to XmlSerializer, which writes an element
' in the ConsultaLR.xsd namespace. The PeriodoLiquidacion member inherited from RegistroSii is
' written in the same element. Every property is a plain field accessor with no checks.
Imports System.Xml.Serialization

Namespace PagosRecibidos.bizkaia
    ''' <summary>
    ''' Because this RegistroSii subclass appears in RegistroSii's XmlInclude list, XmlSerializer
    ''' accepts it where a RegistroSii is declared and marks it with xsi:type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' XmlSerializer writes FacturaModificada only while this flag is True, so assigning
        ''' FacturaModificada alone leaves that element out of the output.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Raw text with no trimming or length check. Nothing makes XmlSerializer omit the
        ''' IdentificacionBien element.
        ''' </summary>
        Private identificacionBienField As String

        Private clavePaginacionField As ClavePaginacionBienType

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

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag out of the XML. The serializer still finds it by the Specified
        ''' name suffix and sets it True when it reads a FacturaModificada element.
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

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class
End Namespace
