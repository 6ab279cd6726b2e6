' Maps the XML reply to a batch of deregistration (baja) submissions onto plain objects for
' XmlSerializer, along with the header and presenter types that come from the
' SuministroInformacion schema. A reply is read into one of eight RespuestaLR...Type classes. Each
' derives from RespuestaComunBajaType, which carries the overall CSV, presenter data, Cabecera and
' EstadoEnvio, and adds a RespuestaLinea array of per-record results. Each line class identifies
' its record by an invoice ID, or by a settlement period with a counterparty, and then gives its
' own EstadoRegistro, error code, error text and, for all but RespuestaRecibidaPagoType, a CSV. No
' class holds logic: every property just stores and returns its backing field, so element names,
' order, namespaces and polymorphism are set entirely by the attributes and by the order of
' declarations.
Option Compare Text
Option Explicit On
Option Strict On

Imports System.Xml.Serialization

Namespace FacturasEmitidas.araba

  ''' <summary>
  ''' Settlement-period pair nested inside an insurance-operations result line. AnonymousType:=True
  ''' binds it to an unnamed schema type, so it appears in XML only as the content of its parent's
  ''' PeriodoLiquidacion element and never as a named type of its own.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd", AnonymousType:=True)> _
  Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' The year is kept as the exact text received, so a value such as "2017" round-trips
    ''' unchanged. The setter does no checking, so a malformed year is not rejected here.
    ''' </summary>
    Private ejercicioField As String

    ''' <summary>
    ''' XmlSerializer writes members in declaration order, so Periodo is emitted after Ejercicio.
    ''' Swapping the two declarations would change the output order that the schema's sequence
    ''' expects.
    ''' </summary>
    Private periodoField As TipoPeriodoType

    ''' <summary>
    ''' XmlSerializer works through this public property, not the private field, so the XML element
    ''' is named Ejercicio. Renaming the property without adding an XmlElementAttribute would rename
    ''' the element.
    ''' </summary>
    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = value
      End Set
    End Property

    ''' <summary>
    ''' The type of the period code is not defined here. Whatever value the setter receives is
    ''' stored without checks.
    ''' </summary>
    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Result for one travel-agency deregistration record. It is identified by its settlement period
  ''' and its counterparty rather than by an invoice ID. Like every line class here, its elements
  ''' are qualified with the RespuestaSuministro namespace, and a mismatch would leave properties
  ''' unset on read.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaAgenciasViajesBajaType

    ''' <summary>
    ''' Each line class has its own period class even though the shapes match, because each comes
    ''' from a separate anonymous schema type. As a result, a
    ''' RespuestaMetalicoBajaTypePeriodoLiquidacion cannot be assigned here.
    ''' </summary>
    Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' This is PersonaFisicaJuridicaType, a different class from the PersonaFisicaJuridicaESType
    ''' that CabeceraSiiBaja uses for the titular further down.
    ''' </summary>
    Private contraparteField As PersonaFisicaJuridicaType

    ''' <summary>
    ''' Outcome for this single record. CodigoErrorRegistro and DescripcionErrorRegistro, which
    ''' follow it, carry the detail for the same record.
    ''' </summary>
    Private estadoRegistroField As EstadoRegistroType

    ''' <summary>
    ''' Backing field for an xs:integer value held as text. See the attribute on the property below.
    ''' </summary>
    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Private cSVField As String

    Public Property PeriodoLiquidacion() As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion
      Get
        Return Me.periodoLiquidacionField
      End Get
      Set(ByVal value As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion)
        Me.periodoLiquidacionField = value
      End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' DataType "integer" binds the schema's xs:integer to a String, so the code arrives as text
    ''' and the caller must parse it before comparing numbers. The binding only works with a String
    ''' property, so changing the property type alone makes the serializer's type mapping fail.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Reference-typed and without IsNullable, so it stays Nothing when the reply omits the
    ''' element, and a Nothing value is not written at all.
    ''' </summary>
    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Code tied to this line's record. It is separate from the CSV on the RespuestaComunBajaType
    ''' envelope, which sits one level higher in the reply.
    ''' </summary>
    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Period pair for the travel-agency line. It is shaped the same as the other PeriodoLiquidacion
  ''' classes, but it is a distinct type, and only RespuestaAgenciasViajesBajaType refers to it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' Year held as text, as in the other period classes; the value is not parsed or range-checked.
    ''' </summary>
    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = value
      End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Result line with the same layout as RespuestaAgenciasViajesBajaType: period and counterparty,
  ''' then state, error and CSV. It is still a separate type, so the two line kinds cannot be mixed
  ''' in one RespuestaLinea array.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaMetalicoBajaType

    ''' <summary>
    ''' Uses its own anonymous period class, defined just below.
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
      Set(ByVal value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
        Me.periodoLiquidacionField = value
      End Set
    End Property

    Public Property Contraparte() As PersonaFisicaJuridicaType
      Get
        Return Me.contraparteField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaType)
        Me.contraparteField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' The error code is an xs:integer carried as a String. A missing element leaves Nothing, not
    ''' zero, so check for Nothing before parsing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Period pair that only RespuestaMetalicoBajaType uses. AnonymousType:=True keeps it out of the
  ''' schema's named types.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = value
      End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Result line identified by an IDFacturaComunitariaType invoice ID plus a RefExterna string. It
  ''' has no settlement period, unlike the travel-agency and Metalico lines.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaComunitariaBajaType

    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Plain text reference. The code gives it no format, and it is omitted from the output when
    ''' Nothing.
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
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Same xs:integer-as-String mapping as the other line classes. Leading zeros in the text are
    ''' kept because no numeric conversion happens.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' The only line class that carries both a settlement period and an invoice ID, together with an
  ''' IdentificacionBien string. The six remaining elements follow in declaration order: period,
  ''' invoice ID, IdentificacionBien, RefExterna, then state, error code, error text and CSV.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaBienBajaType

    Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

    ''' <summary>
    ''' Shares IDFacturaComunitariaType with RespuestaComunitariaBajaType, so one invoice-ID object
    ''' layout serves both kinds of line.
    ''' </summary>
    Private iDFacturaField As IDFacturaComunitariaType

    ''' <summary>
    ''' Free text naming the item within the invoice. The code does not check it.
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
      Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
        Me.periodoLiquidacionField = value
      End Set
    End Property

    Public Property IDFactura() As IDFacturaComunitariaType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaComunitariaType)
        Me.iDFacturaField = value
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

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' xs:integer error code kept as text. The caller parses it.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Period pair that only RespuestaBienBajaType uses. It has the same two members as the other
  ''' period classes.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaBienBajaTypePeriodoLiquidacion

    Private ejercicioField As String

    Private periodoField As TipoPeriodoType

    Public Property Ejercicio() As String
      Get
        Return Me.ejercicioField
      End Get
      Set(ByVal value As String)
        Me.ejercicioField = value
      End Set
    End Property

    Public Property Periodo() As TipoPeriodoType
      Get
        Return Me.periodoField
      End Get
      Set(ByVal value As TipoPeriodoType)
        Me.periodoField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Result line for a received-invoice deregistration. It is identified by
  ''' IDFacturaRecibidaNombreBCType, which differs from the ID type that the Expedida line uses.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaRecibidaBajaType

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
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Error code as an xs:integer mapped to String; Nothing when absent.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Result line for an issued-invoice deregistration, identified by IDFacturaExpedidaType. Apart
  ''' from the ID type, it has the same members as RespuestaRecibidaBajaType.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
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
      Set(ByVal value As IDFacturaExpedidaType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property RefExterna() As String
      Get
        Return Me.refExternaField
      End Get
      Set(ByVal value As String)
        Me.refExternaField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' xs:integer error code carried as String, so a numeric comparison requires parsing first.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Payment result line. It has no RefExterna and no CSV, so code that reads CSV from every kind
  ''' of line must handle this class separately.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaRecibidaPagoType

    ''' <summary>
    ''' Uses the same received-invoice ID type as RespuestaRecibidaBajaType, so a payment line can
    ''' be matched to an invoice line through the same ID class.
    ''' </summary>
    Private iDFacturaField As IDFacturaRecibidaNombreBCType

    Private estadoRegistroField As EstadoRegistroType

    Private codigoErrorRegistroField As String

    Private descripcionErrorRegistroField As String

    Public Property IDFactura() As IDFacturaRecibidaNombreBCType
      Get
        Return Me.iDFacturaField
      End Get
      Set(ByVal value As IDFacturaRecibidaNombreBCType)
        Me.iDFacturaField = value
      End Set
    End Property

    Public Property EstadoRegistro() As EstadoRegistroType
      Get
        Return Me.estadoRegistroField
      End Get
      Set(ByVal value As EstadoRegistroType)
        Me.estadoRegistroField = value
      End Set
    End Property

    ''' <summary>
    ''' Error code, xs:integer held as a String.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
    Public Property CodigoErrorRegistro() As String
      Get
        Return Me.codigoErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.codigoErrorRegistroField = value
      End Set
    End Property

    Public Property DescripcionErrorRegistro() As String
      Get
        Return Me.descripcionErrorRegistroField
      End Get
      Set(ByVal value As String)
        Me.descripcionErrorRegistroField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Envelope shared by all eight reply kinds. The XmlInclude list names every derived type, so
  ''' XmlSerializer can read or write any of them through a reference typed as this base class by
  ''' using xsi:type. A new derived reply class must also be listed here, or serializing it through
  ''' a base-typed reference throws InvalidOperationException.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd"), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)), _
   System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType))> _
  Public Class RespuestaComunBajaType

    ''' <summary>
    ''' CSV for the reply as a whole, as opposed to the CSV on each line. XmlSerializer writes
    ''' base-class members before the derived RespuestaLinea elements.
    ''' </summary>
    Private cSVField As String

    ''' <summary>
    ''' DatosPresentacionType is declared in the SuministroInformacion namespace, so its child
    ''' elements are qualified with that namespace, while this DatosPresentacion element itself
    ''' belongs to RespuestaSuministro.
    ''' </summary>
    Private datosPresentacionField As DatosPresentacionType

    ''' <summary>
    ''' The same class as SuministroInformacionBaja.Cabecera, so one header type serves both that
    ''' class and every reply envelope.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja

    ''' <summary>
    ''' State of the whole send, kept apart from each line's EstadoRegistro. A reply can therefore
    ''' carry an envelope state alongside line-level errors.
    ''' </summary>
    Private estadoEnvioField As EstadoEnvioType

    Public Property CSV() As String
      Get
        Return Me.cSVField
      End Get
      Set(ByVal value As String)
        Me.cSVField = value
      End Set
    End Property

    Public Property DatosPresentacion() As DatosPresentacionType
      Get
        Return Me.datosPresentacionField
      End Get
      Set(ByVal value As DatosPresentacionType)
        Me.datosPresentacionField = value
      End Set
    End Property

    Public Property Cabecera() As CabeceraSiiBaja
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSiiBaja)
        Me.cabeceraField = value
      End Set
    End Property

    Public Property EstadoEnvio() As EstadoEnvioType
      Get
        Return Me.estadoEnvioField
      End Get
      Set(ByVal value As EstadoEnvioType)
        Me.estadoEnvioField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Presenter identity and submission time. Its element names fall in the SuministroInformacion
  ''' namespace, which is different from the envelope that contains it.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
  Public Class DatosPresentacionType

    ''' <summary>
    ''' NIF of whoever presented the batch. It is held as text and not validated here.
    ''' </summary>
    Private nIFPresentadorField As String

    ''' <summary>
    ''' The timestamp is a String rather than a DateTime, so the reply's text is kept exactly and no
    ''' culture or time-zone conversion happens when reading or writing.
    ''' </summary>
    Private timestampPresentacionField As String

    Public Property NIFPresentador() As String
      Get
        Return Me.nIFPresentadorField
      End Get
      Set(ByVal value As String)
        Me.nIFPresentadorField = value
      End Set
    End Property

    Public Property TimestampPresentacion() As String
      Get
        Return Me.timestampPresentacionField
      End Get
      Set(ByVal value As String)
        Me.timestampPresentacionField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Header with the schema version and the titular. Both RespuestaComunBajaType and
  ''' SuministroInformacionBaja use it, so any change to it affects both.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
  Public Class CabeceraSiiBaja

    ''' <summary>
    ''' Version marker for the format. Its type is not defined here, and the setter stores whatever
    ''' it is given.
    ''' </summary>
    Private iDVersionSiiField As VersionSiiType

    ''' <summary>
    ''' The titular uses the ES variant of the person type, not the PersonaFisicaJuridicaType used
    ''' for line counterparties.
    ''' </summary>
    Private titularField As PersonaFisicaJuridicaESType

    Public Property IDVersionSii() As VersionSiiType
      Get
        Return Me.iDVersionSiiField
      End Get
      Set(ByVal value As VersionSiiType)
        Me.iDVersionSiiField = value
      End Set
    End Property

    Public Property Titular() As PersonaFisicaJuridicaESType
      Get
        Return Me.titularField
      End Get
      Set(ByVal value As PersonaFisicaJuridicaESType)
        Me.titularField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Name and NIF of a person or entity, with an optional representative NIF. The members are
  ''' written in declaration order: NombreRazon, then NIFRepresentante, then NIF.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
  Public Class PersonaFisicaJuridicaESType

    Private nombreRazonField As String

    ''' <summary>
    ''' Optional in practice: a Nothing value is not written to the XML, because XmlSerializer skips
    ''' null reference members unless IsNullable is set.
    ''' </summary>
    Private nIFRepresentanteField As String

    Private nIFField As String

    Public Property NombreRazon() As String
      Get
        Return Me.nombreRazonField
      End Get
      Set(ByVal value As String)
        Me.nombreRazonField = value
      End Set
    End Property

    Public Property NIFRepresentante() As String
      Get
        Return Me.nIFRepresentanteField
      End Get
      Set(ByVal value As String)
        Me.nIFRepresentanteField = value
      End Set
    End Property

    Public Property NIF() As String
      Get
        Return Me.nIFField
      End Get
      Set(ByVal value As String)
        Me.nIFField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply for insurance-operations deregistrations. It adds only the line array to the shared
  ''' envelope.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaOperacionesSegurosType
    Inherits RespuestaComunBajaType

    ''' <summary>
    ''' The line type is referenced here but has no definition in this file. It is the only line
    ''' type in the file whose PeriodoLiquidacion companion class appears without the line class
    ''' itself.
    ''' </summary>
    Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

    ''' <summary>
    ''' XmlElementAttribute on an array flattens it: each item becomes a sibling RespuestaLinea
    ''' element with no wrapping element, and a Nothing array writes no lines.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaOperacionesSegurosBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply for travel-agency deregistrations, with RespuestaAgenciasViajesBajaType lines.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaAgenciasViajesType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

    ''' <summary>
    ''' Flattened array: each item is a sibling RespuestaLinea element, so the item count equals the
    ''' number of RespuestaLinea elements in the reply.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaAgenciasViajesBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply whose lines are RespuestaMetalicoBajaType, each identified by period and counterparty.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaIMetalicoType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaMetalicoBajaType

    ''' <summary>
    ''' Repeated RespuestaLinea siblings with no wrapper element. Changing the element name here
    ''' would stop the lines from being recognised on read.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaMetalicoBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply whose lines are RespuestaComunitariaBajaType, each identified by invoice ID and
  ''' RefExterna.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaOComunitariasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaComunitariaBajaType

    ''' <summary>
    ''' Flattened RespuestaLinea sequence. Writing a Nothing array emits no line elements.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaComunitariaBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply whose lines are RespuestaBienBajaType, each carrying a period, an invoice ID and an item
  ''' identification.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaBienesInversionType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaBienBajaType

    ''' <summary>
    ''' Each array item is written as one RespuestaLinea element, in array order.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaBienBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaBienBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply for received-invoice deregistrations, with RespuestaRecibidaBajaType lines.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFRecibidasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaRecibidaBajaType

    ''' <summary>
    ''' Flattened RespuestaLinea elements of the received-invoice line type.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaRecibidaBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply for issued-invoice deregistrations, with RespuestaExpedidaBajaType lines keyed by
  ''' IDFacturaExpedidaType.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFEmitidasType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaExpedidaBajaType

    ''' <summary>
    ''' Each RespuestaLinea element maps to one RespuestaExpedidaBajaType item, with no enclosing
    ''' list element.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaExpedidaBajaType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Reply for received-invoice payment deregistrations. Its lines have no per-line CSV.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaSuministro.xsd")> _
  Public Class RespuestaLRBajaFRecibidasPagosType
    Inherits RespuestaComunBajaType

    Private respuestaLineaField() As RespuestaRecibidaPagoType

    ''' <summary>
    ''' Flattened RespuestaLinea sequence of RespuestaRecibidaPagoType items.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
    Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
      Get
        Return Me.respuestaLineaField
      End Get
      Set(ByVal value As RespuestaRecibidaPagoType())
        Me.respuestaLineaField = value
      End Set
    End Property
  End Class

  ''' <summary>
  ''' Holds only a Cabecera and sits in the SuministroInformacion namespace rather than
  ''' RespuestaSuministro. XmlInclude does not list it and it does not derive from
  ''' RespuestaComunBajaType, so it can never appear as a reply envelope.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
   System.SerializableAttribute(), _
   System.Diagnostics.DebuggerStepThroughAttribute(), _
   System.ComponentModel.DesignerCategoryAttribute("code"), _
   System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
  Public Class SuministroInformacionBaja

    ''' <summary>
    ''' Same CabeceraSiiBaja class as the reply envelope's header, so version and titular values
    ''' have one shape in both places.
    ''' </summary>
    Private cabeceraField As CabeceraSiiBaja

    Public Property Cabecera() As CabeceraSiiBaja
      Get
        Return Me.cabeceraField
      End Get
      Set(ByVal value As CabeceraSiiBaja)
        Me.cabeceraField = value
      End Set
    End Property
  End Class

End Namespace
