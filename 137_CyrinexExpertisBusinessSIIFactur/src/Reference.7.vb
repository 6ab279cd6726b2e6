' Defines XML-serializable classes for the reply to a batch of record cancellations, plus some
' shared header types. RespuestaComunBajaType holds the batch-level data: CSV, presentation data,
' header and send state. Each of its eight subclasses adds an array of per-record results of one
' line type, written as repeated RespuestaLinea elements. The line classes share a status, an
' error code kept as text and an error description, but identify their record in different ways.
' Every class only stores values behind plain properties with no checks, so XmlSerializer sets the
' XML shape through the attributes and the order in which the properties are declared. Option
' Strict Off allows implicit narrowing conversions and late binding anywhere in the file.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' Result of cancelling one record that is identified by settlement period and counterparty rather
''' than by an invoice ID. With no XmlElement names given, XmlSerializer uses each property name as
''' the element name and writes the elements in declaration order, so reordering the properties
''' changes the XML sequence.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaAgenciasViajesBajaType
    
    ''' <summary>
    ''' Holds an instance of the type-specific period class below. The classes
    ''' RespuestaMetalicoBajaTypePeriodoLiquidacion and RespuestaBienBajaTypePeriodoLiquidacion have
    ''' the same shape but are unrelated classes, so values must be copied field by field between
    ''' them.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    Private estadoRegistroField As EstadoRegistroType
    
    ''' <summary>
    ''' Declared as xs:integer in XML but kept as text here. Callers must parse it before comparing
    ''' it as a number, and a Nothing value leaves the element out.
    ''' </summary>
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    ''' <summary>
    ''' Text as received from the service. Nothing in this class checks its format or ties it to the
    ''' batch-level CSV on RespuestaComunBajaType.
    ''' </summary>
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
    ''' DataType "integer" tells XmlSerializer to treat this string as an xs:integer value instead
    ''' of xs:string when it maps the element.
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
''' AnonymousType=true maps this class to an inline complex type of the PeriodoLiquidacion element,
''' so XmlSerializer never writes an xsi:type for it and it cannot be referenced by a type name in
''' the XML.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
    
    ''' <summary>
    ''' The fiscal year is a String, so any text is accepted and no numeric range is enforced by
    ''' this class.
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
''' Same shape as the travel-agency result above: a record identified by period and counterparty,
''' with status, error code, error text and CSV. Only the type of the period property differs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaMetalicoBajaType
    
    ''' <summary>
    ''' Must hold RespuestaMetalicoBajaTypePeriodoLiquidacion specifically. An instance of another
    ''' period class of the same shape cannot be assigned here.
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
    ''' Same mapping as the other error codes: text on the .NET side, xs:integer in the XML.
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
''' Inline period type used only by RespuestaMetalicoBajaType. It has the same members as the other
''' period classes but is a separate type.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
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
''' Result of cancelling one record identified by IDFacturaComunitariaType, with RefExterna carried
''' alongside it. There is no period or counterparty here, unlike the period-based results.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaComunitariaBajaType
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Kept as plain text. The class does not tie it to IDFactura in any way, so the two can be set
    ''' independently.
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
    ''' Holds the error code as text, mapped to xs:integer.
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
''' Cancellation result that combines a settlement period, an IDFacturaComunitariaType and an
''' IdentificacionBien string. This makes it the only line type in this file that carries both a
''' period and an invoice ID.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaBienBajaType
    
    ''' <summary>
    ''' Uses its own inline period class, RespuestaBienBajaTypePeriodoLiquidacion.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion
    
    Private iDFacturaField As IDFacturaComunitariaType
    
    ''' <summary>
    ''' Free text. No format or length is enforced by this class.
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
    ''' Error code kept as a string but serialized as xs:integer.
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
''' Inline period type used only for the PeriodoLiquidacion of RespuestaBienBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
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
''' Result of cancelling one record identified by IDFacturaRecibidaNombreBCType. This ID type is
''' also used by RespuestaRecibidaPagoType, so both line kinds share the same identification.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaRecibidaBajaType
    
    ''' <summary>
    ''' IDFacturaRecibidaNombreBCType is shared with the payment result class, so a change to that
    ''' type affects both.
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
    
    ''' <summary>
    ''' The error code stays text even though XmlSerializer treats it as xs:integer.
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
''' Result of cancelling one record identified by IDFacturaExpedidaType. Otherwise it has the same
''' members, in the same order, as the received-invoice result.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaExpedidaBajaType
    
    ''' <summary>
    ''' Uses the issued-invoice ID type, not the IDFacturaRecibidaNombreBCType used by the
    ''' received-invoice results.
    ''' </summary>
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
    ''' Error code held as text, mapped to xs:integer.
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
''' Payment-line result. It has only an invoice ID, status, error code and description, with no
''' RefExterna and no CSV, so code that treats all line types alike cannot read those two values
''' here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaRecibidaPagoType
    
    ''' <summary>
    ''' Same ID type as RespuestaRecibidaBajaType, so a received invoice is identified the same way
    ''' in both results.
    ''' </summary>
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
    ''' Text value mapped to xs:integer. It is Nothing when the reply leaves the element out.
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
''' Batch-level base of the eight cancellation replies. The XmlInclude attributes register each
''' subclass with XmlSerializer, so a serializer built for this base type can read and write the
''' derived instances through xsi:type. A new subclass also needs its own XmlInclude here.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
 System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
 System.SerializableAttribute()>  _
