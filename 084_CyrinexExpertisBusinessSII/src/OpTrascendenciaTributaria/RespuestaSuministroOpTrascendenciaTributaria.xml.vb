' Holds the data that XmlSerializer maps to and from the invoice-query response XML:
' investment-goods and received-invoice query records, the received-invoice identifier and VAT
' breakdown, and a shared invoice-response base class with a supplier-reported subclass. No member
' calls another. Each property only stores or returns one field, and the serializer walks the
' object graph, writing elements in property declaration order with base-class members ahead of
' subclass members. Optional value elements come with a Specified flag, arrays become wrapper
' elements holding named items, and XmlInclude on the base type lets a base-typed member carry a
' subclass. Amounts and dates are held as text, so callers format them before assigning and parse
' them after reading.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace OpTrascendenciaTributaria
    
    ''' <summary>
    ''' One investment-goods record in a query response, made of four parts. Its own element names
    ''' sit in the RespuestaConsultaLR namespace, and the children of parts whose types use the
    ''' SuministroInformacion namespace are written in that namespace. Reordering the properties
    ''' below changes the element order in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaBienesType
        
        ''' <summary>
        ''' Backing field for the identifier. Its declared type differs from the
        ''' IDFacturaRecibidaType used by the received-invoice record, so identifiers cannot be
        ''' assumed to have the same shape across record kinds.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        
        ''' <summary>
        ''' Holds the goods details. The element DatosBienInversion is named in this record's
        ''' namespace, while the children of BienDeInversionType are written in the
        ''' SuministroInformacion namespace.
        ''' </summary>
        Private datosBienInversionField As BienDeInversionType
        
        ''' <summary>
        ''' The same DatosPresentacion2Type is used by RegistroRespuestaConsultaRecibidasType, so
        ''' both record kinds share one presentation shape.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' Uses EstadoFactura2Type, which is a different declared type from the EstadoFacturaType
        ''' in RegistroRespuestaConsultaRecibidasType.
        ''' </summary>
        Private estadoFacturaField As EstadoFactura2Type
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                ' Returns the stored reference itself, so changes made through the returned object
                ' also change this record.
                Return Me.iDFacturaField
            End Get
            Set
                ' Accepts Nothing without any check. The serializer then leaves the IDFactura
                ' element out instead of writing an empty element.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosBienInversion() As BienDeInversionType
            Get
                Return Me.datosBienInversionField
            End Get
            Set
                ' Stores the caller's object as given, with no copy, so later edits to that object
                ' show up when this record is serialized.
                Me.datosBienInversionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFactura2Type
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class BienDeInversionType
        
        ''' <summary>
        ''' Investment-good details, all kept as plain text except EntidadSucedida. No field here is
        ''' validated or converted. A Nothing value omits the element, while an empty string writes
        ''' an empty element.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' The start-of-use date is stored as raw text and written exactly as given, so its format
        ''' is entirely up to the caller.
        ''' </summary>
        Private fechaInicioUtilizacionField As String
        
        ''' <summary>
        ''' Text in, text out. For example, "80" is written as
        ''' &lt;ProrrataAnualDefinitiva&gt;80&lt;/ProrrataAnualDefinitiva&gt;, and "80,00" would be
        ''' written just as literally.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String
        
        Private regularizacionAnualDeduccionField As String
        
        Private identificacionEntregaField As String
        
        ''' <summary>
        ''' Held as a string, so any value the schema allows must be supplied in its exact textual
        ''' form.
        ''' </summary>
        Private regularizacionDeduccionEfectuadaField As String
        
        Private refExternaField As String
        
        ''' <summary>
        ''' Declared with the same name and type as the field in FacturaRespuestaType. The two
        ''' classes are unrelated, so each one keeps its own value.
        ''' </summary>
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' The only structured member of this class. Leaving it Nothing omits the whole
        ''' EntidadSucedida element and everything inside it.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaInicioUtilizacion() As String
            Get
                ' Returns exactly the stored text. Nothing is parsed into a date on read.
                Return Me.fechaInicioUtilizacionField
            End Get
            Set
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set
                ' No range or numeric check happens here, so a non-numeric string is serialized
                ' unchanged.
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set
                Me.identificacionEntregaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                ' Returns the same object that was assigned, or Nothing if no successor entity was
                ' set.
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class RegistroRespuestaConsultaRecibidasType
        
        ''' <summary>
        ''' One received-invoice record in a query response. Compared with
        ''' RegistroRespuestaConsultaBienesType, it adds a counterparty-mismatch part and uses
        ''' different identifier and state types.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        
        ''' <summary>
        ''' Declared as the subclass FacturaRespuestaRecibidaType. Its XML therefore lists every
        ''' FacturaRespuestaType element first and then the received-invoice elements.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        
        Private datosPresentacionField As DatosPresentacion2Type
        
        ''' <summary>
        ''' The plain EstadoFacturaType, unlike the EstadoFactura2Type used by the investment-goods
        ''' record.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType
        
        ''' <summary>
        ''' The last element of the record, written after EstadoFactura. If it is Nothing, the
        ''' record ends at the state element.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                ' Stores the identifier object as given. Its issuer, number and date are read from
                ' that object only when serialization runs.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set
                ' Assigning an object whose runtime type is a subclass of
                ' FacturaRespuestaRecibidaType is allowed by the language. The serializer,
                ' however, only handles types it has been told about.
                Me.datosFacturaRecibidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set
                ' Nothing omits the mismatch element entirely.
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaType
        
        ''' <summary>
        ''' Holds the issuer wrapper, whose single Item chooses between a NIF element and an IDOtro
        ''' element.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' The invoice number as written on the invoice. It is kept as text so that leading zeros
        ''' and series prefixes survive unchanged.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The closing number of a summary range. When it is Nothing, the element is omitted and
        ''' only NumSerieFacturaEmisor identifies the invoice.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        
        ''' <summary>
        ''' The issue date is held as text and written exactly as given.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                ' Stores the wrapper reference. If this is Nothing, no IDEmisorFactura element is
                ' written at all.
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura
        
        ''' <summary>
        ''' Holds either a String or an IDOtroType. The element attributes on Item tie each runtime
        ''' type to an element name: a String is written as &lt;NIF&gt;text&lt;/NIF&gt; and an
        ''' IDOtroType as &lt;IDOtro&gt;…&lt;/IDOtro&gt;. On reading, the element name decides which
        ''' type is created.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType)),  _
         System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String))>  _
        Public Property Item() As Object
            Get
                ' Callers must test the runtime type, for example with TypeOf Item Is String, to
                ' tell which of the two elements was read.
                Return Me.itemField
            End Get
            Set
                ' With Option Strict Off and an Object property, any value compiles here. Only a
                ' String or an IDOtroType can be serialized, and the serializer raises an error
                ' for any other type.
                Me.itemField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Received-invoice data added on top of FacturaRespuestaType. These five elements are
        ''' written after all base-class elements, in the order declared here.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' The counterparty is a PersonaFisicaJuridicaType, which is a different type from the
        ''' PersonaFisicaJuridicaUnicaESType used for EntidadSucedida.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' The accounting registration date is kept as unparsed text.
        ''' </summary>
        Private fechaRegContableField As String
        
        ''' <summary>
        ''' The deductible quota is stored as text. No check ties it to the VAT amounts in
        ''' DesgloseFactura.
        ''' </summary>
        Private cuotaDeducibleField As String
        
        ''' <summary>
        ''' Payments use FacturaARType, the same type that FacturaRespuestaInformadaProveedorType
        ''' uses for Cobros.
        ''' </summary>
        Private pagosField As FacturaARType
        
        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                ' Stores the breakdown reference. Nothing omits the DesgloseFactura element.
                Me.desgloseFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set
                Me.pagosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DesgloseFacturaRecibidasType
        
        ''' <summary>
        ''' Reverse-charge VAT lines. On write, Nothing omits the InversionSujetoPasivo wrapper, an
        ''' empty array writes an empty wrapper, and two entries become
        ''' &lt;InversionSujetoPasivo&gt;&lt;DetalleIVA&gt;…&lt;/DetalleIVA&gt;&lt;DetalleIVA&gt;…&lt;/DetalleIVA&gt;&lt;/InversionSujetoPasivo&gt;.
        ''' IsNullable false means items are never marked nil.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
        
        ''' <summary>
        ''' The ordinary VAT lines use DetalleIVARecibidaType, which has two extra compensation
        ''' fields. Both arrays name their items DetalleIVA, so the wrapper element decides which
        ''' item type is read.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                ' Returns the array itself, not a copy, so assigning to one of its elements
                ' changes this object's data.
                Return Me.inversionSujetoPasivoField
            End Get
            Set
                ' The assignment only stores the array reference. Later changes to the caller's
                ' array remain visible here.
                Me.inversionSujetoPasivoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                ' Returns the stored array, which may be Nothing when no DesgloseIVA wrapper was
                ' read.
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibida2Type
        
        ''' <summary>
        ''' One reverse-charge VAT line. It has the same first five fields, in the same order, as
        ''' DetalleIVARecibidaType, but no compensation fields.
        ''' </summary>
        Private tipoImpositivoField As String
        
        ''' <summary>
        ''' Base, rate and quota are independent strings. For example, base "100.00" with rate "21"
        ''' and quota "20.00" is stored and written unchanged, because nothing here recomputes
        ''' 100.00 × 21% = 21.00.
        ''' </summary>
        Private baseImponibleField As String
        
        ''' <summary>
        ''' The supported quota is text and is never derived from BaseImponible or TipoImpositivo.
        ''' </summary>
        Private cuotaSoportadaField As String
        
        ''' <summary>
        ''' The equivalence-surcharge rate is written after the supported quota. Nothing leaves it
        ''' out.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' Like the main quota, the surcharge quota is not checked against its rate.
        ''' </summary>
        Private cuotaRecargoEquivalenciaField As String
        
        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DetalleIVARecibidaType
        
        ''' <summary>
        ''' One ordinary received-invoice VAT line. It extends the five-field layout of
        ''' DetalleIVARecibida2Type with a compensation percentage and amount.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaSoportadaField As String
        
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        ''' <summary>
        ''' Written after CuotaRecargoEquivalencia, so keep it after the surcharge fields to
        ''' preserve element order.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String
        
        ''' <summary>
        ''' The compensation amount is stored as text, with no link to PorcentCompensacionREAGYP or
        ''' BaseImponible.
        ''' </summary>
        Private importeCompensacionREAGYPField As String
        
        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set
                Me.cuotaSoportadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType))>  _
    Public Class FacturaRespuestaType
        
        ''' <summary>
        ''' The invoice type has no Specified companion, so the serializer does not consult a flag
        ''' for it. The XmlInclude list on this class lets a member declared as FacturaRespuestaType
        ''' carry any of the four listed subclasses, marked with xsi:type.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        ''' <summary>
        ''' Paired with the flag below, following the XmlSerializer convention: the element is
        ''' written only when TipoRectificativaSpecified is True, and reading sets the flag True
        ''' whenever the element is present.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Starts False. Assigning TipoRectificativa alone therefore writes nothing until this flag
        ''' is also set True.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Grouped invoices are written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada
        ''' item per entry. Each item carries only a number and a date.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        ''' <summary>
        ''' Rectified invoices use the same IDFacturaARType, with item name IDFacturaRectificada. A
        ''' Nothing array omits the wrapper.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType
        
        ''' <summary>
        ''' A Nothing value omits ImporteRectificacion. Setting it does not depend on
        ''' TipoRectificativaSpecified.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' The operation date is plain text and is written only when it is not Nothing.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' The main regime key has no Specified flag, unlike the two additional keys that follow
        ''' it.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' The first additional key is gated by the flag below and is left out of the XML while
        ''' that flag is False.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        ''' <summary>
        ''' The second additional key is gated by its own flag, independently of the first. Either
        ''' key can be written without the other.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' The total is text. It is not compared with the VAT breakdown or with
        ''' BaseImponibleACoste.
        ''' </summary>
        Private importeTotalField As String
        
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        Private refExternaField As String
        
        ''' <summary>
        ''' The XML element name contains dots ("FacturaSimplificadaArticulos7.2_7.3"), which a VB
        ''' identifier cannot hold. The element attribute on the property keeps that name exactly.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        ''' <summary>
        ''' When Nothing, the successor-entity element is omitted. It has no Specified flag because
        ''' it is a reference type.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' Written only while RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The last base-class element. It is gated by MacrodatoSpecified, and any subclass
        ''' elements follow it.
        ''' </summary>
        Private macrodatoField As MacrodatoType
        
        Private macrodatoFieldSpecified As Boolean
        
        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                ' Marked XmlIgnore, so this flag never becomes an XML element itself. It only
                ' controls whether TipoRectificativa is written.
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                ' Setting True writes whatever TipoRectificativa currently holds, even if it was
                ' never assigned.
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                ' Reading sets this flag True only when
                ' ClaveRegimenEspecialOTrascendenciaAdicional1 is present, so check it before
                ' using that key.
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                ' Clearing this flag suppresses the dotted-name element even when
                ' FacturaSimplificadaArticulos72_73 holds a value.
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set
                ' Like the other Specified flags, it must be set True by code that builds an
                ' object for serialization. It is set automatically only when an element is read.
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class IDFacturaARType
        
        ''' <summary>
        ''' A reduced invoice identifier holding just the number and the issue date, with no issuer.
        ''' It is used for the items of the grouped and rectified lists.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    Public Class DesgloseRectificacionType
        
        ''' <summary>
        ''' The three rectified amounts, kept as text in the order base, quota, surcharge. Any of
        ''' them left Nothing is omitted.
        ''' </summary>
        Private baseRectificadaField As String
        
        ''' <summary>
        ''' Not derived from BaseRectificada. Each amount is set independently.
        ''' </summary>
        Private cuotaRectificadaField As String
        
        Private cuotaRecargoRectificadoField As String
        
        '''<remarks/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set
                Me.baseRectificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set
                Me.cuotaRectificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicacione"& _ 
        "s/es/aeat/ssii/fact/ws/RespuestaConsultaLR.xsd")>  _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' Property details for a supplier-reported invoice, written as a DatosInmueble wrapper
        ''' with DetalleInmueble items. These and the fields below follow all FacturaRespuestaType
        ''' elements in the XML.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' The amount for property transfers subject to VAT is held as text and is never summed
        ''' from DatosInmueble.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        ''' <summary>
        ''' Written only while EmitidaPorTercerosODestinatarioSpecified is True.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        ''' <summary>
        ''' With no element attribute, the XML element name is exactly the property name.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Gated by VariosDestinatariosSpecified, following the same Specified convention as the
        ''' base class.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType
        
        Private variosDestinatariosFieldSpecified As Boolean
        
        ''' <summary>
        ''' The coupon value is serialized only while CuponSpecified is True.
        ''' </summary>
        Private cuponField As CuponType
        
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' The element name on the property keeps the dotted form
        ''' "FacturaSinIdentifDestinatarioAritculo6.1.d", spelled as it stands.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' The breakdown kind has no Specified companion, so the serializer does not consult a flag
        ''' for it.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' Collections use the same FacturaARType as Pagos on received invoices. A Nothing value
        ''' omits the Cobros element.
        ''' </summary>
        Private cobrosField As FacturaARType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                ' Stores the array reference without copying. An empty array writes an empty
                ' DatosInmueble wrapper.
                Me.datosInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                ' Reading sets this flag True whenever EmitidaPorTercerosODestinatario is present
                ' in the XML.
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                ' Must be True for Cupon to appear in the output. Reading sets it True when the
                ' element is found.
                Me.cuponFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                ' Gates the dotted-name element independently of every other Specified flag.
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                ' Stores the collections object as given. Changes made to it later appear at
                ' serialization time.
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
End Namespace
