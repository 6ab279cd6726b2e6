' Defines two XML-serializable reply types bound to the RespuestaSuministro namespace. Their
' properties only store and return private fields, so XmlSerializer can fill them on read and emit
' them on write. RespuestaLRBajaAgenciasViajesType extends the shared cancellation reply with an
' array of per-line results. RespuestaAgenciasViajesType groups the period, counterparty, status,
' error details, CSV and duplicate data for one record. No property validates or converts its
' value, so any checks must happen in callers.
Option Compare Text

Imports System
Imports System.Xml
Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa
#Region "RespuestaLRBajaAgenciasViajes"
''' <summary>
''' Must stay listed in the XmlInclude attributes of RespuestaComunBajaType, or reading it through
''' the base type fails.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' Holds the array reference itself; the serializer builds it from repeated elements, and
    ''' leaving it Nothing writes no RespuestaLinea elements at all.
    ''' </summary>
    Private respuestaLineaField() As RespuestaAgenciasViajesBajaType
    
    ''' <summary>
    ''' Flattened RespuestaLinea elements in document order; Nothing when absent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            ' Stores the caller's array reference without copying, so later changes made through
            ' that array also show up in this object.
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Travel-agency line, identified by period and counterparty with no invoice ID. RegistroDuplicado
''' stays Nothing unless the reply includes duplicate-record details.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaAgenciasViajesType
    
    Private periodoLiquidacionField As RespuestaAgenciasViajesTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private estadoRegistroField As EstadoRegistroType
    
    ''' <summary>
    ''' Defaults to Nothing, which the serializer writes as an omitted element rather than as zero.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Private registroDuplicadoField As RegistroDuplicadoType
    
    ''' <summary>
    ''' Without attributes, these properties serialize under their own names in declaration order,
    ''' so reordering them changes the element sequence that is written.
    ''' </summary>
    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesTypePeriodoLiquidacion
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
    ''' xs:integer with no upper bound, kept as String to avoid overflow.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
    Public Property CodigoErrorRegistro() As String
        Get
            Return Me.codigoErrorRegistroField
        End Get
        Set
            ' No parsing happens here, so a non-numeric string is stored exactly as given.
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
    
    ''' <summary>
    ''' Any code reading duplicate details must check for Nothing first, since this is only set when
    ''' the reply carries that element.
    ''' </summary>
    Public Property RegistroDuplicado() As RegistroDuplicadoType
        Get
            Return Me.registroDuplicadoField
        End Get
        Set
            Me.registroDuplicadoField = value
        End Set
    End Property
    
End Class
#End Region

End Namespace