Public Class RespuestaComunBajaType
    
    ''' <summary>
    ''' Batch-level CSV, separate from the CSV on each line result.
    ''' </summary>
    Private cSVField As String
    
    ''' <summary>
    ''' DatosPresentacionType belongs to the SuministroInformacion schema namespace, not the
    ''' response namespace, so its child elements are qualified with that other namespace.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType
    
    ''' <summary>
    ''' Header type shared with SuministroInformacionBaja, so the request header and the reply
    ''' header use the same class.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja
    
    ''' <summary>
    ''' These base members come before the subclass's RespuestaLinea array in the XML, because
    ''' XmlSerializer writes inherited members first.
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
''' Who submitted the batch and when, both kept as strings. The XML type is in the
''' SuministroInformacion namespace.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.SerializableAttribute()>  _
Public Class DatosPresentacionType
    
    Private nIFPresentadorField As String
    
    ''' <summary>
    ''' The timestamp is not parsed into a DateTime, so its text format passes through unchanged and
    ''' callers must parse it themselves.
    ''' </summary>
    Private timestampPresentacionField As String
    
    Public Property NIFPresentador() As String
        Get
            Return Me.nIFPresentadorField
        End Get
        Set
            Me.nIFPresentadorField = value
        End Set
    End Property
    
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
''' Header holding a VersionSiiType and the titular party. It is used both in request objects and in
''' replies.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.SerializableAttribute()>  _
Public Class CabeceraSiiBaja
    
    ''' <summary>
    ''' VersionSiiType is defined elsewhere. This class only stores the value.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType
    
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
''' Party with a name, an optional representative NIF and its own NIF, all as unchecked strings. It
''' is used here as the titular of the header.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.SerializableAttribute()>  _
Public Class PersonaFisicaJuridicaESType
    
    Private nombreRazonField As String
    
    ''' <summary>
    ''' Nothing links this value to NIF or NombreRazon, and any of the three may be Nothing, in
    ''' which case that element is left out.
    ''' </summary>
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
''' Insurance-operation cancellation reply: the batch data from the base class plus the line
''' results. Its line type is RespuestaOperacionesSegurosBajaType, not the
''' RespuestaOperacionesSegurosType class later in this file.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType
    
    ''' <summary>
    ''' A Nothing array produces no RespuestaLinea elements. Callers reading a reply should check
    ''' for Nothing before looping.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType
    
    ''' <summary>
    ''' XmlElement on an array flattens it: each item becomes its own RespuestaLinea element
    ''' directly under the reply, with no wrapping array element.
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
''' Travel-agency cancellation reply. Its lines are RespuestaAgenciasViajesBajaType, identified by
''' period and counterparty.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType
    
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
''' Cash-payment cancellation reply. Its lines are RespuestaMetalicoBajaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaMetalicoBajaType
    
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
''' Cancellation reply whose lines are RespuestaComunitariaBajaType, each identified by an
''' IDFacturaComunitariaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType
    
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
''' Cancellation reply whose lines are RespuestaBienBajaType, carrying a period, an invoice ID and
''' IdentificacionBien.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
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
''' Received-invoice cancellation reply. Its lines are RespuestaRecibidaBajaType, identified by
''' IDFacturaRecibidaNombreBCType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaRecibidaBajaType
    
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

''' <summary>
''' Issued-invoice cancellation reply. Its lines are RespuestaExpedidaBajaType, identified by
''' IDFacturaExpedidaType.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaFEmitidasType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaExpedidaBajaType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Payment cancellation reply. Its lines are RespuestaRecibidaPagoType, which carry no CSV or
''' RefExterna.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaLRBajaFRecibidasPagosType
    Inherits RespuestaComunBajaType
    
    Private respuestaLineaField() As RespuestaRecibidaPagoType
    
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
        Get
            Return Me.respuestaLineaField
        End Get
        Set
            Me.respuestaLineaField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds only the shared CabeceraSiiBaja header. It is in the SuministroInformacion namespace, like
''' the header type itself.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
 System.SerializableAttribute()>  _
Public Class SuministroInformacionBaja
    
    Private cabeceraField As CabeceraSiiBaja
    
    Public Property Cabecera() As CabeceraSiiBaja
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
End Class

''' <summary>
''' Per-record result for an insurance operation that is not a cancellation. On top of the period,
''' counterparty, status, error and CSV members, it adds ClaveOperacion and RegistroDuplicado.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
 System.SerializableAttribute()>  _
Public Class RespuestaOperacionesSegurosType
    
    Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion
    
    Private contraparteField As PersonaFisicaJuridicaType
    
    ''' <summary>
    ''' ClaveOperacionType is defined elsewhere. Its position between Contraparte and EstadoRegistro
    ''' sets where it appears in the XML.
    ''' </summary>
    Private claveOperacionField As ClaveOperacionType
    
    Private estadoRegistroField As EstadoRegistroType
    
    Private codigoErrorRegistroField As String
    
    Private descripcionErrorRegistroField As String
    
    Private cSVField As String
    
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
    ''' Error code as text, serialized as xs:integer.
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
    
    ''' <summary>
    ''' Last property, so RegistroDuplicado is written after CSV. It is Nothing unless the reply
    ''' contains the element.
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
