' Classes that XmlSerializer reads from, or writes to, the response of a Baja submission.
' RespuestaComunBajaType holds the parts every such response has: a CSV, presenter data, a
' CabeceraSiiBaja header and an EstadoEnvio. Each RespuestaLRBaja subclass adds an array of
' RespuestaLinea results of one line class. Every line class reports EstadoRegistro,
' CodigoErrorRegistro and DescripcionErrorRegistro, and identifies its record by IDFactura, by
' PeriodoLiquidacion plus Contraparte, or, in RespuestaBienBajaType, by a period and an invoice
' together. Every property only stores and returns its field, so no defaults or checks exist
' beyond what the serializer applies.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.bizkaia
''' <summary>
''' Result line for one OperacionesSeguros record, identified by period and counterparty rather than
''' by invoice. It is the only line class here with a ClaveOperacion. Serializable allows
''' field-based persistence outside XML, and DebuggerStepThrough makes the debugger step over its
''' accessors.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaType
    
    ''' <summary>
    ''' Typed with a nested period class of its own. The other period classes have the same two
    ''' members but are distinct types, so moving a period between line classes means copying
    ''' Ejercicio and Periodo rather than assigning the object.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private claveOperacionField As ClaveOperacionType
    
    Private estadoRegistroField As EstadoRegistroType
    
    ''' <summary>
    ''' Declared as text here, while the attribute on CodigoErrorRegistro marks its XML type as
    ''' integer.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    ''' <summary>
    ''' Starts as Nothing and stays so when the element is absent from the XML, so readers should
    ''' test it before use.
    ''' </summary>
    Private cSVField As String
    
    Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
    
    ''' <summary>
    ''' The same counterparty type is used by the AgenciasViajes and Metalico line classes, so code
    ''' reading a counterparty can treat all three alike.
    ''' </summary>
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
    
    ''' <summary>
    ''' Status of this one line. The single EstadoEnvio on the enclosing response covers all lines,
    ''' so a response can hold a mix of line statuses.
    ''' </summary>
    Public Property EstadoRegistro() As EstadoRegistroType
        Get
            Return Me.estadoRegistroField
        End Get
        Set
            Me.estadoRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' DataType integer maps this String to the XML Schema integer type, while the .NET value stays
    ''' text. The code does no numeric parsing or range check, so callers compare or convert it
    ''' themselves.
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
    
    ''' <summary>
    ''' Free text paired with CodigoErrorRegistro. Both are plain strings and may be Nothing when
    ''' the XML omits them.
    ''' </summary>
    Public Property DescripcionErrorRegistro() As String
        Get
            Return Me.descripcionErrorRegistroField
        End Get
        Set
            Me.descripcionErrorRegistroField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Line-level CSV, kept apart from the CSV on RespuestaComunBajaType. Both are strings with no
    ''' format check.
    ''' </summary>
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
''' Period for RespuestaOperacionesSegurosBajaType. AnonymousType marks it as an inline schema type
''' with no type name of its own, so it is reached only through the PeriodoLiquidacion element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion
    
    ''' <summary>
    ''' Held as String, so the code checks neither that it is numeric nor its length.
    ''' </summary>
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
    
    ''' <summary>
    ''' Stored as given; the setter applies no check against Ejercicio.
    ''' </summary>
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
''' Result line for an AgenciasViajes record. It matches RespuestaOperacionesSegurosBajaType except
''' that it has no ClaveOperacion, so shared handling must not assume that member.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaType
    
    ''' <summary>
    ''' Its own period type: the same shape as the Metalico and Seguros period classes, but not
    ''' assignable to them.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' Same per-line meaning as in the other line classes: it reports on this record only.
    ''' </summary>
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
    ''' Same mapping as the other line classes: text in .NET, integer in the XML.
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
    
    ''' <summary>
    ''' Plain string, and Nothing when the element is missing.
    ''' </summary>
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
''' Inline period type for the AgenciasViajes line. Its members mirror the other period classes one
''' for one.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
    Private ejercicioField As String
    
    Private periodoField As TipoPeriodoType
    
    ''' <summary>
    ''' Kept as text, with no numeric or length check.
    ''' </summary>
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
''' Result line for the RespuestaLRBajaIMetalicoType response. Like the AgenciasViajes line, it is
''' identified by period and counterparty and has no invoice ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaMetalicoBajaType
    
    ''' <summary>
    ''' A nested period type used by this class alone.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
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
    ''' Integer in XML, String in .NET, with no conversion done here.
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
    
    ''' <summary>
    ''' Per-line CSV, separate from the submission-level CSV on the base response.
    ''' </summary>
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
''' Inline period type for the Metalico line, the same shape as the other period classes.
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

