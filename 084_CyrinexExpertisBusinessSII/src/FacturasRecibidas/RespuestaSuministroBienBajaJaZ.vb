' Declares five response-record classes that XmlSerializer fills from the response schema
' namespace. Four of them report a PeriodoLiquidacion, and each of those four has its own small
' period class. Every record class ends with the same four outcome fields: EstadoRegistro,
' CodigoErrorRegistro, DescripcionErrorRegistro and CSV. Before them come the fields that identify
' the record: a period, an invoice ID, IdentificacionBien, a counterparty, ClaveOperacion or
' RefExterna, depending on the class. The period classes are separate copies of the same Ejercicio
' and Periodo pair, because each is tied to an inline, unnamed type in the schema. All properties
' wrap their fields directly, with no validation.
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    ''' <summary>
    ''' Identifies the record by period, community invoice ID and IdentificacionBien, in that
    ''' element order. Of the classes here, only this one carries both an invoice ID and a period.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaBienBajaType

        ''' <summary>
        ''' Typed to its own period class rather than a shared one. A period object from another
        ''' record class cannot be assigned here, even though its fields match.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Uses the same IDFacturaComunitariaType as RespuestaComunitariaBajaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' A String with no DataType, read and written as free text.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        ''' <summary>
        ''' No Specified flag accompanies this field, so a missing element simply leaves it at its
        ''' type's default value.
        ''' </summary>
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
        ''' The xs:integer mapping affects only the schema type. The property stays a String, so an
        ''' absent code reads back as Nothing rather than zero.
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
        ''' Left Nothing when the response carries no CSV element, so check for Nothing before using
        ''' it.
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
    ''' AnonymousType True maps this class to the unnamed type declared inline under
    ''' PeriodoLiquidacion. That is why every record class with a period needs its own copy of this
    ''' pair.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaBienBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Ejercicio is a String, so the text is kept exactly as received, leading zeros or spaces
        ''' included, with no numeric parsing.
        ''' </summary>
        Private ejercicioField As String

        ''' <summary>
        ''' The same TipoPeriodoType is used in all four period classes, so they all accept the same
        ''' period values.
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
    ''' Identifies the record by period and counterparty only. This shape has no invoice ID and no
    ''' RefExterna.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaAgenciasViajesBajaType

        ''' <summary>
        ''' Points to this class's own period copy, not the one used by RespuestaBienBajaType.
        ''' </summary>
        Private periodoLiquidacionField As RespuestaAgenciasViajesBajaTypePeriodoLiquidacion

        ''' <summary>
        ''' Same counterparty type as FacturaRecibidaType.Contraparte, so a counterparty object can
        ''' be shared between the two.
        ''' </summary>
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
        ''' Same integer-as-text mapping as in the other record classes.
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
    ''' Field for field the same as the other period classes, but a distinct type that cannot be
    ''' swapped with them.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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

    ''' <summary>
    ''' Same element layout as RespuestaAgenciasViajesBajaType: period, then counterparty, then the
    ''' four outcome fields. It is still a separate class, so code handling both must treat them as
    ''' different types.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaMetalicoBajaType

        ''' <summary>
        ''' Points to this class's own period copy.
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
        ''' Same integer-as-text mapping: the code stays a String, and Nothing means the element was
        ''' absent.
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
    ''' One more copy of the Ejercicio and Periodo pair, bound to the PeriodoLiquidacion element of
    ''' RespuestaMetalicoBajaType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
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
    ''' Like the counterparty-based records, but it adds ClaveOperacion between Contraparte and
    ''' EstadoRegistro. No Order is set on any element, so that position follows the declaration
    ''' order, and moving the property may move the element.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaOperacionesSegurosBajaType

        Private periodoLiquidacionField As RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' No Specified companion gates ClaveOperacion, so its presence is not flagged separately.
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
        ''' Same integer-as-text mapping as the other outcome codes.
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
    ''' Period copy bound to the PeriodoLiquidacion element of RespuestaOperacionesSegurosBajaType.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaOperacionesSegurosBajaTypePeriodoLiquidacion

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
    ''' The only record class here without a period. It is identified by an invoice ID followed by
    ''' RefExterna.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/RespuestaSuministro.xsd"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class RespuestaRecibidaBajaType

        ''' <summary>
        ''' Uses IDFacturaRecibidaNombreBCType rather than the community invoice ID type, so IDs
        ''' from RespuestaBienBajaType or RespuestaComunitariaBajaType cannot be assigned here.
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
        ''' As in every other record class, the code stays a String despite the xs:integer mapping.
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
        ''' Nothing when the element is absent from the response.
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

End Namespace
