Option Strict Off
Option Explicit On

' Types of the SILICIE web-service contract (ImpuestosTabacoConsulta.araba) that the proxies and the program's classes of this
' namespace use; taken from the web-reference copies of the same contract in the SILICIE service parts.
Namespace ImpuestosTabacoConsulta.araba

    ' DatosMovimientoType: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosMovimientoType
    
    Private tipoMovimientoField As String
    
    Private diferenciasDeMenosField As String
    
    Private regimenField As String
    
    ''' <summary>
    ''' Nothing is sent as an xsi:nil element. DiferenciasDeMenos below has no IsNullable, so a
    ''' Nothing there is omitted instead.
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
    
    Public Property DiferenciasDeMenos() As String
        Get
            Return Me.diferenciasDeMenosField
        End Get
        Set
            Me.diferenciasDeMenosField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing is sent as an xsi:nil element rather than omitted.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Regimen() As String
        Get
            Return Me.regimenField
        End Get
        Set
            Me.regimenField = value
        End Set
    End Property
End Class

    ' DatosFechaType: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Dates of a ledger entry. FechaMovimiento is always present in the XML, while
''' FechaRegistroContable is optional and guarded by its Specified flag.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class DatosFechaType
    
    Private fechaMovimientoField As Date
    
    Private fechaRegistroContableField As Date
    
    Private fechaRegistroContableFieldSpecified As Boolean
    
    ''' <summary>
    ''' DataType date writes only the date part, so any time of day held in the value is
    ''' dropped. FechaMovimiento has no Specified flag, so it is always written, and an unset
    ''' value goes out as 0001-01-01.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
            Return Me.fechaMovimientoField
        End Get
        Set
            Me.fechaMovimientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Also date only, with no time part. Whether it is sent depends on
    ''' FechaRegistroContableSpecified, not on the value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaRegistroContable() As Date
        Get
            Return Me.fechaRegistroContableField
        End Get
        Set
            Me.fechaRegistroContableField = value
        End Set
    End Property
    
    ''' <summary>
    ''' FechaRegistroContable is written only when this flag is True. If the element is absent
    ''' on read, the date stays Date.MinValue and this flag stays False.
    ''' </summary>
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property FechaRegistroContableSpecified() As Boolean
        Get
            Return Me.fechaRegistroContableFieldSpecified
        End Get
        Set
            Me.fechaRegistroContableFieldSpecified = value
        End Set
    End Property
End Class

    ' AsientoCompletoST2TyPe: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' One ledger entry of the reply. Every part is a reference type, so any part whose element is
''' missing reads back as Nothing, and callers must check each part before use.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPe
    
    Private datosIdentificativosAsientoField As AsientoCompletoST2TyPeDatosIdentificativosAsiento
    
    Private datosFechaField As DatosFechaType
    
    Private datosMovimientoField As DatosMovimientoType
    
    Private datosOpeTransformacionField As DatosOpeTransformacionType
    
    Private datosJustificanteField As DatosJustificanteType
    
    Private datosOrigenDestinoField As DatosOrigenDestinoType
    
    Private datosRepercusionField As DatosRepercusionType
    
    Private datosProductoField As DatosProductoTabacoType
    
    Private observacionesField As String
    
    Private datosPresentacionField As AsientoCompletoST2TyPeDatosPresentacion
    
    Public Property DatosIdentificativosAsiento() As AsientoCompletoST2TyPeDatosIdentificativosAsiento
        Get
            Return Me.datosIdentificativosAsientoField
        End Get
        Set
            Me.datosIdentificativosAsientoField = value
        End Set
    End Property
    
    Public Property DatosFecha() As DatosFechaType
        Get
            Return Me.datosFechaField
        End Get
        Set
            Me.datosFechaField = value
        End Set
    End Property
    
    Public Property DatosMovimiento() As DatosMovimientoType
        Get
            Return Me.datosMovimientoField
        End Get
        Set
            Me.datosMovimientoField = value
        End Set
    End Property
    
    Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
        Get
            Return Me.datosOpeTransformacionField
        End Get
        Set
            Me.datosOpeTransformacionField = value
        End Set
    End Property
    
    Public Property DatosJustificante() As DatosJustificanteType
        Get
            Return Me.datosJustificanteField
        End Get
        Set
            Me.datosJustificanteField = value
        End Set
    End Property
    
    Public Property DatosOrigenDestino() As DatosOrigenDestinoType
        Get
            Return Me.datosOrigenDestinoField
        End Get
        Set
            Me.datosOrigenDestinoField = value
        End Set
    End Property
    
    Public Property DatosRepercusion() As DatosRepercusionType
        Get
            Return Me.datosRepercusionField
        End Get
        Set
            Me.datosRepercusionField = value
        End Set
    End Property
    
    Public Property DatosProducto() As DatosProductoTabacoType
        Get
            Return Me.datosProductoField
        End Get
        Set
            Me.datosProductoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Observaciones is the only child of the entry that is sent as xsi:nil when Nothing. The
    ''' other children are omitted when Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property Observaciones() As String
        Get
            Return Me.observacionesField
        End Get
        Set
            Me.observacionesField = value
        End Set
    End Property
    
    Public Property DatosPresentacion() As AsientoCompletoST2TyPeDatosPresentacion
        Get
            Return Me.datosPresentacionField
        End Get
        Set
            Me.datosPresentacionField = value
        End Set
    End Property
End Class

    ' AsientoCompletoST2TyPeDatosIdentificativosAsiento: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' AnonymousType true ties this class to the inline type of DatosIdentificativosAsiento, so its
''' class name never appears in the XML.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPeDatosIdentificativosAsiento
    
    Private numeroAsientoField As String
    
    Private numReferenciaInternoField As String
    
    Private numAsientoPrevioField As String
    
    Private tipoAsientoField As String
    
    Private motivoAnulacionField As String
    
    Public Property NumeroAsiento() As String
        Get
            Return Me.numeroAsientoField
        End Get
        Set
            Me.numeroAsientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Nothing is written as xsi:nil, and an xsi:nil element reads back as Nothing.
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
    
    ''' <summary>
    ''' Same nil handling as NumReferenciaInterno.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
    Public Property NumAsientoPrevio() As String
        Get
            Return Me.numAsientoPrevioField
        End Get
        Set
            Me.numAsientoPrevioField = value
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
    
    Public Property MotivoAnulacion() As String
        Get
            Return Me.motivoAnulacionField
        End Get
        Set
            Me.motivoAnulacionField = value
        End Set
    End Property
