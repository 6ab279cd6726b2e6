' Plain data classes that XmlSerializer maps to and from the SII invoice XML schemas: issued and
' received invoice records, their tax breakdowns, counterparties, pagination keys, date ranges and
' imputation periods. Each class keeps its values in private fields behind public properties, and
' XmlSerializer reads and writes those properties, so the object graph mirrors the XML nesting.
' For example, FacturaRespuestaExpedidaType leads to TipoDesglose, then TipoConDesgloseType,
' TipoSinDesglosePrestacionType, SujetaPrestacionType, and finally
' DetalleIVAEmitidaPrestacionType. Choice elements are held in Object properties whose runtime
' type picks the element name, and optional enum values are paired with a Boolean Specified
' property that decides whether the value is written. Amounts, dates and identifiers are stored as
' strings and written exactly as given.
Option Strict Off
Option Explicit On
Imports System.Xml.Serialization

Namespace FacturasEmitidas.gipuzkoa
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' When this is Nothing, XmlSerializer omits the SituacionInmueble element from the
        ''' serialized property entry.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' Written verbatim: nothing in this class checks its format or length.
        ''' </summary>
        Private referenciaCatastralField As String
        
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' A single Object field, so only one of the two choice payloads declared on Item can be
        ''' held at a time.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The runtime type of the assigned object selects the element name: a TipoSinDesgloseType
        ''' is written as DesgloseFactura and a TipoConDesgloseType as DesgloseTipoOperacion. On
        ''' reading, whichever element is present decides which type is created. Assigning any other
        ''' type makes serialization throw, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType
        
        ''' <summary>
        ''' Sujeta and NoSujeta are independent references. Each one that is not Nothing is written,
        ''' so this object can carry one breakdown, both, or, with both Nothing, an empty element.
        ''' </summary>
        Private sujetaField As SujetaType
        
        ''' <summary>
        ''' NoSujetaType is shared with TipoSinDesglosePrestacionType, so a change to it affects
        ''' both goods and services breakdowns.
        ''' </summary>
        Private noSujetaField As NoSujetaType
        
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType
        
        ''' <summary>
        ''' Array backing Exenta. Entry order is the order of the DetalleExenta elements in the XML.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        Private noExentaField As SujetaTypeNoExenta
        
        ''' <summary>
        ''' Written as an Exenta wrapper holding one DetalleExenta element per entry. A Nothing
        ''' array omits the wrapper and a zero-length array writes an empty one. IsNullable false
        ''' means Nothing entries are skipped rather than written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Its type is the nested anonymous type declared in SujetaTypeNoExenta, which exists only
        ''' as the content of this element.
        ''' </summary>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType
        
        Private causaExencionField As CausaExencionType
        
        ''' <summary>
        ''' An enum field can never be Nothing, so this flag is the only record of whether
        ''' CausaExencion is present in the XML.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean
        
        Private baseImponibleField As String
        
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps this flag out of the XML. XmlSerializer instead follows the
        ''' name-plus-Specified convention: it writes CausaExencion only while this is True and sets
        ''' it True when the element is read. Example: assigning CausaExencion and leaving this
        ''' False yields a DetalleExenta containing only BaseImponible.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Amount kept as text, so a value such as "100.50" appears in the XML exactly as assigned.
        ''' The decimal separator and precision are whatever the caller supplies.
        ''' </summary>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaTypeNoExenta
        
        ''' <summary>
        ''' Backing field for TipoNoExenta; as an enum it starts at its zero value until assigned.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        Private desgloseIVAField() As DetalleIVAEmitidaType
        
        ''' <summary>
        ''' Has no Specified companion, so it is written every time NoExenta is written. If left
        ''' unassigned, it serializes the enum's zero value.
        ''' </summary>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Written as a DesgloseIVA wrapper with one DetalleIVA element per entry. The same
        ''' Nothing, empty-array and Nothing-entry rules apply as for Exenta.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType
        
        ''' <summary>
        ''' Every field of this class is a string, and a field left as Nothing is omitted from its
        ''' DetalleIVA element.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaRepercutidaField As String
        
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' No arithmetic links the amounts here. With BaseImponible "100.00" and TipoImpositivo
        ''' "21", the caller must also set CuotaRepercutida to "21.00" itself.
        ''' </summary>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The surcharge pair is absent from DetalleIVAEmitidaPrestacionType, so these two values
        ''' exist only on the goods-side breakdown.
        ''' </summary>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType
        
        ''' <summary>
        ''' The XML element name is the property name, underscores included, so renaming the
        ''' property changes the element.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String
        
        Private importeTAIReglasLocalizacionField As String
        
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Both amounts are optional strings. With both Nothing, an empty NoSujeta element is still
        ''' written whenever the parent references this object.
        ''' </summary>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType
        
        ''' <summary>
        ''' The services side uses the Prestacion variants, whose detail type lacks the
        ''' equivalence-surcharge fields.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Entrega reuses TipoSinDesgloseType, the same class that TipoDesglose.Item writes as
        ''' DesgloseFactura, so goods lines here carry the surcharge fields too.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType
        
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property
        
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Mirrors TipoSinDesgloseType, but Sujeta points to the services-specific
        ''' SujetaPrestacionType.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType
        
        Private noSujetaField As NoSujetaType
        
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType
        
        ''' <summary>
        ''' Same DetalleExenta item type and wrapper rules as SujetaType.Exenta.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        Private noExentaField As SujetaPrestacionTypeNoExenta
        
        ''' <summary>
        ''' Nothing omits the wrapper, an empty array writes an empty wrapper, and Nothing entries
        ''' are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionTypeNoExenta
        
        ''' <summary>
        ''' Enum with no Specified flag, so it is always written with the enclosing NoExenta,
        ''' defaulting to the enum's zero value.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
        
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The items are still named DetalleIVA, as on the goods side, but their type has only
        ''' three fields.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaPrestacionType
        
        ''' <summary>
        ''' Holds the first three fields of DetalleIVAEmitidaType only. Moving a line between the
        ''' two breakdown types drops or requires the surcharge values.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaRepercutidaField As String
        
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Stored independently of TipoImpositivo and BaseImponible: nothing here computes or
        ''' checks it.
        ''' </summary>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Inherits from FacturaRespuestaType. XmlSerializer writes the inherited members before
        ''' the five declared here.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private fechaRegContableField As String
        
        Private cuotaDeducibleField As String
        
        ''' <summary>
        ''' Pagos uses the same FacturaARType that FacturaRespuestaExpedidaType uses for Cobros.
        ''' </summary>
        Private pagosField As FacturaARType
        
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The identifier inside is a choice between NIF and IDOtro; see
        ''' PersonaFisicaJuridicaType.Item.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date kept as a string: the serializer neither parses nor validates it.
        ''' </summary>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A text amount with no relation enforced to the IVA detail amounts in DesgloseFactura.
        ''' </summary>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
        
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaType
        
        Private nombreRazonField As String
        
        Private nIFRepresentanteField As String
        
        ''' <summary>
        ''' Holds either the NIF string or an IDOtroType, chosen through the attributes on Item.
        ''' </summary>
        Private itemField As Object
        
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
        
        ''' <summary>
        ''' A String value is written as NIF and an IDOtroType as IDOtro. Reading sets Item to
        ''' whichever element appears. Any other type fails at serialization, and Nothing writes
        ''' neither, leaving only NombreRazon and NIFRepresentante.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class IDOtroType
        
        Private codigoPaisField As CountryType2
        
        ''' <summary>
        ''' Needed because CodigoPais is an enum and cannot signal absence by being Nothing.
        ''' </summary>
        Private codigoPaisFieldSpecified As Boolean
        
        Private iDTypeField As PersonaFisicaJuridicaIDTypeType
        
        Private idField As String
        
        Public Property CodigoPais() As CountryType2
            Get
                Return Me.codigoPaisField
            End Get
            Set
                Me.codigoPaisField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Ignored in the XML. While False, CodigoPais is left out even if it holds a value; when
        ''' an IDOtro element containing CodigoPais is read, it becomes True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CodigoPaisSpecified() As Boolean
            Get
                Return Me.codigoPaisFieldSpecified
            End Get
            Set
                Me.codigoPaisFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Has no Specified companion, so every IDOtro element carries IDType, defaulting to the
        ''' enum's zero value when unset.
        ''' </summary>
        Public Property IDType() As PersonaFisicaJuridicaIDTypeType
            Get
                Return Me.iDTypeField
            End Get
            Set
                Me.iDTypeField = value
            End Set
        End Property
        
        Public Property ID() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Inherits from FacturaRespuestaType like the received-invoice record, with issued-side
        ''' fields added after the inherited ones.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' Each of the four enum fields below is paired with its own Specified flag. Only the ones
        ''' whose flag is True appear in the XML.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        Private contraparteField As PersonaFisicaJuridicaType
        
        Private tipoDesgloseField As FacturaRespuestaExpedidaTypeTipoDesglose
        
        Private cobrosField As FacturaARType
        
        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble per entry. A Nothing array
        ''' omits it, and Nothing entries are skipped.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A text amount written as given; Nothing omits the element.
        ''' </summary>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Example: setting EmitidaPorTercerosODestinatario without setting this to True sends no
        ''' such element. Reading the element sets it to True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property
        
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Works like EmitidaPorTercerosODestinatarioSpecified, but for the gas-market field. Both
        ''' use EmitidaPorTercerosType yet are written independently.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property
        
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls VariosDestinatarios: only when this is True does the enum value reach the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property
        
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls Cupon the same way. An unset flag hides even a non-default value.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot. The attribute
        ''' therefore maps this property to that exact name, and renaming the property leaves the
        ''' XML unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Governs whether the element named in the attribute above is written, and is set True
        ''' when that element is read.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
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
        
        ''' <summary>
        ''' Carries the DesgloseFactura or DesgloseTipoOperacion choice through the nested class
        ''' that follows.
        ''' </summary>
        Public Property TipoDesglose() As FacturaRespuestaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaExpedidaTypeTipoDesglose
        
        ''' <summary>
        ''' Same shape as FacturaRespuestaInformadaProveedorTypeTipoDesglose, but a separate
        ''' anonymous type in this record's namespace, so the two cannot be assigned to each other.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The same type-to-name rule applies: TipoSinDesgloseType becomes DesgloseFactura,
        ''' TipoConDesgloseType becomes DesgloseTipoOperacion, and any other type makes
        ''' serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionClienteType
        
        ''' <summary>
        ''' Every part of this key is a reference or string, so any part left as Nothing is simply
        ''' omitted from the element.
        ''' </summary>
        Private iDEmisorFacturaField As ClavePaginacionClienteTypeIDEmisorFactura
        
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' A date as text: this class does not check that it matches the format the schema expects.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        Private clienteField As PersonaFisicaJuridicaUnicaESType
        
        Public Property IDEmisorFactura() As ClavePaginacionClienteTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
        
        Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.clienteField
            End Get
            Set
                Me.clienteField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class ClavePaginacionClienteTypeIDEmisorFactura
        
        Private nombreRazonField As String
        
        ''' <summary>
        ''' The issuer's NIF here is a plain string, not the NIF or IDOtro choice that
        ''' PersonaFisicaJuridicaType offers.
        ''' </summary>
        Private nIFField As String
        
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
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
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class RangoFechaType
        
        ''' <summary>
        ''' Both bounds are strings that this class neither parses nor compares, so Desde later than
        ''' Hasta is serialized as given.
        ''' </summary>
        Private desdeField As String
        
        Private hastaField As String
        
        Public Property Desde() As String
            Get
                Return Me.desdeField
            End Get
            Set
                Me.desdeField = value
            End Set
        End Property
        
        Public Property Hasta() As String
            Get
                Return Me.hastaField
            End Get
            Set
                Me.hastaField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),  _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasAgrupadasClienteType)),  _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasAgrupadasProveedorType)),  _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasClienteType)),  _
     System.Xml.Serialization.XmlInclude(GetType(LRFiltroFactInformadasProveedorType))>  _
    Partial Public Class RegistroSiiImputacion
        
        ''' <summary>
        ''' Through XmlInclude, a serializer built for this base type also accepts the four listed
        ''' filter types. When one of them is assigned where this base is declared, an xsi:type
        ''' attribute names the derived type.
        ''' </summary>
        Private periodoImputacionField As RegistroSiiImputacionPeriodoImputacion
        
        Public Property PeriodoImputacion() As RegistroSiiImputacionPeriodoImputacion
            Get
                Return Me.periodoImputacionField
            End Get
            Set
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Partial Public Class RegistroSiiImputacionPeriodoImputacion
        
        ''' <summary>
        ''' The year is text, written as given.
        ''' </summary>
        Private ejercicioImputacionField As String
        
        Private periodoImputacionField As TipoPeriodoType
        
        Public Property EjercicioImputacion() As String
            Get
                Return Me.ejercicioImputacionField
            End Get
            Set
                Me.ejercicioImputacionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This enum shares its name with the outer property, which produces a PeriodoImputacion
        ''' element nested inside another. With no Specified flag, it is always written, using the
        ''' enum's zero value when unset.
        ''' </summary>
        Public Property PeriodoImputacion() As TipoPeriodoType
            Get
                Return Me.periodoImputacionField
            End Get
            Set
                Me.periodoImputacionField = value
            End Set
        End Property
    End Class
End Namespace