''' <summary>
''' Result line identified by an IDFacturaComunitariaType invoice ID instead of a period, with
''' RefExterna carried as text.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaComunitariaBajaType
    
    ''' <summary>
    ''' Same ID type that RespuestaBienBajaType uses, so invoice IDs from these two line kinds can
    ''' be compared without conversion.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Free text. The code enforces no length or uniqueness rule, so two lines may carry the same
    ''' value.
    ''' </summary>
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property IDFactura() As IDFacturaComunitariaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    ''' Text in .NET, integer in XML, as in the sibling line classes.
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
''' The only line class holding both a PeriodoLiquidacion and an IDFactura, plus IdentificacionBien.
''' Each is set independently, and any of them may be Nothing.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaBienBajaType
    
    Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Plain string with no format check.
    ''' </summary>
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
    ''' Integer mapping as in the other line classes, with no conversion here.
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
''' Inline period type for the Bien line, parallel to the other period classes.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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

''' <summary>
''' Result line keyed by an IDFacturaRecibidaNombreBCType invoice ID. RespuestaRecibidaPagoType uses
''' the same ID type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaRecibidaBajaType
    
    ''' <summary>
    ''' Sharing this ID type with RespuestaRecibidaPagoType lets code match results of the two
    ''' classes by invoice directly.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
''' Result line keyed by an IDFacturaExpedidaType invoice ID. Apart from the ID type, it has the
''' same members as RespuestaRecibidaBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaExpedidaBajaType
    
    Private iDFacturaField As IDFacturaExpedidaType
    
    Private refExternaField As String
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
    Public Property IDFactura() As IDFacturaExpedidaType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    ''' Text in .NET, integer in XML. Callers parse it if they need a number.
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
''' Result line with neither RefExterna nor CSV, unlike the other invoice-keyed line classes, so
''' generic code reading those members must handle this type apart.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaRecibidaPagoType
    
    Private iDFacturaField As IDFacturaRecibidaNombreBCType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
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
    ''' Integer mapping to a String, the same as in the other line classes.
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

''' <summary>
''' Common part of every RespuestaLRBaja response. The XmlInclude list lets XmlSerializer read or
''' write each subclass through a RespuestaComunBajaType reference using xsi:type. A subclass
''' missing from this list makes serialization through a base-typed reference throw.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType))>  _
Public Class RespuestaComunBajaType
    
    ''' <summary>
    ''' Submission-level CSV. Lines carry their own CSV where their class defines one.
    ''' </summary>
    Private cSVField As String
    
    ''' <summary>
    ''' DatosPresentacionType binds to the SuministroInformacion schema namespace, not the response
    ''' one, so its child elements are qualified differently from the members around them.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType
    
    ''' <summary>
    ''' CabeceraSiiBaja is likewise bound to the SuministroInformacion namespace.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja
    
    ''' <summary>
    ''' A single status for the whole response, next to the per-line EstadoRegistro values in the
    ''' subclasses.
    ''' </summary>
    Private estadoEnvioField As EstadoEnvioType
    
    Public Property CSV() As String
        Get
            Return Me.cSVField
        End Get
        Set
            Me.cSVField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As DatosPresentacionType
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
    
    Public Property Cabecera() As CabeceraSiiBaja
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    ''' <summary>
    ''' These base members are serialized before any RespuestaLinea element of a subclass, because
    ''' XmlSerializer writes inherited members first.
    ''' </summary>
    Public Property EstadoEnvio() As EstadoEnvioType
        Get
            Return Me.estadoEnvioField
        End Get
        Set
            Me.estadoEnvioField = value
        End Set
    End Property
