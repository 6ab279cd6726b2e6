' Holds one Asiento record from the IESA2V1 query response as objects that XmlSerializer reads and
' writes. AsientoCompletoSA2TyPe groups the record's sections, and two companion classes carry its
' identification and presentation data. Those two are mapped with AnonymousType, so their XML
' types are defined inline inside the response schema rather than as named types, and they appear
' only within the outer element. Every class here stores values in private fields behind plain
' get/set properties, with no checks or derived state, so callers see exactly what the serializer
' read. Records reach callers through the Asiento array of IESA2V1SalCuerpo.
Namespace ImpuestosAlcoholConsulta

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
  System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
      "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd")> _
    Partial Public Class AsientoCompletoSA2TyPe

        ''' <summary>
        ''' This section stays Nothing when its element is missing from the response, and so does
        ''' every other reference-typed section below that lacks IsNullable. When such a section is
        ''' Nothing at write time it is left out entirely, so check it before reading its members.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoCompletoSA2TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        ''' <summary>
        ''' The property is named DatosProducto, but its type is
        ''' DatosProductoFabricacionAlcoholType. The serializer takes the element name from the
        ''' property and the content from that type.
        ''' </summary>
        Private datosProductoField As DatosProductoFabricacionAlcoholType

        ''' <summary>
        ''' Observaciones is free text kept as received, with no length or content checks.
        ''' </summary>
        Private observacionesField As String

        ''' <summary>
        ''' Presentation details, typed as the nested anonymous class declared at the end of this
        ''' file.
        ''' </summary>
        Private datosPresentacionField As AsientoCompletoSA2TyPeDatosPresentacion

        Public Property DatosIdentificativosAsiento() As AsientoCompletoSA2TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoCompletoSA2TyPeDatosIdentificativosAsiento)
                Me.datosIdentificativosAsientoField = Value
            End Set
        End Property

        Public Property DatosFecha() As DatosFechaType
            Get
                Return Me.datosFechaField
            End Get
            Set(ByVal value As DatosFechaType)
                Me.datosFechaField = Value
            End Set
        End Property

        Public Property DatosMovimiento() As DatosMovimientoType
            Get
                Return Me.datosMovimientoField
            End Get
            Set(ByVal value As DatosMovimientoType)
                Me.datosMovimientoField = Value
            End Set
        End Property

        Public Property DatosOpeTransformacion() As DatosOpeTransformacionType
            Get
                Return Me.datosOpeTransformacionField
            End Get
            Set(ByVal value As DatosOpeTransformacionType)
                Me.datosOpeTransformacionField = Value
            End Set
        End Property

        Public Property DatosJustificante() As DatosJustificanteType
            Get
                Return Me.datosJustificanteField
            End Get
            Set(ByVal value As DatosJustificanteType)
                Me.datosJustificanteField = Value
            End Set
        End Property

        Public Property DatosOrigenDestino() As DatosOrigenDestinoType
            Get
                Return Me.datosOrigenDestinoField
            End Get
            Set(ByVal value As DatosOrigenDestinoType)
                Me.datosOrigenDestinoField = Value
            End Set
        End Property

        Public Property DatosRepercusion() As DatosRepercusionType
            Get
                Return Me.datosRepercusionField
            End Get
            Set(ByVal value As DatosRepercusionType)
                Me.datosRepercusionField = Value
            End Set
        End Property

        Public Property DatosProducto() As DatosProductoFabricacionAlcoholType
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoFabricacionAlcoholType)
                Me.datosProductoField = Value
            End Set
        End Property

        ''' <summary>
        ''' This is the only IsNullable member of the outer class. A Nothing value is written as an
        ''' empty element with xsi:nil="true" instead of being dropped, and an incoming nil element
        ''' reads back as Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = Value
            End Set
        End Property

        Public Property DatosPresentacion() As AsientoCompletoSA2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As AsientoCompletoSA2TyPeDatosPresentacion)
                Me.datosPresentacionField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd", AnonymousType:=True)> _
  Partial Public Class AsientoCompletoSA2TyPeDatosIdentificativosAsiento

        ''' <summary>
        ''' All five identification values are strings, so numbers and codes arrive as text with no
        ''' parsing, padding or validation. Any numeric or code meaning is left to the caller.
        ''' </summary>
        Private numeroAsientoField As String

        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        Private tipoAsientoField As String

        Private motivoAnulacionField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = Value
            End Set
        End Property

        ''' <summary>
        ''' NumReferenciaInterno and NumAsientoPrevio are the nillable members of this class, so
        ''' when Nothing they are sent as xsi:nil. NumeroAsiento, TipoAsiento and MotivoAnulacion
        ''' are simply omitted when Nothing.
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)> _
         Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                Me.numAsientoPrevioField = Value
            End Set
        End Property

        Public Property TipoAsiento() As String
            Get
                Return Me.tipoAsientoField
            End Get
            Set(ByVal value As String)
                Me.tipoAsientoField = Value
            End Set
        End Property

        ''' <summary>
        ''' MotivoAnulacion is an ordinary string with no link to TipoAsiento. Nothing here requires
        ''' it to be set or left empty for any kind of entry.
        ''' </summary>
        Public Property MotivoAnulacion() As String
            Get
                Return Me.motivoAnulacionField
            End Get
            Set(ByVal value As String)
                Me.motivoAnulacionField = Value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e" & _
        "s/aeat/adsi/lico/ws/v1/consultas/alc/IESA2V1Sal.xsd", AnonymousType:=True)> _
  Partial Public Class AsientoCompletoSA2TyPeDatosPresentacion

        ''' <summary>
        ''' FechaPresentacion is a Date value type, so it can never be Nothing. If the element is
        ''' missing on read it keeps Date.MinValue. Without a DataType setting the serializer treats
        ''' it as xs:dateTime, time part included.
        ''' </summary>
        Private fechaPresentacionField As Date

        Private cSVField As String

        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As Date)
                Me.fechaPresentacionField = Value
            End Set
        End Property

        ''' <summary>
        ''' CSV is stored exactly as received; nothing here checks its format or length.
        ''' </summary>
        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = Value
            End Set
        End Property
    End Class
End Namespace
