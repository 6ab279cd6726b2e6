' Maps two kinds of response record from the RespuestaSuministro.xsd namespace onto classes that
' XmlSerializer can fill from a reply or write back out, with no logic beyond field storage. Each
' record class holds a settlement period, a counterparty, a registration state, an error code and
' description, and a CSV string, and the first class also carries a ClaveOperacion. The settlement
' period of each record is its own nested anonymous class with Ejercicio and Periodo, reached
' through the PeriodoLiquidacion property. Option Compare Text makes string comparisons in this
' file case-insensitive, and Option Strict Off permits implicit narrowing conversions and late
' binding here.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpIntracomunitarias.bizkaia


''' <summary>
''' These attributes bind the class to the response schema namespace, so the serializer reads and
''' writes its elements there. They also make the debugger step over the accessors, open the file in
''' code view, and let runtime serializers copy the private fields.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaType
    
    ''' <summary>
    ''' Holds an instance of the nested anonymous period class; while it is Nothing the serializer
    ''' leaves the PeriodoLiquidacion element out entirely.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' The enum fields here have no Specified companion, so ClaveOperacion and EstadoRegistro are
    ''' written on every serialization; an unassigned field goes out as the enum's default zero
    ''' value rather than being omitted.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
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
    ''' The value is held as text but mapped to xs:integer, so an error number passes through with
    ''' its digits unchanged and needs no numeric conversion; Nothing omits the element.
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
''' AnonymousType:=true ties this class to the inline complex type declared inside the
''' PeriodoLiquidacion element rather than to a named schema type, which is why each record class
''' gets its own copy with identical members.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Kept as a string, so the year is not parsed or range-checked; an empty string is written as
    ''' an empty element, while Nothing drops it.
    ''' </summary>
    Private ejercicioField As String
    
    ''' <summary>
    ''' Written every time, like the other enum fields without a Specified flag.
    ''' </summary>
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
''' Same layout as the insurance record without ClaveOperacion; when a reply holds an element this
''' class does not declare, XmlSerializer skips it instead of failing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaType
    
    Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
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
    ''' Same xs:integer mapping as in the class above, so codes again arrive as unconverted digit
    ''' strings.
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
''' Separate anonymous period class for the travel-agency record; it cannot be swapped with the
''' insurance period class because each is bound to its own parent element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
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
