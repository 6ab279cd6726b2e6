' These classes describe the XML body of an outgoing query. CuerpoConsultaTyPe pairs a page key
' with a filter, and the filter groups five optional sub-filters: product, movement,
' DatosJustificante, entry identity and date ranges. A caller builds the tree from the top down by
' assigning child objects to parent properties. XmlSerializer then writes the tree as elements in
' the shared Tipos schema namespace. Every nested class is marked as an anonymous schema type, so
' it is written inline under its parent's element with no type name of its own.
Option Strict Off
Option Explicit On

Imports System
Imports System.CodeDom.Compiler
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosConsulta.araba

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPe

        ''' <summary>
        ''' If this is left as Nothing, the ClavePaginacion element is left out of the request,
        ''' while Filtro can still be sent.
        ''' </summary>
        Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion

        ''' <summary>
        ''' Filtro is independent of ClavePaginacion, so a body can carry a page key with no filter,
        ''' a filter with no page key, or both.
        ''' </summary>
        Private filtroField As CuerpoConsultaTyPeFiltro

        Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeClavePaginacion)
                Me.clavePaginacionField = value
            End Set
        End Property

        Public Property Filtro() As CuerpoConsultaTyPeFiltro
            Get
                Return Me.filtroField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltro)
                Me.filtroField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeClavePaginacion

        ''' <summary>
        ''' Decimal is a value type and has no Specified companion member, so any ClavePaginacion
        ''' that is present always carries Pagina. If Pagina is never set, it goes out as 0.
        ''' </summary>
        Private paginaField As Decimal

        Public Property Pagina() As Decimal
            Get
                Return Me.paginaField
            End Get
            Set(ByVal value As Decimal)
                Me.paginaField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltro

        ''' <summary>
        ''' Each of the five sub-filter fields is separate. Only those holding a non-Nothing object
        ''' produce an element under Filtro, so an empty Filtro object serializes as an empty
        ''' element.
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
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosProductoConsulta)
                Me.datosProductoConsultaField = value
            End Set
        End Property

        Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosMovimiento)
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosJustificante)
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
            Get
                Return Me.filtroFechaField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFecha)
                Me.filtroFechaField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta

        ''' <summary>
        ''' All five product criteria are plain strings with no length, pattern or case checks in
        ''' this class, so any format the service expects has to be enforced by the caller. A
        ''' criterion left as Nothing is simply left out.
        ''' </summary>
        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        Private claveField As String

        Private refProductoField As String

        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set(ByVal value As String)
                Me.epigrafeFiscalField = value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set(ByVal value As String)
                Me.codigoEpigrafeField = value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set(ByVal value As String)
                Me.codigoNCField = value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set(ByVal value As String)
                Me.claveField = value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set(ByVal value As String)
                Me.refProductoField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosMovimiento

        ''' <summary>
        ''' This is the only criterion in DatosMovimiento. Assigning a DatosMovimiento therefore
        ''' always adds a TipoMovimiento element, either with text or as nil.
        ''' </summary>
        Private tipoMovimientoField As String

        ''' <summary>
        ''' IsNullable makes a Nothing value serialize as an empty element marked xsi:nil="true"
        ''' instead of being left out. On reading, nil and absent both give back Nothing.
        ''' </summary>
        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As String)
                Me.tipoMovimientoField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosJustificante

        ''' <summary>
        ''' As with TipoMovimiento, a DatosJustificante object with no number still sends a nil
        ''' NumJustificante element.
        ''' </summary>
        Private numJustificanteField As String

        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set(ByVal value As String)
                Me.numJustificanteField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento

        ''' <summary>
        ''' NumeroAsiento and TipoAsiento are left out when Nothing. NumReferenciaInterno, by
        ''' contrast, is written as a nil element, so the three fields behave differently when
        ''' empty.
        ''' </summary>
        Private numeroAsientoField As String

        Private numReferenciaInternoField As String

        Private tipoAsientoField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = value
            End Set
        End Property

        ''' <summary>
        ''' Because of IsNullable, an unset internal reference appears as xsi:nil in the request
        ''' whenever DatosIdentificativosAsiento is assigned.
        ''' </summary>
        <XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set(ByVal value As String)
                Me.tipoAsientoField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFecha

        ''' <summary>
        ''' The three date ranges are separate optional children. Setting more than one sends all of
        ''' them, and nothing in these classes decides how the service combines them.
        ''' </summary>
        Private fechaMovimientoField As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

        Private fechaRegistroContableField As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

        Private fechaPresentacionField As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

        Public Property FechaMovimiento() As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
            Get
                Return Me.fechaMovimientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)
                Me.fechaMovimientoField = value
            End Set
        End Property

        Public Property FechaRegistroContable() As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)
                Me.fechaRegistroContableField = value
            End Set
        End Property

        Public Property FechaPresentacion() As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)
                Me.fechaPresentacionField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

        ''' <summary>
        ''' XmlElement DataType "date" makes XmlSerializer write only the calendar day, in
        ''' yyyy-MM-dd form, and drop any time of day. For example, a value whose time is 17:30 goes
        ''' out as just its day.
        ''' </summary>
        Private fecMovDesdeField As Date

        ''' <summary>
        ''' Both bounds are Date values with no Specified flag, so both are always written once
        ''' FechaMovimiento is assigned. A bound that was never set goes out as the day of
        ''' Date.MinValue.
        ''' </summary>
        Private fecMovHastaField As Date

        ''' <summary>
        ''' Nothing here checks that FecMovDesde falls on or before FecMovHasta, so a reversed range
        ''' is sent exactly as given.
        ''' </summary>
        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecMovDesde() As Date
            Get
                Return Me.fecMovDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fecMovDesdeField = value
            End Set
        End Property

        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecMovHasta() As Date
            Get
                Return Me.fecMovHastaField
            End Get
            Set(ByVal value As Date)
                Me.fecMovHastaField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

        ''' <summary>
        ''' The registration range follows the same rules as the movement range: only the date is
        ''' written, both bounds are always present, and an unset bound becomes Date.MinValue.
        ''' </summary>
        Private fecRegDesdeField As Date

        Private fecRegHastaField As Date

        ''' <summary>
        ''' As with the movement dates, nothing here checks the order of FecRegDesde and
        ''' FecRegHasta.
        ''' </summary>
        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecRegDesde() As Date
            Get
                Return Me.fecRegDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fecRegDesdeField = value
            End Set
        End Property

        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecRegHasta() As Date
            Get
                Return Me.fecRegHastaField
            End Get
            Set(ByVal value As Date)
                Me.fecRegHastaField = value
            End Set
        End Property
    End Class

    <GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     SerializableAttribute(),  _
     DebuggerStepThroughAttribute(),  _
     DesignerCategoryAttribute("code"),  _
     XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

        ''' <summary>
        ''' The presentation range also sends the date only, and always sends both bounds once
        ''' FechaPresentacion is assigned.
        ''' </summary>
        Private fecPresDesdeField As Date

        Private fecPresHastaField As Date

        ''' <summary>
        ''' FecPresDesde and FecPresHasta are not compared against each other here, so the caller
        ''' must keep them in order.
        ''' </summary>
        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecPresDesde() As Date
            Get
                Return Me.fecPresDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fecPresDesdeField = value
            End Set
        End Property

        <XmlElementAttribute(DataType:="date")>  _
        Public Property FecPresHasta() As Date
            Get
                Return Me.fecPresHastaField
            End Get
            Set(ByVal value As Date)
                Me.fecPresHastaField = value
            End Set
        End Property
    End Class

End Namespace
