' Defines the XML-mapped data classes for a paged query exchange, plus the event arguments that
' carry an asynchronous query result. A request is built as CuerpoConsultaTyPe, holding a page key
' and a Filtro whose optional groups reach down to date-range pairs. The reply arrives as
' IESH2V1SalType, whose single Item is either an IESH2V1Sal document or a MensajeError. An
' IESH2V1Sal holds a header, a Cuerpo of repeated Asiento entries and pagination data. Any
' reference-type member left as Nothing is omitted from the XML, but Date and Decimal members have
' no companion Specified flag, so they are always written and read back as their defaults when
' absent.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosConsulta
    
    ''' <summary>
    ''' Header returned with a query result. Besides the message identifier and establishment data
    ''' it carries the time of the query as a full date-time value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/a"& _
        "dsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraConsultaTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private fechaConsultaField As Date
        
        ''' <summary>
        ''' IsNullable=true: a Nothing value is written as an empty element marked xsi:nil instead
        ''' of being left out, and a nil element reads back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set
                Me.identificadorMensajeField = value
            End Set
        End Property
        
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Without a DataType the whole date and time of day are carried, unlike the date-only
        ''' range bounds in the request filter. An absent element leaves Date's default value.
        ''' </summary>
        Public Property FechaConsulta() As Date
            Get
                Return Me.fechaConsultaField
            End Get
            Set
                Me.fechaConsultaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of a successful query answer. Cabecera and Cuerpo are child elements, while Id and Test
    ''' travel as attributes on the root element itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Public Class IESH2V1Sal
        
        Private cabeceraField As CabeceraConsultaTypeResponse
        
        Private cuerpoField As IESH2V1SalCuerpo
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraConsultaTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As IESH2V1SalCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mapped to an XML attribute; when the value is Nothing the attribute is not written at
        ''' all.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set
                Me.testField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type: it is only ever serialized as the Cuerpo child of IESH2V1Sal, never as a
    ''' named schema type of its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Public Class IESH2V1SalCuerpo
        
        Private asientoField() As AsientoCompletoSH2TyPe
        
        Private paginacionField As IESH2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' XmlElement on an array writes each entry as a sibling Asiento element directly under
        ''' Cuerpo, with no wrapper. This is the reverse of the request Cuerpo in IESH1V1Ent, which
        ''' uses an XmlArrayItem wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
        Public Property Asiento() As AsientoCompletoSH2TyPe()
            Get
                Return Me.asientoField
            End Get
            Set
                Me.asientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Page information for the entries in Asiento, read from the same response body.
        ''' </summary>
        Public Property Paginacion() As IESH2V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set
                Me.paginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Pagination state returned alongside a page of Asiento entries: the number of the page
    ''' delivered and a marker for further records.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd")>  _
    Public Class IESH2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' Decimal is a value type, so a reply lacking this element reads back as 0 rather than
        ''' Nothing.
        ''' </summary>
        Private paginaActualField As Decimal
        
        Private existenMasRegistrosField As String
        
        Public Property PaginaActual() As Decimal
            Get
                Return Me.paginaActualField
            End Get
            Set
                Me.paginaActualField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Held as raw text; nothing here converts it to a Boolean, so callers must compare its
        ''' string value themselves.
        ''' </summary>
        Public Property ExistenMasRegistros() As String
            Get
                Return Me.existenMasRegistrosField
            End Get
            Set
                Me.existenMasRegistrosField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Operation result envelope. Only one of its two possible child elements is present, and it
    ''' lands in Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _
        "/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1.wsdl")>  _
    Public Class IESH2V1SalType
        
        Private itemField As Object
        
        ''' <summary>
        ''' The two typed XmlElement attributes make Item a choice. An IESH2V1Sal element reads as
        ''' an IESH2V1Sal instance and an ErrorSalida element reads as a MensajeError, so callers
        ''' must test the runtime type before casting. Assigning any other type makes serialization
        ''' fail, and Nothing writes neither element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IESH2V1Sal", GetType(IESH2V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/commo"& _
            "n/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/consultas/hid/IESH2V1Sal.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep"& _
            "/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Request body for a query: which page to fetch plus the optional filter criteria. Either part
    ''' left as Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat"& _
        "/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPe
        
        Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
        
        Private filtroField As CuerpoConsultaTyPeFiltro
        
        Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
        
        Public Property Filtro() As CuerpoConsultaTyPeFiltro
            Get
                Return Me.filtroField
            End Get
            Set
                Me.filtroField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Page key of the request; its only member is the requested page number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeClavePaginacion
        
        Private paginaField As Decimal
        
        ''' <summary>
        ''' Being a Decimal value type, Pagina is always serialized, so a key object created but
        ''' never assigned sends page 0.
        ''' </summary>
        Public Property Pagina() As Decimal
            Get
                Return Me.paginaField
            End Get
            Set
                Me.paginaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Groups the five optional filter sections. Each section left as Nothing is omitted, so a
    ''' Filtro with all five unset still sends an empty Filtro element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltro
        
        Private datosProductoConsultaField As CuerpoConsultaTyPeFiltroDatosProductoConsulta
        
        Private datosMovimientoField As CuerpoConsultaTyPeFiltroDatosMovimiento
        
        Private datosJustificanteField As CuerpoConsultaTyPeFiltroDatosJustificante
        
        Private datosIdentificativosAsientoField As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        
        Private filtroFechaField As CuerpoConsultaTyPeFiltroFiltroFecha
        
        Public Property DatosProductoConsulta() As CuerpoConsultaTyPeFiltroDatosProductoConsulta
            Get
                Return Me.datosProductoConsultaField
            End Get
            Set
                Me.datosProductoConsultaField = value
            End Set
        End Property
        
        Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
            Get
                Return Me.datosMovimientoField
            End Get
            Set
                Me.datosMovimientoField = value
            End Set
        End Property
        
        Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
            Get
                Return Me.datosJustificanteField
            End Get
            Set
                Me.datosJustificanteField = value
            End Set
        End Property
        
        Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property
        
        Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
            Get
                Return Me.filtroFechaField
            End Get
            Set
                Me.filtroFechaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Product criteria. All five are plain strings passed through as given, with no format check
    ''' here, and any left as Nothing is not written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private claveField As String
        
        Private refProductoField As String
        
        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set
                Me.epigrafeFiscalField = value
            End Set
        End Property
        
        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set
                Me.codigoEpigrafeField = value
            End Set
        End Property
        
        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set
                Me.codigoNCField = value
            End Set
        End Property
        
        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set
                Me.claveField = value
            End Set
        End Property
        
        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set
                Me.refProductoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Movement criterion. Its only member is nillable, so creating this object at all always
    ''' produces an element.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosMovimiento
        
        Private tipoMovimientoField As String
        
        ''' <summary>
        ''' With IsNullable=true, a DatosMovimiento whose TipoMovimiento is Nothing still sends a
        ''' TipoMovimiento element marked xsi:nil. Leaving DatosMovimiento itself as Nothing sends
        ''' no movement criterion at all.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosJustificante
        
        Private numJustificanteField As String
        
        ''' <summary>
        ''' Same nillable rule as TipoMovimiento: Nothing is sent as an explicit nil element, not
        ''' omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set
                Me.numJustificanteField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Identifies an entry by up to three values. Only NumReferenciaInterno is nillable; the other
    ''' two are simply omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
        
        Private numeroAsientoField As String
        
        Private numReferenciaInternoField As String
        
        Private tipoAsientoField As String
        
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set
                Me.numeroAsientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Nothing value here becomes an xsi:nil element, unlike NumeroAsiento and TipoAsiento.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set
                Me.numReferenciaInternoField = value
            End Set
        End Property
        
        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set
                Me.tipoAsientoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Three optional date ranges. Each range may be left as Nothing as a whole, but once a range
    ''' object exists both of its bounds are written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFecha
        
        Private fechaMovimientoField As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        
        Private fechaRegistroContableField As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        
        Private fechaPresentacionField As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        
        Public Property FechaMovimiento() As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
            Get
                Return Me.fechaMovimientoField
            End Get
            Set
                Me.fechaMovimientoField = value
            End Set
        End Property
        
        Public Property FechaRegistroContable() As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set
                Me.fechaRegistroContableField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Movement date range. Both bounds are Date value types, so both are always serialized when
    ''' this object is present.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        
        Private fecMovDesdeField As Date
        
        Private fecMovHastaField As Date
        
        ''' <summary>
        ''' DataType "date" writes only the calendar date: a value with a time of day is sent with
        ''' the time dropped, and values read back carry midnight.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecMovDesde() As Date
            Get
                Return Me.fecMovDesdeField
            End Get
            Set
                Me.fecMovDesdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A bound never assigned still goes out, written as the date part of Date.MinValue rather
        ''' than being omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecMovHasta() As Date
            Get
                Return Me.fecMovHastaField
            End Get
            Set
                Me.fecMovHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Accounting-record date range, with the same date-only serialization and always-written
    ''' bounds as the movement range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        
        Private fecRegDesdeField As Date
        
        Private fecRegHastaField As Date
        
        ''' <summary>
        ''' Date-only: the time of day is discarded when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecRegDesde() As Date
            Get
                Return Me.fecRegDesdeField
            End Get
            Set
                Me.fecRegDesdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If left unset, this bound is sent as Date.MinValue's date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecRegHasta() As Date
            Get
                Return Me.fecRegHastaField
            End Get
            Set
                Me.fecRegHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Submission date range, following the same pattern as the other two range classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/d"& _
        "ep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        
        Private fecPresDesdeField As Date
        
        Private fecPresHastaField As Date
        
        ''' <summary>
        ''' Date-only: the time of day is discarded when written.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecPresDesde() As Date
            Get
                Return Me.fecPresDesdeField
            End Get
            Set
                Me.fecPresDesdeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' If left unset, this bound is sent as Date.MinValue's date.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FecPresHasta() As Date
            Get
                Return Me.fecPresHastaField
            End Get
            Set
                Me.fecPresHastaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Completion arguments for an asynchronous IESH2V1 call. They hold the raw result array and
    ''' defer any error until Result is read.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IESH2V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Results array handed over from the invocation; element 0 holds the operation's return
        ''' value.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend constructor: only code in the same assembly can create these arguments. The
        ''' error, cancel flag and user state go to the base class.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IESH2V1SalType
            Get
                ' Throws before touching results: a TargetInvocationException wrapping the call's
                ' error, or an InvalidOperationException if the call was cancelled. A completion
                ' handler should therefore check Error and Cancelled before reading Result.
                Me.RaiseExceptionIfNecessary
                ' Late-bound CType under Option Strict Off. A Nothing result comes back as
                ' Nothing, and an object of any other type raises InvalidCastException.
                Return CType(Me.results(0),IESH2V1SalType)
            End Get
        End Property
    End Class
End Namespace
