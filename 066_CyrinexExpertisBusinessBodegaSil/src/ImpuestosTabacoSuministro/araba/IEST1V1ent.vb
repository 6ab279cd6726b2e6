' Holds the request-side tobacco entry that XmlSerializer turns into XML and reads back, and it is
' compiled only when CATALOGO_DEBUG is not defined. An AsientoST1TyPe instance keeps one reference
' for each data block, plus a free-text note. The identity block is its own class, serialized as a
' child element that has no named schema type. Every property is a plain get/set over a backing
' field with no checks, so callers must fill what the schema requires before serializing.
#If Not CATALOGO_DEBUG Then
Imports System
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler


Namespace ImpuestosTabacoSuministro.araba

    ''' <summary>
    ''' Request entry. It has the same parts as AsientoRespuestaST1TyPe but sits in the
    ''' IEST1V1Ent.xsd namespace and has a smaller identity block. The Datos*Type classes are the
    ''' shared ones also used by the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Ent.xsd")>  _
    Public Class AsientoST1TyPe

        ''' <summary>
        ''' Stays Nothing after deserialization if the incoming XML has no identity element.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoST1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Each block field from here on has no IsNullable flag, so XmlSerializer leaves out the
        ''' element entirely when the field is Nothing.
        ''' </summary>
        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTabacoType

        Private observacionesField As String

        ''' <summary>
        ''' No Order is set, so XmlSerializer writes these elements in the order the properties are
        ''' declared. Reordering the properties changes the XML that is produced.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoST1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoST1TyPeDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set(ByVal value As DatosFechaType)
                Me.datosFechaField = value
            End Set
        End Property

        ''' <summary>
        ''' Setting this to Nothing drops the movement element from the output rather than writing
        ''' an empty or nil one.
        ''' </summary>
        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As DatosMovimientoType)
                Me.datosMovimientoField = value
            End Set
        End Property

        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set(ByVal value As DatosOpeTransformacionType)
                Me.datosOpeTransformacionField = value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As DatosJustificanteType)
                Me.datosJustificanteField = value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set(ByVal value As DatosOrigenDestinoType)
                Me.datosOrigenDestinoField = value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set(ByVal value As DatosRepercusionType)
                Me.datosRepercusionField = value
            End Set
        End Property

        ''' <summary>
        ''' Takes the tobacco-specific product block, not a generic product type, so only tobacco
        ''' product data can be attached to this entry.
        ''' </summary>
        Public Property DatosProducto() As DatosProductoTabacoType
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoTabacoType)
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' A Nothing value is written as xsi:nil rather than omitted.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Observaciones() As String
            Get
                ' On deserialization a nil element comes back as Nothing. This keeps an explicitly
                ' absent note distinct from one that carries a value.
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Request identifiers: only NumReferenciaInterno and NumAsientoPrevio. NumeroAsiento and
    ''' TipoAsiento appear only in the response.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Ent.xsd")>  _
    Public Class AsientoST1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Stored as free text; no length or format rule is applied here, so the schema is the only
        ''' constraint on its content.
        ''' </summary>
        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        ''' <summary>
        ''' Both fields are nillable, so Nothing goes out as xsi:nil.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        ''' <summary>
        ''' Like NumReferenciaInterno, a Nothing value still produces an element marked nil, so the
        ''' request always carries both identifiers.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                ' The value is stored as given, without trimming or checks.
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

End Namespace
#End If
