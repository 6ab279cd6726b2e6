' Defines the XML-serializable shapes for the IEST2V1 consultation, plus the event arguments that
' deliver its result when a call completes asynchronously. CuerpoConsultaTyPe carries a page
' number in ClavePaginacion and optional filter groups under Filtro; each group is a nested class,
' and its date ranges are serialized as date-only values. The reply type IEST2V1SalType holds a
' single Item that is either an IEST2V1Sal or a MensajeError, depending on the element name
' received. IEST2V1Sal pairs a header (CabeceraConsultaTypeResponse) with a body
' (IEST2V1SalCuerpo) that lists Asiento records and a Paginacion block. The classes hold no logic:
' XmlSerializer maps their public properties to elements and attributes in the namespaces set by
' each XmlTypeAttribute, and a property left Nothing is usually dropped from the output.
Option Compare Text
Option Strict On
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosTabacoConsulta
    
    ''' <summary>
    ''' AnonymousType makes this class an inline element content in the response schema rather than
    ''' a named schema type; it sits in the same namespace as IEST2V1Sal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
    Public Class AsientoCompletoST2TyPeDatosPresentacion
        
        ''' <summary>
        ''' Value type: an unset instance holds Date.MinValue, and since no Specified flag exists,
        ''' XmlSerializer always writes this element, never omitting it.
        ''' </summary>
        Private fechaPresentacionField As Date
        
        ''' <summary>
        ''' String member: when Nothing the CSV element is left out on output, and if the element is
        ''' absent on input the property stays Nothing.
        ''' </summary>
        Private cSVField As String
        
        ''' <summary>
        ''' Having no DataType, the Date is written as a full dateTime including time of day, unlike
        ''' the date-only bounds in the filter range classes below.
        ''' </summary>
        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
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
    ''' Named response type; IEST2V1SalType.Item holds an instance of this class whenever the
    ''' incoming element is named IEST2V1Sal rather than ErrorSalida.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
    Public Class IEST2V1Sal
        
        ''' <summary>
        ''' Header and body are both reference types, so either may be Nothing after reading a reply
        ''' that lacks the element; check before dereferencing.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaTypeResponse
        
        Private cuerpoField As IEST2V1SalCuerpo
        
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
        
        ''' <summary>
        ''' The body holds the records and the paging block; a reply with no Cuerpo element leaves
        ''' this Nothing.
        ''' </summary>
        Public Property Cuerpo() As IEST2V1SalCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute maps Id and Test onto attributes of the IEST2V1Sal element instead of child
        ''' elements; a Nothing value omits the attribute entirely.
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
        
        ''' <summary>
        ''' Kept as raw text, so whatever attribute value arrives is neither parsed nor checked
        ''' here.
        ''' </summary>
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
    ''' Header type declared in the shared Cabeceras schema namespace, separate from the IEST2V1Sal
    ''' namespace of the element that contains it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraConsultaTypeResponse
        
        ''' <summary>
        ''' Reference members default to Nothing; the FechaConsulta value field defaults to
        ''' Date.MinValue instead.
        ''' </summary>
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private fechaConsultaField As Date
        
        ''' <summary>
        ''' IsNullable makes a Nothing value serialize as an element marked xsi:nil instead of being
        ''' dropped, and an incoming nil element reads back as Nothing.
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
        
        ''' <summary>
        ''' Its type is declared elsewhere; this class only holds the reference, and Nothing omits
        ''' the element.
        ''' </summary>
        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set
                Me.datosEstablecimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Date without DataType, so it is read and written as a full dateTime; if the element is
        ''' absent from the input it stays Date.MinValue rather than Nothing.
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
    ''' Anonymous body type of the reply, grouping the record list with the paging information.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
    Public Class IEST2V1SalCuerpo
        
        ''' <summary>
        ''' Array field; it stays Nothing until deserialization or a caller assigns it, so callers
        ''' must not assume a non-null array.
        ''' </summary>
        Private asientoField() As AsientoCompletoST2TyPe
        
        Private paginacionField As IEST2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' With XmlElement on an array and no XmlArray wrapper, each item is written as its own
        ''' Asiento element directly inside Cuerpo, and on reading, all sibling Asiento elements are
        ''' gathered into this one array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
        Public Property Asiento() As AsientoCompletoST2TyPe()
            Get
                Return Me.asientoField
            End Get
            Set
                Me.asientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Paging block of the reply; Nothing when the element is missing.
        ''' </summary>
        Public Property Paginacion() As IEST2V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set
                Me.paginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous paging type; its two members mix a value type, always written, with a string,
    ''' omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
    Public Class IEST2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' Decimal stores whole page numbers exactly; if the element is absent it remains 0.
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
        ''' Left as a string, so whatever marker the service sends is passed through unparsed; any
        ''' test for further pages has to compare this text itself.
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
    ''' Reply wrapper, named in the WSDL namespace, whose only member is a typed choice between two
    ''' elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1.wsdl")>  _
    Public Class IEST2V1SalType
        
        ''' <summary>
        ''' Declared Object because it holds one of two unrelated types; it is Nothing if neither
        ''' element was present.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' XmlSerializer chooses the .NET type from the incoming element name and namespace:
        ''' ErrorSalida becomes a MensajeError and IEST2V1Sal becomes an IEST2V1Sal, so callers test
        ''' TypeOf Item before casting. When writing, the runtime type of Item selects the element
        ''' name, and a value of any other type makes serialization fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/comun/Error.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", GetType(IEST2V1Sal), [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
            "s/es/aeat/adsi/lico/ws/v1/consultas/tab/IEST2V1Sal.xsd")>  _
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
    ''' Consultation body in the shared Tipos namespace, made of two optional parts; each part left
    ''' Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPe
        
        Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
        
        Private filtroField As CuerpoConsultaTyPeFiltro
        
        ''' <summary>
        ''' The paging key is separate from the filters, so the same Filtro can be re-sent with a
        ''' different page number.
        ''' </summary>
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
    ''' Anonymous wrapper around a single page number.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeClavePaginacion
        
        ''' <summary>
        ''' Decimal has no Nothing state, so whenever ClavePaginacion is set, Pagina is always
        ''' serialized; an unassigned value goes out as 0.
        ''' </summary>
        Private paginaField As Decimal
        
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
    ''' Five independent filter blocks, each a reference that may stay Nothing and then be omitted.
    ''' Setting a block serializes all of its value-type members, even those never assigned.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltro
        
        ''' <summary>
        ''' Each filter group is its own anonymous class, so a caller builds only the groups it
        ''' needs.
        ''' </summary>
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
    ''' Product criteria held as five plain strings; each member left Nothing is dropped from the
    ''' XML, so only the assigned ones reach the output.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        Private claveField As String
        
        Private refProductoField As String
        
        ''' <summary>
        ''' No member here is nillable, so, unlike TipoMovimiento or NumJustificante, a Nothing
        ''' never produces an xsi:nil element.
        ''' </summary>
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
    ''' Single-member movement filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosMovimiento
        
        Private tipoMovimientoField As String
        
        ''' <summary>
        ''' IsNullable causes a Nothing value to be written as an xsi:nil element rather than
        ''' omitted, whenever DatosMovimiento itself is set.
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
    
    ''' <summary>
    ''' Single-member receipt filter, serialized the same way as the movement filter.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroDatosJustificante
        
        Private numJustificanteField As String
        
        ''' <summary>
        ''' Nillable like TipoMovimiento: leaving it Nothing inside a set block still emits the
        ''' element, marked nil.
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
    ''' Three identifying strings with mixed nullability.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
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
        ''' NumReferenciaInterno is the only nillable member here; NumeroAsiento and TipoAsiento are
        ''' simply dropped when Nothing.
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
    ''' Three optional date ranges; once a range object is set, both of its bounds are always
    ''' written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFecha
        
        ''' <summary>
        ''' Each range type pairs a start bound with an end bound, and each is anonymous in the
        ''' Tipos namespace.
        ''' </summary>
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
    ''' Movement date range: two date-only bounds.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        
        ''' <summary>
        ''' The two bounds are independent fields, and no ordering between them is enforced in this
        ''' class.
        ''' </summary>
        Private fecMovDesdeField As Date
        
        Private fecMovHastaField As Date
        
        ''' <summary>
        ''' DataType date writes only the calendar date and drops the time of day, so a value at
        ''' 15:30 goes out as that day alone; an unset bound is Date.MinValue and is sent as that
        ''' minimum date.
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
        ''' The end bound follows the same date-only mapping and the same Date.MinValue default as
        ''' the start.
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
    ''' Accounting-record date range, built like the movement range.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        
        Private fecRegDesdeField As Date
        
        Private fecRegHastaField As Date
        
        ''' <summary>
        ''' Date-only mapping: the time of day is discarded on output, and an unassigned bound is
        ''' sent as Date.MinValue.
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
        ''' Because Date is a value type, the end bound is written even when only the start was
        ''' assigned.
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
    ''' Submission date range, with the same two-bound, date-only layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduana"& _ 
        "s/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        
        Private fecPresDesdeField As Date
        
        Private fecPresHastaField As Date
        
        ''' <summary>
        ''' The time of day is discarded on serialization; an unassigned bound is written as
        ''' Date.MinValue.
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
        ''' As with the other ranges, it is always emitted alongside FecPresDesde once this range
        ''' object exists.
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
    ''' Delivers the outcome of an asynchronous call to a completion handler; the error,
    ''' cancellation flag and user state are kept by the AsyncCompletedEventArgs base.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class IEST2V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw result array from the SOAP invocation; only element 0 is ever read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in this assembly builds instances; the exception, cancellation flag
        ''' and user state go to the base class, and the results array is stored as is.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        Public ReadOnly Property Result() As IEST2V1SalType
            Get
                ' This throws before any value is returned: a TargetInvocationException wrapping
                ' Error when the call failed, or InvalidOperationException when it was cancelled.
                ' Check Error and Cancelled first if throwing is unwanted.
                Me.RaiseExceptionIfNecessary
                ' CType on a Nothing element yields Nothing, while an element of another type
                ' raises InvalidCastException.
                Return CType(Me.results(0),IEST2V1SalType)
            End Get
        End Property
    End Class
    
End Namespace
