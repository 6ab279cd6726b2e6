' Maps parts of the Bizkaia SII query and response XML onto plain classes that
' System.Xml.Serialization.XmlSerializer reads and writes. Each class keeps private fields behind
' pass-through properties, so the attributes alone decide element names, namespaces, nesting and
' which optional values appear. No member validates, converts or computes anything. Responses of
' both kinds share the party, breakdown and tax-line classes. The breakdown is picked at run time
' by the type of object placed in an Object-typed Item property. Optional enum members are written
' only when their paired Specified flag is True, and amounts and dates stay strings copied
' verbatim.
Option Compare Text
Imports System.Xml.Serialization
Imports System.Xml

Namespace FacturasEmitidas.bizkaia


    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
   Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' Holds whichever breakdown was read or will be written. The attributes on Item map a
        ''' TipoSinDesgloseType to a DesgloseFactura element and a TipoConDesgloseType to a
        ''' DesgloseTipoOperacion element. Nothing writes neither element.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                ' The element name is not kept separately from the object, so callers must test
                ' the runtime type with TypeOf ... Is to learn which breakdown arrived before
                ' casting.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' The setter accepts any object. Only the two mapped types can be serialized, and
                ' XmlSerializer throws an InvalidOperationException when it meets any other type
                ' here at write time.
                Me.itemField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Splits an amount set into a Sujeta part and a NoSujeta part. Either may be Nothing, and
        ''' a Nothing member writes no element. The class is used both as DesgloseFactura and as
        ''' TipoConDesgloseType.Entrega, so any change here alters the XML in both places.
        ''' </summary>
        Private sujetaField As SujetaType

        ''' <summary>
        ''' Uses NoSujetaType, which TipoSinDesglosePrestacionType shares. Editing NoSujetaType
        ''' therefore affects every breakdown path.
        ''' </summary>
        Private noSujetaField As NoSujetaType

        '''<remarks/>
        Public Property Sujeta() As SujetaType
            Get
                ' Returns the stored reference, so changes made through it show up in this object
                ' without another assignment.
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class SujetaType

        ''' <summary>
        ''' Written as an Exenta wrapper element with one DetalleExenta child per entry. For an
        ''' array of two items, the output holds two DetalleExenta elements. Nothing entries are
        ''' skipped because IsNullable is False, and a Nothing array omits the wrapper entirely.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        ''' <summary>
        ''' Uses SujetaTypeNoExenta, whose DetalleIVA lines carry TipoRecargoEquivalencia and
        ''' CuotaRecargoEquivalencia. The SujetaPrestacionType counterpart lacks these.
        ''' </summary>
        Private noExentaField As SujetaTypeNoExenta

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                ' Returns the array itself, not a copy, so changing an element of the returned
                ' array changes this object's content.
                Return Me.exentaField
            End Get
            Set(ByVal value() As DetalleExentaType)
                ' An empty array is not the same as Nothing. An empty array still writes an empty
                ' Exenta element, while Nothing writes none.
                Me.exentaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class DetalleExentaType

        ''' <summary>
        ''' A value-type enum, so it is never Nothing. A fresh instance holds the enum's zero value
        ''' until assigned. Whether it reaches the XML depends only on CausaExencionSpecified.
        ''' </summary>
        Private causaExencionField As CausaExencionType

        ''' <summary>
        ''' Decides whether CausaExencion is written. XmlSerializer emits the element only while
        ''' this is True, and sets it to True when it reads the element. For example, assigning
        ''' CausaExencion without setting this flag yields a DetalleExenta holding only
        ''' BaseImponible.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean

        ''' <summary>
        ''' The taxable base is kept as text and copied verbatim. The caller must supply the exact
        ''' decimal formatting the schema wants, because nothing here parses, rounds or checks it.
        ''' </summary>
        Private baseImponibleField As String

        '''<remarks/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set(ByVal value As CausaExencionType)
                Me.causaExencionField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CausaExencionSpecified() As Boolean
            Get
                ' XmlIgnore keeps this flag out of the XML itself; it only steers the serializer.
                ' After deserialization, False means the element was absent.
                Return Me.causaExencionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                ' The setter is the only way to make an assigned CausaExencion appear. Callers
                ' building a request must set it in addition to the value.
                Me.causaExencionFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class SujetaTypeNoExenta

        ''' <summary>
        ''' This enum has no Specified partner, so it is always written, even when never assigned. A
        ''' new instance emits the enum's zero value.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' Written as a DesgloseIVA wrapper with one DetalleIVA per non-Nothing entry. The wrapper
        ''' and null-entry rules are the same as for Exenta.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType

        '''<remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                ' Holds the caller's array reference, so later edits to that array change what
                ' will be serialized.
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value() As DetalleIVAEmitidaType)
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class DetalleIVAEmitidaType

        ''' <summary>
        ''' Rate kept as text. Five string fields follow, written in declaration order, and any
        ''' Nothing string leaves its element out.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Nothing checks CuotaRepercutida against BaseImponible and TipoImpositivo. For example, a
        ''' base of "100.00" at rate "21.00" is not turned into "21.00" here; the caller computes
        ''' and formats it.
        ''' </summary>
        Private cuotaRepercutidaField As String

        ''' <summary>
        ''' This line type, used under SujetaTypeNoExenta, is the only one carrying
        ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia. DetalleIVAEmitidaPrestacionType
        ''' has neither field, so these values have no counterpart on the PrestacionServicios path.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        ''' <summary>
        ''' Like the other amounts, this is written only when not Nothing, independently of
        ''' TipoRecargoEquivalencia. One can therefore appear without the other.
        ''' </summary>
        Private cuotaRecargoEquivalenciaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class NoSujetaType

        ''' <summary>
        ''' Two independent text amounts, each optional: Nothing omits its element. No total or
        ''' cross-check is derived from them.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String

        Private importeTAIReglasLocalizacionField As String

        '''<remarks/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                ' Returns the stored string unchanged; an element absent from read XML leaves this
                ' Nothing rather than empty.
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set(ByVal value As String)
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set(ByVal value As String)
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class TipoConDesgloseType

        ''' <summary>
        ''' PrestacionServicios uses the Prestacion classes, whose IVA lines have three fields.
        ''' Either member may be Nothing, in which case its element is not written.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Reuses TipoSinDesgloseType with its five-field IVA lines, so an Entrega subtree has the
        ''' same shape as a DesgloseFactura subtree. Mapping code can serve both.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType

        '''<remarks/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set(ByVal value As TipoSinDesglosePrestacionType)
                ' Assigning Nothing here drops the PrestacionServicios element while leaving any
                ' Entrega intact. The two branches are independent.
                Me.prestacionServiciosField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set(ByVal value As TipoSinDesgloseType)
                Me.entregaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class TipoSinDesglosePrestacionType

        ''' <summary>
        ''' Mirrors TipoSinDesgloseType for PrestacionServicios. Only the Sujeta branch differs in
        ''' type, while NoSujeta reuses NoSujetaType.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType

        Private noSujetaField As NoSujetaType

        '''<remarks/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                ' Returns SujetaPrestacionType, not SujetaType. Code that handles both paths
                ' cannot pass this value where a SujetaType is required, as the classes are
                ' unrelated.
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaPrestacionType)
                Me.sujetaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class SujetaPrestacionType

        ''' <summary>
        ''' Same exempt-line array as SujetaType.Exenta, with the same DetalleExentaType entries and
        ''' the same wrapper and null-entry rules.
        ''' </summary>
        Private exentaField() As DetalleExentaType

        ''' <summary>
        ''' Points to SujetaPrestacionTypeNoExenta, whose DetalleIVA lines have no
        ''' TipoRecargoEquivalencia or CuotaRecargoEquivalencia.
        ''' </summary>
        Private noExentaField As SujetaPrestacionTypeNoExenta

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=False)> _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set(ByVal value() As DetalleExentaType)
                Me.exentaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set(ByVal value As SujetaPrestacionTypeNoExenta)
                Me.noExentaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class SujetaPrestacionTypeNoExenta

        ''' <summary>
        ''' Always written, like SujetaTypeNoExenta.TipoNoExenta, because it has no Specified flag.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType

        ''' <summary>
        ''' The element name DetalleIVA matches the other branch, so the tag alone does not say
        ''' which line type is meant. The enclosing PrestacionServicios or Entrega element decides
        ''' it during deserialization.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType

        '''<remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set(ByVal value As TipoOperacionSujetaNoExentaType)
                Me.tipoNoExentaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value() As DetalleIVAEmitidaPrestacionType)
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class DetalleIVAEmitidaPrestacionType

        ''' <summary>
        ''' Holds three text fields only. Copying a DetalleIVAEmitidaType into this type must drop
        ''' TipoRecargoEquivalencia and CuotaRecargoEquivalencia, as there is nowhere to put them.
        ''' </summary>
        Private tipoImpositivoField As String

        Private baseImponibleField As String

        ''' <summary>
        ''' Copied verbatim; no value is computed from BaseImponible or TipoImpositivo.
        ''' </summary>
        Private cuotaRepercutidaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
   Partial Public Class FacturaRespuestaRecibidaType
        Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.FacturaRespuestaType

        ''' <summary>
        ''' These members follow the inherited FacturaRespuestaType ones. XmlSerializer writes
        ''' base-class members first, then these in declaration order. DesgloseFactura here is a
        ''' DesgloseFacturaRecibidasType, not the Item choice used by the other response types.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' The same PersonaFisicaJuridicaType is used by FacturaRespuestaExpedidaType.Contraparte,
        ''' so its NIF-or-IDOtro choice applies to both.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' A date kept as a string with no parsing, so its format is whatever was assigned or read.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' Amount as text. Nothing relates it to the lines inside DesgloseFactura.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Shares FacturaARType with FacturaRespuestaExpedidaType.Cobros, so both responses read
        ''' that subtree with the same class.
        ''' </summary>
        Private pagosField As FacturaARType

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class PersonaFisicaJuridicaType

        ''' <summary>
        ''' Name kept as text. The identity of the party comes from Item, not from this field.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Optional text: Nothing omits the element, and it is independent of the NIF or IDOtro
        ''' choice in Item.
        ''' </summary>
        Private nIFRepresentanteField As String

        ''' <summary>
        ''' A choice between identifiers. A String value is written as an NIF element and an
        ''' IDOtroType as an IDOtro element. On reading, an NIF element yields a String and an
        ''' IDOtro element an IDOtroType. So assigning any string produces an NIF element holding
        ''' that text.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIFRepresentante() As String
            Get
                Return Me.nIFRepresentanteField
            End Get
            Set(ByVal value As String)
                Me.nIFRepresentanteField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                ' Callers must check TypeOf Item Is String or Is IDOtroType before use, because
                ' either form may come back from the XML.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                ' A value of any third type is stored without complaint but fails when serialized.
                ' Nothing leaves both elements out.
                Me.itemField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class IDOtroType

        ''' <summary>
        ''' Country code enum, optional through CodigoPaisSpecified. Leaving that flag False omits
        ''' CodigoPais even if a value was assigned.
        ''' </summary>
        Private codigoPaisField As CountryType2

        ''' <summary>
        ''' XmlSerializer sets this True when a CodigoPais element is read. After loading a
        ''' response, False means no country code was sent.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean

        ''' <summary>
        ''' IDType has no Specified flag, so it is always written. A new instance emits the enum's
        ''' zero value.
        ''' </summary>
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType

        ''' <summary>
        ''' Identifier text copied verbatim, with no format check.
        ''' </summary>
        Private idField As String

        '''<remarks/>
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set(ByVal value As CountryType2)
                Me.codigoPaisField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaIDTypeType)
                Me.iDTypeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
   Partial Public Class FacturaRespuestaExpedidaType
        Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.FacturaRespuestaType

        ''' <summary>
        ''' Written as DetalleInmueble entries inside a DatosInmueble wrapper. Nothing omits the
        ''' wrapper, and Nothing entries are skipped.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' Amount as text, independent of the DatosInmueble entries; nothing sums or checks them.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' This enum and the next four each pair with a Specified flag. XmlSerializer writes each
        ''' one only when its flag is True, so a caller must set both the value and the flag.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' True after reading means the element was present. Setting it True without assigning the
        ''' enum writes the enum's zero value.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' Uses the same EmitidaPorTercerosType enum as EmitidaPorTercerosODestinatario but has its
        ''' own flag. Setting one leaves the other unwritten.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        ''' <summary>
        ''' Written only while VariosDestinatariosSpecified is True.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType

        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Written only while CuponSpecified is True; the default False hides any assigned value.
        ''' </summary>
        Private cuponField As CuponType

        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' Maps to an element whose name has dots, FacturaSinIdentifDestinatarioAritculo6.1.d,
        ''' which a VB identifier cannot hold. Renaming the property would not change the XML, but
        ''' removing its attribute would rename the element to the property name.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        ''' <summary>
        ''' Flag for the dotted element; it follows the same Specified rule as the other enums here.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' Party identity via PersonaFisicaJuridicaType, whose Item holds either an NIF string or
        ''' an IDOtroType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Breakdown wrapper whose Item choice works like
        ''' FacturaRespuestaInformadaProveedorTypeTipoDesglose.Item, mapping to the same two
        ''' classes.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Shares FacturaARType with FacturaRespuestaRecibidaType.Pagos.
        ''' </summary>
        Private cobrosField As FacturaARType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value() As DatosInmuebleType)
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
   Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose

        ''' <summary>
        ''' Same two-way choice as the other TipoDesglose wrapper. TipoSinDesgloseType maps to
        ''' DesgloseFactura, and TipoConDesgloseType maps to DesgloseTipoOperacion. For example,
        ''' assigning New TipoConDesgloseType() writes a DesgloseTipoOperacion element.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))> _
        Public Property Item() As Object
            Get
                ' Test the runtime type before casting, since either breakdown class may be
                ' returned after reading.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class ClavePaginacionClienteType

        ''' <summary>
        ''' Groups the issuer, series number, issue date and Cliente into one type. All text is
        ''' copied verbatim and each Nothing member is omitted.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura

        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Date as a string; no parsing or format check happens here.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' Cliente is a PersonaFisicaJuridicaUnicaESType, a different class from
        ''' PersonaFisicaJuridicaType. Values cannot be passed between the two without copying
        ''' fields.
        ''' </summary>
        Private clienteField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As ClavePaginacionClienteTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.clienteField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura

        ''' <summary>
        ''' Anonymous type, so it appears only as the content of the IDEmisorFactura element. Unlike
        ''' PersonaFisicaJuridicaType, it has a fixed NIF element and no IDOtro choice.
        ''' </summary>
        Private nombreRazonField As String

        ''' <summary>
        ''' Plain text; nothing checks its format.
        ''' </summary>
        Private nIFField As String

        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set(ByVal value As String)
                Me.nombreRazonField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set(ByVal value As String)
                Me.nIFField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class RangoFechaType

        ''' <summary>
        ''' Desde and Hasta are independent strings. Nothing checks that Desde is not after Hasta or
        ''' that either parses as a date.
        ''' </summary>
        Private desdeField As String

        Private hastaField As String

        '''<remarks/>
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set(ByVal value As String)
                Me.desdeField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set(ByVal value As String)
                Me.hastaField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasClienteType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasAgrupadasProveedorType)), _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LRFiltroFactInformadasProveedorType))> _
   Partial Public Class RegistroSiiImputacion

        ''' <summary>
        ''' The XmlInclude attributes register four derived filter types. When one of them is
        ''' written where this type is declared, XmlSerializer tags it with xsi:type so it reads
        ''' back as the derived type. Adding another subclass needs another XmlInclude here.
        ''' </summary>
        Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion

        '''<remarks/>
        Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
            Get
                ' Returns the nested RegistroSiiImputacionPeriodoImputacion. Nothing omits the
                ' whole PeriodoImputacion element.
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As RegistroSiiImputacionPeriodoImputacion)
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
   Partial Public Class RegistroSiiImputacionPeriodoImputacion

        ''' <summary>
        ''' Year kept as text; the period within it is the TipoPeriodoType enum below.
        ''' </summary>
        Private ejercicioImputacionField As String

        ''' <summary>
        ''' No Specified flag, so the period is always written, as the enum's zero value if unset.
        ''' The member repeats the outer property's name, giving a PeriodoImputacion element nested
        ''' inside another.
        ''' </summary>
        Private periodoImputacionField As TipoPeriodoType

        '''<remarks/>
        Public Property EjercicioImputacion() As String
            Get
                Return Me.ejercicioImputacionField
            End Get
            Set(ByVal value As String)
                Me.ejercicioImputacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PeriodoImputacion() As TipoPeriodoType
            Get
                Return Me.periodoImputacionField
            End Get
            Set(ByVal value As TipoPeriodoType)
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class

    'NOTE: Generated code may require at least .NET Framework 4.5 or .NET Core/Standard 2.0.
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/ConsultaLR.xsd")> _
   Partial Public Class LRFiltroFactInformadasAgrupadasProveedorType
        Inherits Cyrinex.Expertis.Business.SII.FacturasEmitidas.bizkaia.RegistroSiiImputacion

        ''' <summary>
        ''' Added after the inherited PeriodoImputacion, which XmlSerializer writes first. Nothing
        ''' omits the Proveedor element.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Optional enum: written only while EstadoCuadreSpecified is True, otherwise left out even
        ''' if assigned.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreImputacionType

        ''' <summary>
        ''' Set True by XmlSerializer when an EstadoCuadre element is read. Callers must set it
        ''' themselves to include the value in output.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.proveedorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreImputacionType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreImputacionType)
                Me.estadoCuadreField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
    End Class


End Namespace
