' Plain data classes describe the body of a consultation request, and XmlSerializer turns them
' into XML under one schema namespace. Data flows one way: the caller builds a CuerpoConsultaTyPe,
' attaches a page key and a Filtro, and fills the Filtro with any of five criteria groups, of
' which FiltroFecha in turn carries up to three date ranges. No member validates, defaults or
' creates anything, so the caller must create and assign each nested object before setting its
' properties. The serializer takes element names from the property names and element order from
' the order in which the properties are declared, so renaming or reordering them changes what the
' service receives.
Namespace ImpuestosAlcoholConsulta

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
     "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")> _
  Partial Public Class CuerpoConsultaTyPe

        ''' <summary>
        ''' Request body for a consultation: an optional page key plus optional filter groups. Any
        ''' member left Nothing is omitted from the XML.
        ''' </summary>
        Private clavePaginacionField As CuerpoConsultaTyPeClavePaginacion

        ''' <summary>
        ''' Leaving this as Nothing writes no filter element at all. An assigned but empty
        ''' CuerpoConsultaTyPeFiltro still writes an empty filter element, so the two choices send
        ''' different requests.
        ''' </summary>
        Private filtroField As CuerpoConsultaTyPeFiltro

        ''' <summary>
        ''' The getter returns the stored reference and never creates one, so on a new body
        ''' ClavePaginacion.Pagina = 1 throws NullReferenceException until a New
        ''' CuerpoConsultaTyPeClavePaginacion has been assigned.
        ''' </summary>
        Public Property ClavePaginacion() As CuerpoConsultaTyPeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeClavePaginacion)
                ' The setter keeps the reference itself, because these are class types. Changes
                ' made later to the same object therefore show up the next time the body is
                ' serialized, and one filter object shared by two bodies is sent by both.
                Me.clavePaginacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' The same no-creation rule applies down the chain. To set a movement date range, the
        ''' caller creates Filtro, then FiltroFecha, then FechaMovimiento, in that order, before
        ''' touching FecMovDesde.
        ''' </summary>
        Public Property Filtro() As CuerpoConsultaTyPeFiltro
            Get
                Return Me.filtroField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltro)
                Me.filtroField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeClavePaginacion

        ''' <summary>
        ''' Pagina is a value type, so once ClavePaginacion is set it is always sent, as 0 if never
        ''' assigned. Leave ClavePaginacion as Nothing to send no page key.
        ''' </summary>
        Private paginaField As Decimal

        ''' <summary>
        ''' No range check is made here, so zero, negative or fractional page numbers are sent as
        ''' given. The serializer writes the value with invariant culture, so 3.5D goes out as 3.5
        ''' with a dot whatever the machine's culture.
        ''' </summary>
        Public Property Pagina() As Decimal
            Get
                Return Me.paginaField
            End Get
            Set(ByVal value As Decimal)
                ' Nothing is rounded or normalised. Decimal keeps its scale, so 2.0D is written as
                ' 2.0 and not as 2.
                Me.paginaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltro

        ''' <summary>
        ''' Each filter group is independent and optional. Only the groups that are set appear in
        ''' the request.
        ''' </summary>
        Private datosProductoConsultaField As CuerpoConsultaTyPeFiltroDatosProductoConsulta

        ''' <summary>
        ''' Holding any instance here, even a new one, changes the request, because the group's only
        ''' member is nillable and is written in every case.
        ''' </summary>
        Private datosMovimientoField As CuerpoConsultaTyPeFiltroDatosMovimiento

        ''' <summary>
        ''' This works like DatosMovimiento: a new instance with nothing set still adds a nil
        ''' NumJustificante to the request.
        ''' </summary>
        Private datosJustificanteField As CuerpoConsultaTyPeFiltroDatosJustificante

        ''' <summary>
        ''' A new instance here writes exactly one child, a nil NumReferenciaInterno, because its
        ''' other two members are left out while they are Nothing.
        ''' </summary>
        Private datosIdentificativosAsientoField As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento

        ''' <summary>
        ''' A new instance writes an empty date-filter element with no ranges. Each range object set
        ''' inside it adds both of its bounds.
        ''' </summary>
        Private filtroFechaField As CuerpoConsultaTyPeFiltroFiltroFecha

        ''' <summary>
        ''' A new product group with no strings set writes an empty element, since none of its five
        ''' members is nillable.
        ''' </summary>
        Public Property DatosProductoConsulta() As CuerpoConsultaTyPeFiltroDatosProductoConsulta
            Get
                Return Me.datosProductoConsultaField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosProductoConsulta)
                Me.datosProductoConsultaField = Value
            End Set
        End Property

        Public Property DatosMovimiento() As CuerpoConsultaTyPeFiltroDatosMovimiento
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosMovimiento)
                Me.datosMovimientoField = Value
            End Set
        End Property

        Public Property DatosJustificante() As CuerpoConsultaTyPeFiltroDatosJustificante
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosJustificante)
                Me.datosJustificanteField = Value
            End Set
        End Property

        Public Property DatosIdentificativosAsiento() As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = Value
            End Set
        End Property

        ''' <summary>
        ''' The element name comes from this property name, so the XML nests a FiltroFecha element
        ''' inside the filter element even though the name repeats.
        ''' </summary>
        Public Property FiltroFecha() As CuerpoConsultaTyPeFiltroFiltroFecha
            Get
                Return Me.filtroFechaField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFecha)
                Me.filtroFechaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta

        ''' <summary>
        ''' None of these five strings is nillable, so a Nothing value omits its element. An empty
        ''' string still writes an empty element, which makes a different request.
        ''' </summary>
        Private epigrafeFiscalField As String

        ''' <summary>
        ''' The value is sent exactly as stored. No trimming, padding or format check happens here,
        ''' so leading zeros or spaces in a code reach the service unchanged.
        ''' </summary>
        Private codigoEpigrafeField As String

        ''' <summary>
        ''' Nothing checks this against EpigrafeFiscal or CodigoEpigrafe, so any combination of the
        ''' three can be sent, including ones that contradict each other.
        ''' </summary>
        Private codigoNCField As String

        ''' <summary>
        ''' This Clave is a product criterion. It is a separate member from ClavePaginacion on the
        ''' body and has no link to it.
        ''' </summary>
        Private claveField As String

        Private refProductoField As String

        ''' <summary>
        ''' Elements are written in the declared order EpigrafeFiscal, CodigoEpigrafe, CodigoNC,
        ''' Clave, RefProducto. For example, setting only CodigoNC and RefProducto writes just those
        ''' two elements, CodigoNC first.
        ''' </summary>
        Public Property EpigrafeFiscal() As String
            Get
                Return Me.epigrafeFiscalField
            End Get
            Set(ByVal value As String)
                Me.epigrafeFiscalField = Value
            End Set
        End Property

        Public Property CodigoEpigrafe() As String
            Get
                Return Me.codigoEpigrafeField
            End Get
            Set(ByVal value As String)
                Me.codigoEpigrafeField = Value
            End Set
        End Property

        Public Property CodigoNC() As String
            Get
                Return Me.codigoNCField
            End Get
            Set(ByVal value As String)
                Me.codigoNCField = Value
            End Set
        End Property

        Public Property Clave() As String
            Get
                Return Me.claveField
            End Get
            Set(ByVal value As String)
                Me.claveField = Value
            End Set
        End Property

        Public Property RefProducto() As String
            Get
                Return Me.refProductoField
            End Get
            Set(ByVal value As String)
                Me.refProductoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosMovimiento

        ''' <summary>
        ''' The serializer reads the public property, not this private field, so the IsNullable
        ''' setting that controls nil output sits on the property below.
        ''' </summary>
        Private tipoMovimientoField As String

        ''' <summary>
        ''' TipoMovimiento is nillable, so Nothing still writes the element with xsi:nil="true". To
        ''' keep it out of the request entirely, set DatosMovimiento on the filter to Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As String)
                Me.tipoMovimientoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosJustificante

        ''' <summary>
        ''' The field starts as Nothing, so a DatosJustificante that is created but never filled
        ''' sends a nil NumJustificante and not an absent one.
        ''' </summary>
        Private numJustificanteField As String

        ''' <summary>
        ''' NumJustificante follows the same rule: Nothing sends xsi:nil. Set DatosJustificante to
        ''' Nothing to drop the element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set(ByVal value As String)
                Me.numJustificanteField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento

        ''' <summary>
        ''' This block is narrower than the response block of the same name. It has no
        ''' NumAsientoPrevio or MotivoAnulacion, so those cannot be sent as criteria through this
        ''' type.
        ''' </summary>
        Private numeroAsientoField As String

        ''' <summary>
        ''' This field backs the one nillable member of the group. While it stays Nothing, every
        ''' serialization of this object emits the element marked nil.
        ''' </summary>
        Private numReferenciaInternoField As String

        ''' <summary>
        ''' This field backs TipoAsiento, which is not nillable, so Nothing here simply omits the
        ''' element.
        ''' </summary>
        Private tipoAsientoField As String

        ''' <summary>
        ''' Worked example: setting only NumeroAsiento on a new instance writes NumeroAsiento
        ''' followed by a nil NumReferenciaInterno, and no TipoAsiento.
        ''' </summary>
        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = Value
            End Set
        End Property

        ''' <summary>
        ''' Only this member of the three is nillable. Nothing sends xsi:nil here, while a Nothing
        ''' NumeroAsiento or TipoAsiento omits its element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = Value
            End Set
        End Property

        ''' <summary>
        ''' This member is declared last, so it is written after NumReferenciaInterno whenever it is
        ''' set.
        ''' </summary>
        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set(ByVal value As String)
                Me.tipoAsientoField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFecha

        ''' <summary>
        ''' This holds three independent date ranges. The bounds cannot be Nothing, so leaving a
        ''' range object as Nothing is the only way to send no range of that kind.
        ''' </summary>
        Private fechaMovimientoField As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

        ''' <summary>
        ''' These ranges are independent of each other. Setting this one alongside FechaMovimiento
        ''' sends both, and the type makes no attempt to combine or reconcile them.
        ''' </summary>
        Private fechaRegistroContableField As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

        Private fechaPresentacionField As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

        ''' <summary>
        ''' Worked example: setting only FechaPresentacion with both bounds writes a single
        ''' FechaPresentacion element holding FecPresDesde then FecPresHasta, and the other two
        ''' ranges do not appear.
        ''' </summary>
        Public Property FechaMovimiento() As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
            Get
                Return Me.fechaMovimientoField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento)
                Me.fechaMovimientoField = Value
            End Set
        End Property

        Public Property FechaRegistroContable() As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable)
                Me.fechaRegistroContableField = Value
            End Set
        End Property

        Public Property FechaPresentacion() As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion)
                Me.fechaPresentacionField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento

        ''' <summary>
        ''' Both bounds are non-nullable Dates and are always written once this object exists. An
        ''' unassigned bound goes out as Date.MinValue. DataType "date" writes the calendar date
        ''' only and drops any time of day. The two bounds are sent as given, so keeping them in
        ''' order is up to the caller.
        ''' </summary>
        Private fecMovDesdeField As Date

        ''' <summary>
        ''' A one-day range needs the same day in both bounds. Because the time is dropped, an upper
        ''' bound at midnight and one late on the same day send identical text.
        ''' </summary>
        Private fecMovHastaField As Date

        ''' <summary>
        ''' The date data type writes the value as year-month-day text with no time and no offset,
        ''' so the Date's Kind has no effect on what is sent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecMovDesde() As Date
            Get
                Return Me.fecMovDesdeField
            End Get
            Set(ByVal value As Date)
                ' The setter stores the full value, time included. The time is dropped only during
                ' serialization, so reading the property back before sending still shows it.
                Me.fecMovDesdeField = Value
            End Set
        End Property

        ''' <summary>
        ''' The same date-only rule applies, so an upper bound set to the current moment sends only
        ''' today's calendar day.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecMovHasta() As Date
            Get
                Return Me.fecMovHastaField
            End Get
            Set(ByVal value As Date)
                Me.fecMovHastaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable

        ''' <summary>
        ''' Same rules as FechaMovimiento: both bounds are always sent, date part only, and an
        ''' unassigned bound goes out as Date.MinValue.
        ''' </summary>
        Private fecRegDesdeField As Date

        ''' <summary>
        ''' This is the upper bound of the FechaRegistroContable range. It is independent of the
        ''' movement range, and the service receives both if both are set.
        ''' </summary>
        Private fecRegHastaField As Date

        ''' <summary>
        ''' An unassigned lower bound here is serialized as 0001-01-01. That range is still sent and
        ''' does not filter as if absent.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecRegDesde() As Date
            Get
                Return Me.fecRegDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fecRegDesdeField = Value
            End Set
        End Property

        ''' <summary>
        ''' The upper bound is written after FecRegDesde, following the declaration order of the two
        ''' properties.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecRegHasta() As Date
            Get
                Return Me.fecRegHastaField
            End Get
            Set(ByVal value As Date)
                Me.fecRegHastaField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd", AnonymousType:=True)> _
    Partial Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion

        ''' <summary>
        ''' Same rules again: date part only. This differs from the response's FechaPresentacion,
        ''' which is a full date-time.
        ''' </summary>
        Private fecPresDesdeField As Date

        ''' <summary>
        ''' This is the upper bound of the presentation range. Like the other bounds it is a value
        ''' type, so it can never be left out once the range object exists.
        ''' </summary>
        Private fecPresHastaField As Date

        ''' <summary>
        ''' The time of day is discarded on output. A value that includes hours and minutes is sent
        ''' as its calendar day only.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecPresDesde() As Date
            Get
                Return Me.fecPresDesdeField
            End Get
            Set(ByVal value As Date)
                Me.fecPresDesdeField = Value
            End Set
        End Property

        ''' <summary>
        ''' The setter does not compare this with FecPresDesde, so an upper bound earlier than the
        ''' lower one is still serialized and sent unchanged.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")> _
        Public Property FecPresHasta() As Date
            Get
                Return Me.fecPresHastaField
            End Get
            Set(ByVal value As Date)
                ' The value is stored untouched, and the date-only conversion happens later when
                ' the body is written to XML.
                Me.fecPresHastaField = Value
            End Set
        End Property
    End Class
End Namespace