End Class

''' <summary>
''' Presenter data held as two strings. TimestampPresentacion is never parsed to a date, so format
''' and time-zone handling fall to callers.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class DatosPresentacionType
    
    Private nIFPresentadorField As String
    
    Private timestampPresentacionField As String
    
    Public Property NIFPresentador() As String
        Get
            Return Me.nIFPresentadorField
        End Get
        Set
            Me.nIFPresentadorField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Stored verbatim; an empty or malformed value is kept as it is.
    ''' </summary>
    Public Property TimestampPresentacion() As String
        Get
            Return Me.timestampPresentacionField
        End Get
        Set
            Me.timestampPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Header pairing IDVersionSii with the Titular of the submission.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class CabeceraSiiBaja
    
    Private iDVersionSiiField As VersionSiiType
    
    ''' <summary>
    ''' Identity held only as the three strings of PersonaFisicaJuridicaESType.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType
    
    Public Property IDVersionSii() As VersionSiiType
        Get
            Return Me.iDVersionSiiField
        End Get
        Set
            Me.iDVersionSiiField = value
        End Set
    End Property
    
    Public Property Titular() As PersonaFisicaJuridicaESType
        Get
            Return Me.titularField
        End Get
        Set
            Me.titularField = value
        End Set
    End Property
End Class

''' <summary>
''' Name and tax identifiers as plain strings, with no format or checksum validation.
''' NIFRepresentante can be set or left Nothing independently of NIF.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
Public Class PersonaFisicaJuridicaESType
    
    Private nombreRazonField As String
    
    Private nIFRepresentanteField As String
    
    Private nIFField As String
    
    Public Property NombreRazon() As String
        Get
            Return Me.nombreRazonField
        End Get
        Set
            Me.nombreRazonField = value
        End Set
    End Property
    
    Public Property NIFRepresentante() As String
        Get
            Return Me.nIFRepresentanteField
        End Get
        Set
            Me.nIFRepresentanteField = value
        End Set
    End Property
    
    Public Property NIF() As String
        Get
            Return Me.nIFField
        End Get
        Set
            Me.nIFField = value
        End Set
    End Property
End Class

''' <summary>
''' Response for OperacionesSeguros lines: the inherited common members are written first, then one
''' RespuestaLinea element per array item.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' Nothing until assigned. The getter returns this same array, so editing its items changes
    ''' this response.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
    
    ''' <summary>
    ''' XmlElement on an array flattens it: items become sibling RespuestaLinea elements with no
    ''' wrapper. Each RespuestaLRBaja subclass reuses this name with its own item type.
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
''' Response whose lines are RespuestaAgenciasViajesBajaType, with the same layout as the other
''' subclasses.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' Nothing until set. An empty array produces no RespuestaLinea elements.
    ''' </summary>
    Private respuestaLineaField() As RespuestaAgenciasViajesBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Response whose lines are RespuestaMetalicoBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaMetalicoBajaType
    
    ''' <summary>
    ''' Flattened into repeated RespuestaLinea elements under the response element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Response whose lines are RespuestaComunitariaBajaType, each identified by invoice ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' The getter hands out this array directly, without copying it.
    ''' </summary>
    Private respuestaLineaField() As RespuestaComunitariaBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Response whose lines are RespuestaBienBajaType, each carrying both a period and an invoice ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaBienesInversionType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaBienBajaType
    
    ''' <summary>
    ''' The same flattened RespuestaLinea element name as in the sibling subclasses.
    ''' </summary>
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
''' Response whose lines are RespuestaRecibidaBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' Nothing until assigned. Readers should check for Nothing before iterating.
    ''' </summary>
    Private respuestaLineaField() As RespuestaRecibidaBajaType
    
    ''' <summary>
    ''' The items become repeated RespuestaLinea elements after the inherited base members.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

End Namespace
