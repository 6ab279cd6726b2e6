' Carries the criteria of a ConsultaLR query filtered by invoice ID, submission-date range and
' modified-invoice flag. Unlike the sibling filters, its pagination key reuses the named
' IDFacturaComunitariaType instead of a nested anonymous class. The caller fills the properties
' and passes the object to XmlSerializer. The inherited PeriodoLiquidacion travels in the same
' element. The class is registered on RegistroSii through XmlInclude, so it can stand in for the
' base type.
Imports System.Xml.Serialization
Imports System.ComponentModel

Namespace PagosRecibidos.bizkaia
    ''' <summary>
    ''' Clase de espera para almacenar, por separado, los datos del registro de consulta y la clave de paginación
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     DesignerCategoryAttribute("code"), _
     XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' XmlSerializer emits FacturaModificada only while this is True. The property exposing it
        ''' carries XmlIgnore, so the flag is never written as an element of its own.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' The XML shape of the pagination key is whatever IDFacturaComunitariaType defines;
        ''' nothing about it is declared in this class.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType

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

        <XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.clavePaginacionField = value
            End Set
        End Property

    End Class
End Namespace
