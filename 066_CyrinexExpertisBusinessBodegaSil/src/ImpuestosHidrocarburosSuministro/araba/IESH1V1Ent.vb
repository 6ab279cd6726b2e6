' Models a request entry as classes that XmlSerializer maps onto one XML namespace. AsientoSH1TyPe
' groups eight Datos blocks plus Observaciones, and its nested
' AsientoSH1TyPeDatosIdentificativosAsiento holds two reference strings. The serializer walks each
' property of the object graph to produce the XML, so the graph's shape is the message's shape.
' The classes only store fields, so they impose no call order and share no state. Non-nillable
' blocks left Nothing are dropped from the output, while the nillable strings are written with
' xsi:nil instead.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace ImpuestosHidrocarburosSuministro.araba

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Partial Public Class AsientoSH1TyPe

        ''' <summary>
        ''' Request-side entry sent to the service. It has the same blocks as
        ''' AsientoRespuestaSH1TyPe, but its identification block lacks NumeroAsiento and
        ''' TipoAsiento, which appear only in the reply.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoSH1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Each Datos block is a separate type referenced by this entry. The entry adds no logic
        ''' tying the blocks together, so any consistency between them is up to the code that fills
        ''' them.
        ''' </summary>
        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTypeHidrocarburos

        ''' <summary>
        ''' Observaciones is the only member of the entry that is not a block: free text kept as a
        ''' String, with no length or content check here.
        ''' </summary>
        Private observacionesField As String

        ''' <summary>
        ''' Elements are written in property declaration order, identification first and
        ''' Observaciones last, so moving a property changes the element sequence that is sent.
        ''' </summary>
        Public Property DatosIdentificativosAsiento() As AsientoSH1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set
                Me.datosIdentificativosAsientoField = value
            End Set
        End Property

        ''' <summary>
        ''' This block is not nillable: left Nothing, it is dropped from the XML, and a missing
        ''' element reads back as Nothing, so check for Nothing before using it.
        ''' </summary>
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

        ''' <summary>
        ''' The element name DatosProducto comes from this property, not from the
        ''' DatosProductoTypeHidrocarburos type name.
        ''' </summary>
        Public Property DatosProducto() As DatosProductoTypeHidrocarburos
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' Nillable: a Nothing Observaciones is written as xsi:nil instead of being left out.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property Observaciones() As String
            Get
                ' On read, both xsi:nil and an absent element leave Observaciones as Nothing, so
                ' the two cases cannot be told apart afterwards.
                Return Me.observacionesField
            End Get
            Set
                Me.observacionesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/hid/IESH1V1Ent.xsd")>  _
    Partial Public Class AsientoSH1TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' Only two identifiers exist on the request. Both are nillable, so leaving either as
        ''' Nothing still writes an element, with xsi:nil="true".
        ''' </summary>
        Private numReferenciaInternoField As String

        ''' <summary>
        ''' Nillable like NumReferenciaInterno. Both fields start as Nothing, so a freshly created
        ''' object writes two nil elements.
        ''' </summary>
        Private numAsientoPrevioField As String

        ''' <summary>
        ''' Same element name as in the reply identifiers, so request and reply values can be
        ''' compared directly.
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set
                ' An empty string is written as an empty element, not as xsi:nil; only Nothing
                ' produces the nil form.
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

End Namespace
