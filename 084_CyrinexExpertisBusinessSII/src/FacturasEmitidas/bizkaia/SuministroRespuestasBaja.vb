' Plain data classes that XmlSerializer maps to and from the Baja responses of the
' RespuestaSuministro schema namespace, plus the header and presenter types they take from the
' SuministroInformacion namespace. A response object is one of eight RespuestaLRBaja*Type
' subclasses of RespuestaComunBajaType. The base class holds the batch-level values: CSV,
' DatosPresentacion, Cabecera and EstadoEnvio. Each subclass adds a flat RespuestaLinea array
' whose items each carry their own EstadoRegistro, error code and error text. XmlSerializer fills
' every field through the property setters on read and reads it back through the getters on write,
' and no member here validates, converts or cross-checks a value. Option Compare Text makes any =
' or Like string comparison in this file case-insensitive, though no member here compares strings.
Option Compare Text

Imports System
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia

    ''' <summary>
    ''' Holds the Ejercicio and Periodo pair nested under the PeriodoLiquidacion element.
    ''' AnonymousType:=True maps it to an inline type of its owning element, so XmlSerializer
    ''' neither writes nor expects an xsi:type name for it. It has the same shape as the three other
    ''' *PeriodoLiquidacion classes below, but they are separate CLR types with no shared base, so
    ''' an instance of one cannot be assigned where another is declared.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Kept as text, so no range or format check happens here, and the stored value is written
        ''' exactly as it is held. Like every reference field in this file, it starts as Nothing,
        ''' and XmlSerializer leaves a Nothing member out of the output.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Declared before Periodo, so the Ejercicio element is written first; swapping the two
        ''' properties would swap the element order in the output.
        ''' </summary>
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
    ''' One RespuestaLinea item of a RespuestaLRBajaAgenciasViajesType response. Unlike the
    ''' invoice-based line types further down, it identifies its record by PeriodoLiquidacion and
    ''' Contraparte instead of an IDFactura, and it has no RefExterna. The last four members report
    ''' the outcome for that one record.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Remains Nothing when the incoming XML has no PeriodoLiquidacion element, because the
        ''' serializer only assigns members it finds; check it before reading Ejercicio or Periodo
        ''' through it.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Per-record outcome, kept apart from the batch-level EstadoEnvio on the base response.
        ''' Nothing in these classes derives one from the other or keeps the two consistent.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Held as a String although the property attribute gives it the xs:integer data type.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' Line-level CSV, stored independently of the CSV field on RespuestaComunBajaType; setting
        ''' one never touches the other.
        ''' </summary>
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
        ''' DataType:="integer" gives the element the xs:integer schema type while the CLR type
        ''' stays String, so nothing here turns the code into a number. Callers that compare codes
        ''' therefore compare text: "0100" and "100" are different strings.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property CodigoErrorRegistro() As String
            Get
                Return Me.codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Free text with no length limit or check in this class.
        ''' </summary>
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
    ''' The Ejercicio and Periodo pair bound only to
    ''' RespuestaAgenciasViajesBajaType.PeriodoLiquidacion. Because it is an anonymous type, it
    ''' cannot be named with xsi:type or reused as a schema type elsewhere.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' String, as in every PeriodoLiquidacion class here, so a caller that needs a numeric year
        ''' has to parse it itself.
        ''' </summary>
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
    ''' Line result for RespuestaLRBajaIMetalicoType, with the same members in the same order as
    ''' RespuestaAgenciasViajesBajaType. The two classes share no base class or interface, so code
    ''' handling both has to treat them as unrelated types or map them separately.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaMetalicoBajaType

        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' PersonaFisicaJuridicaType is a different class from the PersonaFisicaJuridicaESType
        ''' defined later in this file, and one cannot be assigned to the other.
        ''' </summary>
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
        ''' Same xs:integer-as-String mapping as on every other CodigoErrorRegistro in this file;
        ''' the text is written and read unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' The Ejercicio and Periodo pair owned by RespuestaMetalicoBajaType.PeriodoLiquidacion,
    ''' serialized as an inline anonymous type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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
    ''' Line result for RespuestaLRBajaOComunitariasType. It is keyed by an IDFacturaComunitariaType
    ''' identifier plus a RefExterna string, has no period element, and ends with the same four
    ''' outcome members as the other line types.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' Same identifier type that RespuestaBienBajaType uses, so a helper written for
        ''' IDFacturaComunitariaType serves both line classes.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Free text with no length or format check in this class; a Nothing value leaves the
        ''' element out of the output.
        ''' </summary>
        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' The getter returns the stored object reference, so changing the returned
        ''' IDFacturaComunitariaType changes this line's data.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' The widest line type here. It combines the PeriodoLiquidacion found on the period-based
    ''' lines with the IDFacturaComunitariaType identifier and adds IdentificacionBien, so one line
    ''' carries period, invoice and item values together before RefExterna and the outcome members.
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
        ''' Plain String with no check; because of the property order it is written between
        ''' IDFactura and RefExterna.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Typed with its own anonymous period class, so a period object built for another line
        ''' type cannot be reused here.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' The Ejercicio and Periodo pair owned by RespuestaBienBajaType.PeriodoLiquidacion, serialized
    ''' as an inline anonymous type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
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
    ''' Line result for RespuestaLRBajaFRecibidasType, identified by IDFacturaRecibidaNombreBCType.
    ''' RespuestaRecibidaPagoType uses the same identifier type, but only this class also carries
    ''' RefExterna and a line-level CSV.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaRecibidaBajaType

        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' The identifier type matches RespuestaRecibidaPagoType.IDFactura, so one identifier
        ''' object can be assigned to lines of both kinds, and both then hold the same reference.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' Line result for RespuestaLRBajaFEmitidasType, identified by IDFacturaExpedidaType. Otherwise
    ''' it has the same six-member layout as RespuestaRecibidaBajaType and
    ''' RespuestaComunitariaBajaType.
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
        ''' xs:integer in the XML but String in code, so an empty or Nothing value is never replaced
        ''' with zero here.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' Line result for RespuestaLRBajaFRecibidasPagosType and the smallest line type, with four
    ''' members. It has no RefExterna and no line-level CSV, so code that handles every line type
    ''' cannot assume those properties exist.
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

        ''' <summary>
        ''' Shares IDFacturaRecibidaNombreBCType with RespuestaRecibidaBajaType.IDFactura.
        ''' </summary>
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

        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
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
    ''' Batch-level part shared by every RespuestaLRBaja*Type. The eight XmlInclude attributes
    ''' register each subclass with XmlSerializer, so a serializer built for this base type can read
    ''' or write any of them and picks the subclass from xsi:type. A new subclass must also be
    ''' listed here; otherwise serializing it through the base type fails with an
    ''' InvalidOperationException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOperacionesSegurosType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaAgenciasViajesType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaIMetalicoType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaOComunitariasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaBienesInversionType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFEmitidasType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(RespuestaLRBajaFRecibidasPagosType))>  _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Batch-level CSV. XmlSerializer writes base-class members before derived ones, so these
        ''' four elements always come ahead of a subclass's RespuestaLinea elements.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' DatosPresentacionType is declared in the SuministroInformacion namespace, so its child
        ''' elements are qualified there while this element itself belongs to the response
        ''' namespace.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Same CabeceraSiiBaja type as SuministroInformacionBaja.Cabecera, so one header object
        ''' can be assigned to both. The getter returns that shared reference, so a change made
        ''' through either holder is seen by both.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        ''' <summary>
        ''' Overall batch state. Nothing here computes it from the EstadoRegistro values of the
        ''' lines or checks it against them.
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
    ''' Who presented the submission and when. TimestampPresentacion is a String, so it is neither
    ''' parsed nor checked as a date and is written back exactly as it was read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' No format or checksum check is applied; the text is stored and written unchanged.
        ''' </summary>
        Private nIFPresentadorField As String

        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return Me.nIFPresentadorField
            End Get
            Set(ByVal value As String)
                Me.nIFPresentadorField = value
            End Set
        End Property

        ''' <summary>
        ''' A caller that needs a DateTime must parse this text itself, and a malformed value only
        ''' shows up at that point.
        ''' </summary>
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
    ''' Header shared by the response base and SuministroInformacionBaja, made of an IDVersionSii
    ''' value followed by the Titular.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class CabeceraSiiBaja

        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' The type is PersonaFisicaJuridicaESType, not the PersonaFisicaJuridicaType used by the
        ''' Contraparte lines.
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
    ''' Three strings written in declaration order: NombreRazon, NIFRepresentante, NIF. A Nothing
    ''' NIFRepresentante is left out of the output instead of being written as an empty element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        ''' <summary>
        ''' No length, checksum or case normalisation is applied; under Option Compare Text, an =
        ''' comparison against this value in this file would ignore case.
        ''' </summary>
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
    ''' Response type whose RespuestaLinea items are RespuestaOperacionesSegurosBajaType, added
    ''' after the inherited batch fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaOperacionesSegurosBajaType()

        ''' <summary>
        ''' XmlElement("RespuestaLinea") on an array flattens it: each item becomes its own
        ''' RespuestaLinea element placed directly after the inherited elements, with no wrapping
        ''' element. An array of three items gives three sibling RespuestaLinea elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaAgenciasViajesBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaAgenciasViajesBajaType()

        ''' <summary>
        ''' Flattened like every RespuestaLinea array here. The getter returns the stored array
        ''' itself, so replacing an element in it changes this response.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaMetalicoBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaMetalicoBajaType()

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaComunitariaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaComunitariaBajaType()

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaBienBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaBienBajaType()

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaRecibidaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaRecibidaBajaType()

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaExpedidaBajaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaExpedidaBajaType()

        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Response type whose RespuestaLinea items are RespuestaRecibidaPagoType, the line type
    ''' without RefExterna or CSV.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaSuministro.xsd")>  _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField As RespuestaRecibidaPagoType()

        ''' <summary>
        ''' The field starts as Nothing and stays so until it is assigned or filled by the
        ''' serializer, so check it before iterating.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")>  _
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
    ''' Type in the SuministroInformacion namespace that holds only the CabeceraSiiBaja header. It
    ''' has no XmlRoot attribute, so when it is serialized as a root, the element takes the class
    ''' name unless the serializer is given an override.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' Starts as Nothing; when it is still Nothing, the Cabecera element is left out of the
        ''' output.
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
