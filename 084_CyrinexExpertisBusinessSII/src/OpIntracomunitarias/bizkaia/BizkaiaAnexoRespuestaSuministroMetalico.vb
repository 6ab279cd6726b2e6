' Maps one more response record from the RespuestaSuministro.xsd namespace onto a class for
' XmlSerializer, with the same fields as the travel-agency record: period, counterparty, state,
' error code and text, and CSV. Its settlement period is a nested anonymous class reached through
' PeriodoLiquidacion. Values are only stored and returned, so any checking is left to the schema
' and to the callers that build or read these objects.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia


''' <summary>
''' The namespace must match the reply document exactly, or deserialization finds no matching
''' elements and leaves every property at its default.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoBajaType
    
    Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' No Specified flag backs this enum, so the state is always emitted, and an unset field shows
    ''' its zero value.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
			Me.periodoLiquidacionField = value
        End Set
    End Property
    
    Public Property Contraparte() As PersonaFisicaJuridicaType
        Get
            Return Me.contraparteField
        End Get
        Set
			Me.contraparteField = value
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
    ''' Carries an xs:integer error number as text, so large or zero-padded values are not altered
    ''' by conversion.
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
''' Anonymous nested class for this record's PeriodoLiquidacion element; it has the same members as
''' the other period classes but is a distinct type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion
    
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

End Namespace
