' Maps the reply documents returned for cancellation submissions onto plain classes that
' XmlSerializer reads and writes, and no type here does more than store a value in a backing
' field. A reply is read as a subclass of RespuestaComunBajaType. The base carries the
' submission-wide CSV, DatosPresentacion, Cabecera and EstadoEnvio, and each subclass adds one
' RespuestaLinea array whose element type identifies a record its own way: by IDFactura, by period
' and counterparty, or by period, invoice and asset. Each line reports its own EstadoRegistro plus
' optional CodigoErrorRegistro and DescripcionErrorRegistro, so callers move from the submission
' status down to each line. Property names, declaration order and the XmlType namespaces decide
' the element names and order, and those are what to preserve when editing.
Option Compare Text

Imports System.Xml.Serialization

#Disable Warning BC42105 ' La declaración Function no conduce nunca a la instrucción End Function

#Disable Warning BC42106 ' La declaración Function muestra un valor con Return
Namespace BienesInversion
    ''' <summary>
    ''' AnonymousType maps a type that is unnamed and nested in the schema, so it has no schema type
    ''' name. The three PeriodoLiquidacion classes in this file have the same shape but are separate
    ''' types. One cannot be assigned to another, and values must be copied field by field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Backing text for Ejercicio. It stays Nothing when the Ejercicio element is missing and
        ''' becomes an empty string when the element is present but empty, so code that needs a year
        ''' has to handle both cases.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' Holds the period that goes with ejercicioField. The pair together locates the
        ''' liquidation period, and nothing in this class checks one against the other.
        ''' </summary>
        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' The fiscal year is kept as text exactly as received, with no numeric check in this
        ''' class.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return ejercicioField
            End Get
            Set(ByVal value As String)
                ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' With no XmlElement attribute, the element name comes from the property name. Renaming
        ''' Periodo would make the serializer skip the incoming element without an error and leave
        ''' this property unset.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for a cash-receipt cancellation. The record is identified by PeriodoLiquidacion
    ''' and Contraparte, with no IDFactura or RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' Filled from the nested PeriodoLiquidacion element using the
        ''' RespuestaMetalicoBajaTypePeriodoLiquidacion class declared further down. It stays
        ''' Nothing when that element is absent.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Typed as PersonaFisicaJuridicaType, a different class from the
        ''' PersonaFisicaJuridicaESType used by Cabecera.Titular, so a counterparty value cannot be
        ''' assigned to a header holder or the reverse.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Per-line outcome. It is a separate value from EstadoEnvio on the enclosing reply, and
        ''' nothing in these classes derives one from the other.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        ''' <summary>
        ''' Backing text for CodigoErrorRegistro. For example, an element holding 42 is stored as
        ''' the string "42", not as a number.
        ''' </summary>
        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' The serializer writes elements in property declaration order. Keep that order matching
        ''' the schema sequence when adding or moving members.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaMetalicoBajaTypePeriodoLiquidacion
            Get
                Return periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaMetalicoBajaTypePeriodoLiquidacion)
                periodoLiquidacionField = value
            End Set
        End Property

        ''' <summary>
        ''' On write, Contraparte follows PeriodoLiquidacion and comes before EstadoRegistro,
        ''' matching the declaration order of this class.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Read it together with CodigoErrorRegistro and DescripcionErrorRegistro. The three are
        ''' independent properties, so nothing here prevents a status and an error code that
        ''' disagree.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' xs:integer has no size limit, so the error code is kept as the text that was received
        ''' rather than as a number. Convert it explicitly before any numeric comparison. It stays
        ''' Nothing when the element is absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Returns the text exactly as received, or Nothing when the element is missing. No
        ''' trimming or length limit is applied here.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the line has no CSV element, so test it before use.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Period element used by RespuestaMetalicoBajaType.PeriodoLiquidacion, the only property in
    ''' this file typed with it. Because the schema type is anonymous, the XML carries no type name
    ''' for it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaMetalicoBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Backing text for Ejercicio. Text passes through unchanged, so a value such as " 2017"
        ''' with a leading space reaches callers with the space still in it.
        ''' </summary>
        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        Public Property Ejercicio() As String
            Get
                Return ejercicioField
            End Get
            Set(ByVal value As String)
                ejercicioField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared after Ejercicio, so when this class is written the Periodo element follows the
        ''' Ejercicio element.
        ''' </summary>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for an intra-community cancellation, identified by IDFactura. RefExterna comes
    ''' back as sent, for matching against local records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaComunitariaBajaType

        ''' <summary>
        ''' Identifies the cancelled invoice for this line. It is Nothing when the reply omits
        ''' IDFactura, so a lookup by invoice must check it first.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Declaration order fixes the written element order for this class: IDFactura, RefExterna,
        ''' EstadoRegistro, CodigoErrorRegistro, DescripcionErrorRegistro, then CSV.
        ''' </summary>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as plain text with no length or format check. It is Nothing when the reply has no
        ''' RefExterna element.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return refExternaField
            End Get
            Set(ByVal value As String)
                refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' Per-line status, read from this line's own EstadoRegistro element rather than from the
        ''' reply as a whole.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing unless the reply includes a description. It is never filled in from
        ''' CodigoErrorRegistro.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV for this line, left as Nothing when the element is absent.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for a capital-goods cancellation. The record is identified by period, IDFactura
    ''' and IdentificacionBien together. IDFactura uses the same IDFacturaComunitariaType as the
    ''' intra-community line, so a change to that type affects both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaType

        ''' <summary>
        ''' Uses RespuestaBienBajaTypePeriodoLiquidacion, declared just after this class, rather
        ''' than either of the other two period classes.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Asset identifier kept as plain text. Two lines with equal IDFactura and
        ''' PeriodoLiquidacion values are told apart by this text, exactly as written in the reply.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Declared first, so on output PeriodoLiquidacion comes before IDFactura,
        ''' IdentificacionBien and RefExterna, following this declaration order.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaBienBajaTypePeriodoLiquidacion
            Get
                Return periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaBienBajaTypePeriodoLiquidacion)
                periodoLiquidacionField = value
            End Set
        End Property

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                iDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return identificacionBienField
            End Get
            Set(ByVal value As String)
                identificacionBienField = value
            End Set
        End Property

        ''' <summary>
        ''' Here RefExterna sits after IdentificacionBien, whereas in the intra-community line it
        ''' comes straight after IDFactura. Keep each class's own order when editing.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return refExternaField
            End Get
            Set(ByVal value As String)
                refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' Per-line status for one asset record, separate from the submission status on the reply.
        ''' </summary>
        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the reply carries no description for this line.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV, Nothing when the element is absent.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Period element used only by RespuestaBienBajaType.PeriodoLiquidacion within this file.
    ''' Ejercicio is written before Periodo, as in the other period classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

        Private ejercicioField As String

        Private periodoField As TipoPeriodoType

        ''' <summary>
        ''' Maps to an Ejercicio element in this class's namespace, and the text is kept exactly as
        ''' received.
        ''' </summary>
        Public Property Ejercicio() As String
            Get
                Return ejercicioField
            End Get
            Set(ByVal value As String)
                ejercicioField = value
            End Set
        End Property

        Public Property Periodo() As TipoPeriodoType
            Get
                Return periodoField
            End Get
            Set(ByVal value As TipoPeriodoType)
                periodoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for a received-invoice cancellation. Its IDFactura type is
    ''' IDFacturaRecibidaNombreBCType, the same one RespuestaRecibidaPagoType uses.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' Typed as IDFacturaRecibidaNombreBCType, so an identifier read from a
        ''' RespuestaRecibidaPagoType line can be assigned here directly, with no field-by-field
        ''' copy.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A received-invoice line returns this value while a payment line has no such member, so
        ''' code shared by both line types must not expect it on payment lines.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return refExternaField
            End Get
            Set(ByVal value As String)
                refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the reply omits the description, even if CodigoErrorRegistro is set.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV, Nothing when the element is absent.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for an issued-invoice cancellation, identified by IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaExpedidaBajaType

        ''' <summary>
        ''' Typed as IDFacturaExpedidaType, unlike the received and intra-community lines, so
        ''' invoice-matching code cannot treat the IDFactura of every line type alike.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private refExternaField As String

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Written first, followed in declaration order by RefExterna, EstadoRegistro,
        ''' CodigoErrorRegistro, DescripcionErrorRegistro and CSV.
        ''' </summary>
        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return refExternaField
            End Get
            Set(ByVal value As String)
                refExternaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Returned as received, or Nothing when absent. No text is derived here from the error
        ''' code.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Line-level CSV, Nothing when the element is absent.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Reply line for a payment cancellation. Unlike the other line types in this file, it has no
    ''' RefExterna and no CSV, so a payment line offers nothing to read for either.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaRecibidaPagoType

        ''' <summary>
        ''' Same identifier type as RespuestaRecibidaBajaType.IDFactura, so a payment line and a
        ''' received-invoice line can be matched on this value.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' With no CSV or RefExterna on this type, EstadoRegistro and the error pair are all that a
        ''' payment line reports about its record.
        ''' </summary>
        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        ''' <summary>
        ''' On write the order is IDFactura, EstadoRegistro, CodigoErrorRegistro, then
        ''' DescripcionErrorRegistro.
        ''' </summary>
        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                iDFacturaField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the element is absent. No default text is filled in.
        ''' </summary>
        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base type for every cancellation reply. It holds the fields that apply to the whole
    ''' submission, and each subclass adds its own RespuestaLinea array. The XmlInclude list tells
    ''' the serializer which derived replies may appear where this type is declared. A new reply
    ''' subclass left off this list makes the serializer throw when it meets that subclass as this
    ''' type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"), _
     XmlInclude(GetType(RespuestaLRBajaFRecibidasPagosType)), _
     XmlInclude(GetType(RespuestaLRBajaFEmitidasType)), _
     XmlInclude(GetType(RespuestaLRBajaFRecibidasType)), _
     XmlInclude(GetType(RespuestaLRBajaBienesInversionType)), _
     XmlInclude(GetType(RespuestaLRBajaOComunitariasType)), _
     XmlInclude(GetType(RespuestaLRBajaIMetalicoType)), _
     XmlInclude(GetType(RespuestaLRBajaOperacionesSegurosType)), _
     XmlInclude(GetType(RespuestaLRBajaAgenciasViajesType))> _
    Public Class RespuestaComunBajaType

        ''' <summary>
        ''' Submission-level fields in declaration order. XmlSerializer writes them with CSV first,
        ''' and all of them come before any RespuestaLinea elements that the subclasses add.
        ''' </summary>
        Private cSVField As String

        ''' <summary>
        ''' DatosPresentacionType is declared in the SuministroInformacion.xsd namespace, so its
        ''' child elements must carry that namespace to be read into this property.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacionType

        ''' <summary>
        ''' Header returned with the reply. It stays Nothing if the Cabecera element is absent.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        Private estadoEnvioField As EstadoEnvioType

        ''' <summary>
        ''' Submission-level CSV. The line types that have a CSV property carry their own value,
        ''' separate from this one.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the reply carries no DatosPresentacion element, so reach NIFPresentador or
        ''' TimestampPresentacion only after checking it.
        ''' </summary>
        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                datosPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Check for Nothing before reaching Cabecera.Titular, which is a separate object that can
        ''' also be missing.
        ''' </summary>
        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Submission-wide status. Each line carries its own EstadoRegistro, so finding the outcome
        ''' of a given record means reading that line, not only this value.
        ''' </summary>
        Public Property EstadoEnvio() As EstadoEnvioType
            Get
                Return estadoEnvioField
            End Get
            Set(ByVal value As EstadoEnvioType)
                estadoEnvioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This type, CabeceraSiiBaja and PersonaFisicaJuridicaESType use the SuministroInformacion.xsd
    ''' namespace, not RespuestaSuministro.xsd. The serializer matches elements by name and
    ''' namespace and skips unmatched ones without raising an error. A wrong namespace therefore
    ''' shows up only as properties left as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class DatosPresentacionType

        ''' <summary>
        ''' NIFPresentador text. This class does not compare it with Cabecera.Titular.NIF, so the
        ''' two values are independent.
        ''' </summary>
        Private nIFPresentadorField As String

        ''' <summary>
        ''' Stored character for character, so any parse must use the exact format found in the
        ''' reply.
        ''' </summary>
        Private timestampPresentacionField As String

        Public Property NIFPresentador() As String
            Get
                Return nIFPresentadorField
            End Get
            Set(ByVal value As String)
                nIFPresentadorField = value
            End Set
        End Property

        ''' <summary>
        ''' The timestamp is kept as text, with no parsing or culture conversion here. Callers that
        ''' need a date must parse it themselves.
        ''' </summary>
        Public Property TimestampPresentacion() As String
            Get
                Return timestampPresentacionField
            End Get
            Set(ByVal value As String)
                timestampPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' This header is shared by RespuestaComunBajaType.Cabecera and
    ''' SuministroInformacionBaja.Cabecera, so any change here alters both.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class CabeceraSiiBaja

        ''' <summary>
        ''' Declared before Titular, so the IDVersionSii element is written first in the header.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' Typed as PersonaFisicaJuridicaESType rather than the PersonaFisicaJuridicaType used by
        ''' line counterparties, so the two cannot be assigned to each other.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaESType
            Get
                Return titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaESType)
                titularField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Identity block for Cabecera.Titular. It is written in declaration order NombreRazon,
    ''' NIFRepresentante, NIF, and each member stays Nothing when its element is missing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class PersonaFisicaJuridicaESType

        Private nombreRazonField As String

        Private nIFRepresentanteField As String

        Private nIFField As String

        Public Property NombreRazon() As String
            Get
                Return nombreRazonField
            End Get
            Set(ByVal value As String)
                nombreRazonField = value
            End Set
        End Property

        ''' <summary>
        ''' Nothing when the reply has no NIFRepresentante element. NIF below is a separate value.
        ''' </summary>
        Public Property NIFRepresentante() As String
            Get
                Return nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                nIFRepresentanteField = value
            End Set
        End Property

        ''' <summary>
        ''' Plain text, with no format or checksum validation in this class.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return nIFField
            End Get
            Set(ByVal value As String)
                nIFField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds the RespuestaLinea array to the base reply. XmlSerializer writes inherited members
    ''' first, so CSV, DatosPresentacion, Cabecera and EstadoEnvio come out before every
    ''' RespuestaLinea element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOperacionesSegurosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Example: a reply with three RespuestaLinea elements yields an array of Length 3 whose
        ''' index 0 is the first element in the document. Setting an empty array or Nothing before
        ''' writing emits no RespuestaLinea elements.
        ''' </summary>
        Private respuestaLineaField() As RespuestaOperacionesSegurosBajaType

        ''' <summary>
        ''' With no wrapper element, each line is its own RespuestaLinea element repeated directly
        ''' under the reply, one per record, in document order. The field starts as Nothing, so code
        ''' that walks the lines has to allow for that.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaOperacionesSegurosBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaOperacionesSegurosBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Listed among the base type's XmlInclude entries, which lets a member declared as
    ''' RespuestaComunBajaType hold this reply.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaAgenciasViajesType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' Each RespuestaLinea element becomes one entry of this array, kept in document order.
        ''' </summary>
        Private respuestaLineaField() As RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout as RespuestaLinea in
        ''' RespuestaLRBajaOperacionesSegurosType. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaAgenciasViajesBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaAgenciasViajesBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaMetalicoBajaType, so code that walks them reads Contraparte, which
    ''' the invoice-based line types lack.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaIMetalicoType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' The getter returns the stored array itself, so changing an entry through it changes this
        ''' reply. The setter replaces the whole array.
        ''' </summary>
        Private respuestaLineaField() As RespuestaMetalicoBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaMetalicoBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaMetalicoBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaComunitariaBajaType, each keyed by an IDFacturaComunitariaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaOComunitariasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaComunitariaBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaComunitariaBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaComunitariaBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaBienBajaType, the only line type here that combines a period with an
    ''' invoice identifier and an asset identifier.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaBienesInversionType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaBienBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaBienBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaBienBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaRecibidaBajaType, which share IDFacturaRecibidaNombreBCType with the
    ''' lines of RespuestaLRBajaFRecibidasPagosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaRecibidaBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaRecibidaBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaExpedidaBajaType, the only line type here keyed by
    ''' IDFacturaExpedidaType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFEmitidasType
        Inherits RespuestaComunBajaType

        Private respuestaLineaField() As RespuestaExpedidaBajaType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaExpedidaBajaType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaExpedidaBajaType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Its lines are RespuestaRecibidaPagoType, which carry no CSV of their own, so the inherited
    ''' CSV is the only one this reply exposes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaLRBajaFRecibidasPagosType
        Inherits RespuestaComunBajaType

        ''' <summary>
        ''' As in the other subclasses, the getter returns the stored array rather than a copy.
        ''' </summary>
        Private respuestaLineaField() As RespuestaRecibidaPagoType

        ''' <summary>
        ''' Same unwrapped repeated-element layout. The field starts as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RespuestaLinea")> _
        Public Property RespuestaLinea() As RespuestaRecibidaPagoType()
            Get
                Return respuestaLineaField
            End Get
            Set(ByVal value() As RespuestaRecibidaPagoType)
                respuestaLineaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds only the header and no record lines.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class SuministroInformacionBaja

        ''' <summary>
        ''' Same class as RespuestaComunBajaType.Cabecera, so assigning a header from one to the
        ''' other shares the same object, and later edits show through both.
        ''' </summary>
        Private cabeceraField As CabeceraSiiBaja

        Public Property Cabecera() As CabeceraSiiBaja
            Get
                Return cabeceraField
            End Get
            Set(ByVal value As CabeceraSiiBaja)
                cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Not the line type of RespuestaLRBajaOperacionesSegurosType, which uses
    ''' RespuestaOperacionesSegurosBajaType. This class also carries ClaveOperacion and
    ''' RegistroDuplicado.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd")> _
    Public Class RespuestaOperacionesSegurosType

        ''' <summary>
        ''' Typed with RespuestaOperacionesSegurosTypePeriodoLiquidacion, not with any of the three
        ''' period classes declared in this file.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaOperacionesSegurosTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' ClaveOperacion is absent from the cancellation line types above, so code shared with
        ''' them cannot rely on it.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Private estadoRegistroField As EstadoRegistroType

        Private codigoErrorRegistroField As String

        Private descripcionErrorRegistroField As String

        Private cSVField As String

        ''' <summary>
        ''' Declared last, so on write RegistroDuplicado follows CSV.
        ''' </summary>
        Private registroDuplicadoField As RegistroDuplicadoType

        ''' <summary>
        ''' On write the order is PeriodoLiquidacion, Contraparte, ClaveOperacion, EstadoRegistro,
        ''' CodigoErrorRegistro, DescripcionErrorRegistro, CSV, then RegistroDuplicado.
        ''' </summary>
        Public Property PeriodoLiquidacion() As RespuestaOperacionesSegurosTypePeriodoLiquidacion
            Get
                Return periodoLiquidacionField
            End Get
            Set(ByVal value As RespuestaOperacionesSegurosTypePeriodoLiquidacion)
                periodoLiquidacionField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                claveOperacionField = value
            End Set
        End Property

        Public Property EstadoRegistro() As EstadoRegistroType
            Get
                Return estadoRegistroField
            End Get
            Set(ByVal value As EstadoRegistroType)
                estadoRegistroField = value
            End Set
        End Property

        ''' <summary>
        ''' Same integer-as-text mapping as the error code in RespuestaMetalicoBajaType.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")> _
        Public Property CodigoErrorRegistro() As String
            Get
                Return codigoErrorRegistroField
            End Get
            Set(ByVal value As String)
                codigoErrorRegistroField = value
            End Set
        End Property

        Public Property DescripcionErrorRegistro() As String
            Get
                Return descripcionErrorRegistroField
            End Get
            Set(ByVal value As String)
                descripcionErrorRegistroField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return cSVField
            End Get
            Set(ByVal value As String)
                cSVField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the only type in this file that exposes RegistroDuplicado.
        ''' </summary>
        Public Property RegistroDuplicado() As RegistroDuplicadoType
            Get
                ' Nothing when the reply carries no RegistroDuplicado element, so check it before
                ' reading its members.
                Return registroDuplicadoField
            End Get
            Set(ByVal value As RegistroDuplicadoType)
                registroDuplicadoField = value
            End Set
        End Property
    End Class
End Namespace
#Enable Warning BC42106 ' La declaración Function muestra un valor con Return

#Enable Warning BC42105 ' La declaración Function no conduce nunca a la instrucción End Function