End Class

    ' AsientoCompletoST2TyPeDatosPresentacion: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Inline type of DatosPresentacion. FechaPresentacion is always written, while CSV is omitted
''' when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class AsientoCompletoST2TyPeDatosPresentacion
    
    Private fechaPresentacionField As Date
    
    Private cSVField As String
    
    ''' <summary>
    ''' With no DataType this maps to xs:dateTime, so the time part is kept, unlike the
    ''' date-only fields of DatosFechaType. There is no Specified flag, so the value is always
    ''' written and reads as Date.MinValue when absent.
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

    ' CabeceraConsultaTypeResponse: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
Public Class CabeceraConsultaTypeResponse
    
    Private identificadorMensajeField As String
    
    Private datosEstablecimientoField As DatosEstablecimientoType
    
    Private fechaConsultaField As Date
    
    ''' <summary>
    ''' Nothing is written as xsi:nil. DatosEstablecimiento and FechaConsulta have no such
    ''' marking.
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
    ''' FechaConsulta maps to xs:dateTime with no Specified flag. It is always written, and
    ''' reads as Date.MinValue when the element is absent.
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

    ' IEST2V1Sal: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Root of a successful reply. Cabecera and Cuerpo are child elements, while Id and Test are
''' attributes.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1Sal
    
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
    
    Public Property Cuerpo() As IEST2V1SalCuerpo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Id and Test are written as attributes of the IEST2V1Sal element, not as child elements.
    ''' A Nothing value leaves the attribute out.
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

    ' IEST2V1SalCuerpo: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Inline type of the reply body. Asiento and Paginacion are each Nothing when their elements
''' are missing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1SalCuerpo
    
    Private asientoField() As AsientoCompletoST2TyPe
    
    Private paginacionField As IEST2V1SalCuerpoPaginacion
    
    ''' <summary>
    ''' With no XmlArray wrapper, the entries appear as repeated Asiento elements directly under
    ''' Cuerpo. When the reply holds no Asiento element, this property stays Nothing rather than
    ''' becoming an empty array, so check for Nothing before iterating.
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
    
    Public Property Paginacion() As IEST2V1SalCuerpoPaginacion
        Get
            Return Me.paginacionField
        End Get
        Set
            Me.paginacionField = value
        End Set
    End Property
End Class

    ' IEST2V1SalCuerpoPaginacion: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Paging state returned with the entries. PaginaActual is read from this object, and
''' ExistenMasRegistros decides whether another page is requested.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd")>  _
Public Class IEST2V1SalCuerpoPaginacion
    
    Private paginaActualField As Decimal
    
    Private existenMasRegistrosField As String
    
    ''' <summary>
    ''' PaginaActual has no Specified flag, so an absent element reads as 0.
    ''' </summary>
    Public Property PaginaActual() As Decimal
        Get
            Return Me.paginaActualField
        End Get
        Set
            Me.paginaActualField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Kept as the text returned, with no conversion to Boolean in this class. A caller paging
    ''' through results reads this string to decide whether to ask for the next page.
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

    ' IEST2V1SalType: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Holds the result of the operation, which is either the reply or an error message, never
''' both, since Item takes a single object.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1.wsdl")>  _
Public Class IEST2V1SalType
    
    Private itemField As Object
    
    ''' <summary>
    ''' Item holds whichever of two elements the service returned. An IEST2V1Sal element
    ''' deserializes to IEST2V1Sal and an ErrorSalida element deserializes to MensajeError, so
    ''' callers must test the runtime type before casting. On write, the element name is chosen
    ''' from the object's type, and any other type makes serialization throw. If neither element
    ''' is present, Item stays Nothing.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute("IEST2V1Sal", GetType(IEST2V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/consultas/tab/IEST2V1Sal.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Property Item() As Object
        Get
            Return Me.itemField
        End Get
        Set
            Me.itemField = value
        End Set
    End Property
End Class

    ' CuerpoConsultaTyPe: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Query body sent to the service, made of a paging key and a filter.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPe
    
    Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion
    
    Private filtroField As CuerpoConsultaTyPeFiltro
    
    ''' <summary>
    ''' A Nothing value is omitted from the request, since neither child is marked nullable.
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

    ' CuerpoConsultaTyPeClavePaginacion: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Inline type of ClavePaginacion, holding only the page number to request.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
Public Class CuerpoConsultaTyPeClavePaginacion
    
    Private paginaField As Decimal
    
    ''' <summary>
    ''' Pagina has no Specified flag, so it is always sent. A request built without setting it
    ''' sends 0.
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

    ' CuerpoConsultaTyPeFiltro: from 219_CyrinexExpertisBusinessBodegaSil/src/Reference.vb
''' <summary>
''' Inline type of Filtro. Each filter part is omitted from the request when Nothing.
''' </summary>
<System.SerializableAttribute(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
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

End Namespace
