' Maps part of the Araba SuministroInformacion schema onto plain classes that XmlSerializer reads
' and writes, each bound to that schema's namespace by XmlTypeAttribute. The types nest:
' TipoConDesgloseType splits into PrestacionServicios and Entrega, and the services branch runs
' through TipoSinDesglosePrestacionType to SujetaPrestacionType. Its Exenta rows are
' DetalleExentaType, and its NoExenta part holds DetalleIVAEmitidaPrestacionType rows, while
' SujetaTypeNoExenta carries the larger DetalleIVAEmitidaType rows. IDFacturaExpedidaType and its
' IDEmisorFactura child identify one issued invoice. Each property only reads or writes its
' backing field, so validation, amount formatting and the choice of which optional parts to fill
' are all left to the caller.
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleExentaType

        ''' <summary>
        ''' One exempt amount. CausaExencion is sent only while CausaExencionSpecified is True, and
        ''' BaseImponible is omitted when it is Nothing.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' XmlIgnore on its property keeps this flag out of the document. The serializer checks it
        ''' before writing CausaExencion, and when reading it sets it to True whenever a
        ''' CausaExencion element is present.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' Kept as text, so the digits and decimal separator of the exempt amount are exactly what
        ''' the caller supplied.
        ''' </summary>
        Private baseImponibleField As String

        ''' <summary>
        ''' Setting this alone does not make it appear in the output. The caller must also set
        ''' CausaExencionSpecified to True, or the value is dropped when the object is serialized.
        ''' </summary>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer pairs this flag with CausaExencion through the Specified suffix on the
        ''' member name, so renaming either property breaks the link.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaTypeNoExenta

        ''' <summary>
        ''' Its DesgloseIVA rows are DetalleIVAEmitidaType, which also carry TipoRecargoEquivalencia
        ''' and CuotaRecargoEquivalencia. The SujetaPrestacionTypeNoExenta counterpart uses rows
        ''' without those two fields.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' The getter returns this array itself, not a copy. Editing its elements changes this
        ''' object, and adding a row means building a larger array and assigning it back.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType

        ''' <summary>
        ''' Unlike CausaExencion, this value has no Specified flag, so no flag on this class keeps
        ''' it out of the output.
        ''' </summary>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a DesgloseIVA wrapper with one DetalleIVA child per entry. Nothing entries
        ''' are skipped, and a Nothing array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaType())
                ' A zero-length array still writes an empty DesgloseIVA wrapper, whereas Nothing
                ' omits the wrapper entirely.
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaType

        ''' <summary>
        ''' Rate, base and quotas are Strings sent as typed. Nothing here checks that
        ''' CuotaRepercutida agrees with BaseImponible and TipoImpositivo.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' Only this row type carries the two recargo fields. A row without recargo leaves both
        ''' Nothing, and no element is written for either.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' XmlSerializer writes the elements in member order: TipoImpositivo, BaseImponible,
        ''' CuotaRepercutida, then the two recargo values.
        ''' </summary>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class NoSujetaType

        ''' <summary>
        ''' Both amounts are optional. A Nothing string omits its element, and an empty string
        ''' writes an empty one.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        ''' <summary>
        ''' Declared second, so it follows ImportePorArticulos7_14_Otros when both are set.
        ''' </summary>
        Private importeTAIReglasLocalizacionField As String

        ''' <summary>
        ''' The serializer takes the element name from the member name when no XmlElement attribute
        ''' renames it, so this property name, underscores included, must stay as it is.
        ''' </summary>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class TipoConDesgloseType

        ''' <summary>
        ''' Either part or both may be set, and a Nothing part writes no element. The two parts use
        ''' different types, so their VAT rows differ; see DetalleIVAEmitidaPrestacionType.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Declared after PrestacionServicios, so when both are set Entrega is written second.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType

        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                Me.prestacionServiciosField = value
            End Set
        End Property

        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Sujeta and NoSujeta are independent. Either, both or neither may be set, because nothing
        ''' here checks them against each other.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        ''' <summary>
        ''' Shares NoSujetaType, so its two optional amounts follow the Nothing and empty-string
        ''' behaviour described on that class.
        ''' </summary>
        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionType

        ''' <summary>
        ''' Exenta becomes a wrapper with DetalleExenta children, while NoExenta is a single
        ''' element. Each is written whenever it is not Nothing.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        ''' <summary>
        ''' Nothing here prevents setting both Exenta and NoExenta, so an operation with exempt and
        ''' non-exempt parts writes both elements.
        ''' </summary>
        Private noExentaField As SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' Each DetalleExentaType entry becomes one DetalleExenta element. CausaExencionSpecified
        ''' lives on each row, so every row must set its own flag.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                ' Returns the stored array itself, so a change made through the result is seen by
                ' this object.
                Return Me.exentaField
            End Get
            Set(ByVal value As DetalleExentaType())
                Me.exentaField = value
            End Set
        End Property

        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' Uses the same element names as SujetaTypeNoExenta but a different row type, so an array
        ''' of one cannot be assigned to the other.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' Rows built for SujetaTypeNoExenta are a different type. To use them here, each must be
        ''' copied field by field, without its two recargo values.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        ''' <summary>
        ''' Follows the same wrapper rules as the other DesgloseIVA: Nothing entries are skipped, an
        ''' empty array yields an empty wrapper, and Nothing omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVAEmitidaPrestacionType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Partial Public Class DetalleIVAEmitidaPrestacionType

        ''' <summary>
        ''' Holds only rate, base and quota. The recargo fields of DetalleIVAEmitidaType have no
        ''' counterpart here.
        ''' </summary>
        Private tipoImpositivoField As String

        ''' <summary>
        ''' Its position between TipoImpositivo and CuotaRepercutida matches the larger row type, so
        ''' the elements the two types share serialize in the same order.
        ''' </summary>
        Private baseImponibleField As String

        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' Written as given, with no arithmetic. For example, with a rate of 21 and a base of 100
        ''' the caller must supply the quota of 21.00 itself.
        ''' </summary>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' The issued-invoice key used in query responses. Unlike the other types in these files it is
    ''' not Partial, so any added member must go in this declaration.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaType

        ''' <summary>
        ''' Nothing omits the IDEmisorFactura element entirely. An instance whose NIF is Nothing
        ''' writes an empty IDEmisorFactura element instead.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaExpedidaTypeIDEmisorFactura

        ''' <summary>
        ''' Plain text, with no check that it agrees with NumSerieFacturaEmisorResumenFin or sorts
        ''' before it.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Declared between the series number and the date, so when set it is written between those
        ''' two elements.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' Kept as text, so the date reaches the XML exactly as the caller formatted it, with no
        ''' DateTime parsing or culture conversion here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        Public Property IDEmisorFactura() As IDFacturaExpedidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        ''' <summary>
        ''' Optional: left as Nothing, it writes no element, and the key then carries only the
        ''' single series number.
        ''' </summary>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' An anonymous schema type holding the issuer NIF. It is not interchangeable with the BC
    ''' variants, even though the shape is the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
    System.SerializableAttribute(), _
    System.Diagnostics.DebuggerStepThroughAttribute(), _
    System.ComponentModel.DesignerCategoryAttribute("code"), _
    System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaExpedidaTypeIDEmisorFactura

        Private nIFField As String

        ''' <summary>
        ''' The only member, written as given, with no format or check-digit validation on this
        ''' class.
        ''' </summary>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class


End Namespace
