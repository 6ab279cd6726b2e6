' Adds the response variant RespuestaLRBajaBienesInversionType and its line record to the same
' namespace. It relies on RespuestaComunBajaType from BienesInversion.vb for CSV,
' DatosPresentacion, Cabecera and EstadoEnvio. The base class already lists this type in its
' XmlInclude attributes, so a serializer created for the base type returns it when the xsi:type
' names it. Each line result carries a PeriodoLiquidacion, the IDFactura, IdentificacionBien and
' the usual state, error and CSV fields.
Option Compare Text

Imports System
Imports System.Xml
Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa

#Region "RespuestaLRBajaBienesInversiones"
''' <summary>
''' RespuestaLinea is mapped like the other derived responses: one flattened RespuestaLinea element
''' per RespuestaBienBajaType item, written after the base members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaBienesInversionType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaBienBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaBienBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Line result that starts with PeriodoLiquidacion and adds IdentificacionBien after IDFactura,
''' beyond the members it shares with RespuestaComunitariaBajaType. XmlSerializer writes them in
''' this declared order.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaBienBajaType
    
    Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Same IDFacturaComunitariaType as RespuestaComunitariaBajaType, so identifiers from either
    ''' record can be handled by the same code.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    Private identificacionBienField As String
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Plain String with no checks; it stays Nothing when the element is absent.
    ''' </summary>
    Public Property IdentificacionBien() As String
        Get
            Return Me.identificacionBienField
        End Get
        Set
            Me.identificacionBienField = value
        End Set
    End Property
    
    Public Property RefExterna() As String
        Get
            Return Me.refExternaField
        End Get
        Set
            Me.refExternaField = value
        End Set
    End Property
    
    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Held as a String although mapped to xs:integer, so compare or parse it explicitly.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set
            Me.codigoErrorRegistroField = value
        End Set
    End Property
    
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
    
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property
    
End Class

''' <summary>
''' AnonymousType True maps this class to an unnamed complex type nested inside PeriodoLiquidacion.
''' It has no XML type name of its own and serializes only as that element's content. Ejercicio is a
''' String and is not range checked.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaBienBajaTypePeriodoLiquidacion
    
    Private ejercicioField As String
    
    Private periodoField As TipoPeriodoType
    
    Public Property Ejercicio() As String
        Get
            Return Me.ejercicioField
        End Get
        Set
            Me.ejercicioField = value
        End Set
    End Property
    
    Public Property Periodo() As TipoPeriodoType
        Get
            Return Me.periodoField
        End Get
        Set
            Me.periodoField = value
        End Set
    End Property
    
End Class
#End Region
End Namespace
