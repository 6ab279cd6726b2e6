' Declares RespuestaLRBajaOperacionesSegurosType, which extends RespuestaComunBajaType with a
' RespuestaLinea array. It also declares RespuestaOperacionesSegurosType, its anonymous
' PeriodoLiquidacion class, and RegistroDuplicadoType. RespuestaOperacionesSegurosType nests
' PeriodoLiquidacion, Contraparte and RegistroDuplicado as child objects. A deserialized instance
' is therefore a small tree whose parts stay Nothing when the matching elements are absent, since
' nothing initializes the fields. As in the rest of this namespace, there is no logic beyond
' property accessors, and the XML mapping comes from the attributes and the declaration order.
Option Compare Text

Imports System
Imports System.Xml
Imports System.Xml.Serialization

Namespace BienesInversion.gipuzkoa
#Region "RespuestaLRBajaOperacionesSeguros"
''' <summary>
''' Listed in the base class's XmlInclude attributes, so it can be read through a serializer for
''' RespuestaComunBajaType. Its RespuestaLinea items are RespuestaOperacionesSegurosBajaType
''' records.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
    
    ''' <summary>
    ''' Flattened like the other RespuestaLinea arrays: each item is a sibling element with no
    ''' wrapper, in document order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
    
End Class

''' <summary>
''' Result record whose properties are written in declared order: PeriodoLiquidacion, Contraparte,
''' ClaveOperacion, EstadoRegistro, the two error fields, CSV and finally RegistroDuplicado. The
''' elements for these members are qualified with the RespuestaSuministro namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaOperacionesSegurosType
    
    Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    ''' <summary>
    ''' RegistroDuplicadoType declares the SuministroInformacion namespace, so its inner
    ''' EstadoRegistro, CodigoErrorRegistro and DescripcionErrorRegistro elements are qualified with
    ''' that namespace, not with this class's. The property stays Nothing when the element is
    ''' absent.
    ''' </summary>
    Private registroDuplicadoField As RegistroDuplicadoType
    
    Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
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
    
    Public Property ClaveOperacion() As ClaveOperacionType
        Get
            Return Me.claveOperacionField
        End Get
        Set
            Me.claveOperacionField = value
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
    ''' String mapped to xs:integer with no numeric conversion, so a value read here must be parsed
    ''' before any numeric comparison.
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
    
    Public Property RegistroDuplicado() As RegistroDuplicadoType
        Get
            Return Me.registroDuplicadoField
        End Get
        Set
            Me.registroDuplicadoField = value
        End Set
    End Property
    
End Class

''' <summary>
''' Same Ejercicio and Periodo pair as RespuestaBienBajaTypePeriodoLiquidacion, but a separate
''' class, so a value of one cannot be assigned to the other's property. As an anonymous type it has
''' no XML type name of its own.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaSuministro.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RespuestaOperacionesSegurosTypePeriodoLiquidacion
    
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

''' <summary>
''' Carries its own state and error fields. Its state is typed EstadoRegistroSIIType rather than the
''' EstadoRegistroType of the outer record, so the two states are separate values and not
''' interchangeable.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class RegistroDuplicadoType
    
    Private estadoRegistroField As EstadoRegistroSIIType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property EstadoRegistro() As EstadoRegistroSIIType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Same String-as-xs:integer mapping as the outer CodigoErrorRegistro, with the value left
    ''' unparsed.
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
    
End Class
#End Region

End Namespace
