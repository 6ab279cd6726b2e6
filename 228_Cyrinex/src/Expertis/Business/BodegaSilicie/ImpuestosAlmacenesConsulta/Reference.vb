' Plain data classes that the .NET XmlSerializer maps onto the XML messages returned by a query
' web service. IESM2V1SalType is the outer result: its Item holds either an IESM2V1Sal data answer
' or a MensajeError error message. An IESM2V1Sal has a header and a body. The body holds a
' repeated list of AsientoCompletoSM2TyPe entries and a paging block. Each entry groups date,
' movement, supporting-document, origin/destination, repercussion and product sub-records, and the
' product may carry alcohol detail (with containers) or tobacco detail. None of these classes has
' logic, since every property only reads or writes its backing field, so element names,
' namespaces, schema types and whether optional values are written all come from the serialization
' attributes.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace Expertis.Business.BodegaSilicie.ImpuestosAlmacenesConsulta
    
    ''' <summary>
    ''' ErrorFuncionalTipo holds one functional error from the service. Its child elements take the
    ''' error schema namespace given in XmlType, and each element name is the property name, so
    ''' renaming a property changes the XML it reads and writes. Serializable also permits runtime
    ''' serialization, and DebuggerStepThrough makes the debugger step over the property bodies.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo
        
        ''' <summary>
        ''' Backing fields like this one hold the raw values, exposed unchanged by the matching
        ''' property with no validation or trimming. Whatever the deserializer read, including
        ''' Nothing when the element was absent, is exactly what callers get back.
        ''' </summary>
        Private codigoErrorField As String
        
        Private motivoErrorField As String
        
        Private posicionErrorField As String
        
        Private valorOriginalField As String
        
        ''' <summary>
        ''' CodigoError has no DataType, so it maps to plain xs:string, unlike the three token-typed
        ''' properties below. When the value is Nothing the serializer leaves the element out.
        ''' </summary>
        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set
                Me.codigoErrorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType token ties this string to the schema's xs:token type instead of xs:string. The
        ''' setter itself does no whitespace normalization, so the stored text is what was assigned
        ''' or read.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set
                Me.motivoErrorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set
                Me.posicionErrorField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set
                Me.valorOriginalField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' MensajeError is the error reply. Cabecera and Cuerpo become child elements, while Id and
    ''' Test become attributes on the message element itself. It is the object found in
    ''' IESM2V1SalType.Item when the service answers with an ErrorSalida element instead of data.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeError
        
        ''' <summary>
        ''' The header here uses CabeceraMensajeType, a different header type from the
        ''' CabeceraConsultaTypeResponse carried by a data answer, so code reading headers must
        ''' branch on which message arrived.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType
        
        ''' <summary>
        ''' Nothing when the error message has no body element, so callers should test it before
        ''' reaching ContenidoErrores.
        ''' </summary>
        Private cuerpoField As MensajeErrorCuerpo
        
        Private idField As String
        
        Private testField As String
        
        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set
                Me.cabeceraField = value
            End Set
        End Property
        
        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlAttribute writes Id as an attribute of the enclosing element rather than as a child
        ''' element. A Nothing value leaves the attribute out.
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
        ''' Test is kept as text, so whatever the attribute contains is passed through with no
        ''' conversion to Boolean or any other type.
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
    ''' AnonymousType marks this as the schema's unnamed type for MensajeError's Cuerpo element. It
    ''' has no type name of its own in the schema and is reached only through MensajeError.Cuerpo.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo
        
        Private contenidoErroresField() As ErrorFuncionalTipo
        
        ''' <summary>
        ''' XmlArrayItem makes ContenidoErrores a wrapper element whose children are each named
        ''' ErrorFuncional, so two errors read back as a two-element array. IsNullable false means a
        ''' Nothing slot in the array is not written as an xsi:nil element.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=false)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DatosTabacoType holds tobacco detail for a product. Each Decimal has a paired XmlIgnore
    ''' Boolean, because a Decimal cannot be Nothing and the pair is how the serializer tells an
    ''' absent value from zero.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosTabacoType
        
        ''' <summary>
        ''' PesoBruto starts at 0. Unless PesoBrutoSpecified is also set to True, the serializer
        ''' leaves the element out entirely, so assigning only the value sends nothing.
        ''' </summary>
        Private pesoBrutoField As Decimal
        
        ''' <summary>
        ''' The serializer finds this flag through the &lt;Property&gt;Specified naming pattern. On
        ''' output it writes PesoBruto only when the flag is True, and on input it sets the flag to
        ''' True when the element was present. For example, reading
        ''' &lt;PesoBruto&gt;0&lt;/PesoBruto&gt; gives 0 with the flag True, while a missing element
        ''' gives 0 with the flag False.
        ''' </summary>
        Private pesoBrutoFieldSpecified As Boolean
        
        Private valorGlobalTabacoField As Decimal
        
        Private valorGlobalTabacoFieldSpecified As Boolean
        
        Private precioVentaPublicoField As Decimal
        
        Private precioVentaPublicoFieldSpecified As Boolean
        
        Private contenidoUnidadVentaField As Decimal
        
        Private contenidoUnidadVentaFieldSpecified As Boolean
        
        Private descripcionUnidadVentaField As String
        
        Public Property PesoBruto() As Decimal
            Get
                Return Me.pesoBrutoField
            End Get
            Set
                Me.pesoBrutoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore stops the flag from being written as an element of its own, but the serializer
        ''' still consults it through the Specified naming convention.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set
                Me.pesoBrutoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' ValorGlobalTabaco uses the same value/flag pairing as PesoBruto: set the value and
        ''' ValorGlobalTabacoSpecified to True for it to be written.
        ''' </summary>
        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set
                Me.valorGlobalTabacoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set
                Me.valorGlobalTabacoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' PrecioVentaPublico is written only when PrecioVentaPublicoSpecified is True, and after
        ''' reading, that flag is the only way to tell a missing price from a price of 0.
        ''' </summary>
        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set
                Me.precioVentaPublicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set
                Me.precioVentaPublicoFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' ContenidoUnidadVenta follows the same pairing, guarded by ContenidoUnidadVentaSpecified.
        ''' </summary>
        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set
                Me.contenidoUnidadVentaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set
                Me.contenidoUnidadVentaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DescripcionUnidadVenta is a reference type and needs no flag, because Nothing already
        ''' means the element is omitted.
        ''' </summary>
        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set
                Me.descripcionUnidadVentaField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DatosEnvaseType describes the containers of an alcohol product and is reached through
    ''' DatosProductoAlmDepTypeDatosAlcohol.DatosEnvase.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosEnvaseType
        
        Private tipoEnvaseField As String
        
        Private capacidadEnvaseField As Decimal
        
        Private capacidadEnvaseFieldSpecified As Boolean
        
        Private numeroEnvasesField As String
        
        Public Property TipoEnvase() As String
            Get
                Return Me.tipoEnvaseField
            End Get
            Set
                Me.tipoEnvaseField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CapacidadEnvase is written only when CapacidadEnvaseSpecified is True, and a zero
        ''' capacity with the flag False reads as absent.
        ''' </summary>
        Public Property CapacidadEnvase() As Decimal
            Get
                Return Me.capacidadEnvaseField
            End Get
            Set
                Me.capacidadEnvaseField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CapacidadEnvaseSpecified() As Boolean
            Get
                Return Me.capacidadEnvaseFieldSpecified
            End Get
            Set
                Me.capacidadEnvaseFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' DataType integer maps to xs:integer, which has no size limit, and that is why the
        ''' property is a String. A count such as 12 stays the text "12" here, and callers must
        ''' parse it themselves.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="integer")>  _
        Public Property NumeroEnvases() As String
            Get
                Return Me.numeroEnvasesField
            End Get
            Set
                Me.numeroEnvasesField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DatosProductoAlmDepType describes the product of an entry: classification codes, a quantity
    ''' with its unit, a description and reference, and two optional detail blocks. DatosAlcohol and
    ''' DatosTabaco are each Nothing when their element is absent, so at most the present one needs
    ''' handling.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoAlmDepType
        
        Private epigrafeFiscalField As String
        
        Private codigoEpigrafeField As String
        
        Private codigoNCField As String
        
        ''' <summary>
        ''' Cantidad has no Specified flag, so it is always written, and an unset quantity goes out
        ''' as 0 rather than being omitted.
        ''' </summary>
        Private cantidadField As Decimal
        
        Private unidadMedidaField As String
        
        Private descripcionProductoField As String
        
        Private refProductoField As String
        
        Private datosAlcoholField As DatosProductoAlmDepTypeDatosAlcohol
        
        Private datosTabacoField As DatosTabacoType
        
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
        
        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set
                Me.cantidadField = value
            End Set
        End Property
        
        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set
                Me.unidadMedidaField = value
            End Set
        End Property
        
        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set
                Me.descripcionProductoField = value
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
        
        ''' <summary>
        ''' DatosAlcohol is typed by the nested anonymous class below, and a Nothing value omits the
        ''' whole alcohol block.
        ''' </summary>
        Public Property DatosAlcohol() As DatosProductoAlmDepTypeDatosAlcohol
            Get
                Return Me.datosAlcoholField
            End Get
            Set
                Me.datosAlcoholField = value
            End Set
        End Property
        
        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set
                Me.datosTabacoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type for the DatosAlcohol element. Grade and absolute quantity each use the
    ''' value/flag pairing, and container detail hangs off DatosEnvase.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoAlmDepTypeDatosAlcohol
        
        ''' <summary>
        ''' GradoAlcoholico is written only when GradoAlcoholicoSpecified is True, and the same
        ''' holds for CantidadAbsoluta with its own flag.
        ''' </summary>
        Private gradoAlcoholicoField As Decimal
        
        Private gradoAlcoholicoFieldSpecified As Boolean
        
        Private cantidadAbsolutaField As Decimal
        
        Private cantidadAbsolutaFieldSpecified As Boolean
        
        Private datosEnvaseField As DatosEnvaseType
        
        Public Property GradoAlcoholico() As Decimal
            Get
                Return Me.gradoAlcoholicoField
            End Get
            Set
                Me.gradoAlcoholicoField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property GradoAlcoholicoSpecified() As Boolean
            Get
                Return Me.gradoAlcoholicoFieldSpecified
            End Get
            Set
                Me.gradoAlcoholicoFieldSpecified = value
            End Set
        End Property
        
        Public Property CantidadAbsoluta() As Decimal
            Get
                Return Me.cantidadAbsolutaField
            End Get
            Set
                Me.cantidadAbsolutaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadAbsolutaSpecified() As Boolean
            Get
                Return Me.cantidadAbsolutaFieldSpecified
            End Get
            Set
                Me.cantidadAbsolutaFieldSpecified = value
            End Set
        End Property
        
        Public Property DatosEnvase() As DatosEnvaseType
            Get
                Return Me.datosEnvaseField
            End Get
            Set
                Me.datosEnvaseField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DatosRepercusionType holds three plain string elements, and any left as Nothing is left out
    ''' of the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosRepercusionType
        
        Private rEP_TipDocumentoIdentField As String
        
        Private rEP_NUMDocumentoIdentField As String
        
        Private rEP_RazonSocialField As String
        
        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property
        
        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property
        
        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' DatosOrigenDestinoType holds four plain string elements. The element names are the property
    ''' names, underscores included, so each name must stay exactly as written to keep matching the
    ''' XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosOrigenDestinoType
        
        Private oD_TipDocumentoIdentField As String
        
        Private oD_NUMDocumentoIdentField As String
        
        Private oD_RazonSocialField As String
        
        Private oD_SYNOLOR_SeedField As String
        
        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property
        
        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property
        
        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set
                Me.oD_RazonSocialField = value
            End Set
        End Property
        
        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Both properties here are IsNullable. Unlike the plain strings elsewhere, a Nothing value is
    ''' written as an empty element marked xsi:nil="true" instead of being left out, and such an
    ''' element reads back as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosJustificanteType
        
        Private tipoJustificanteField As String
        
        Private numJustificanteField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set
                Me.tipoJustificanteField = value
            End Set
        End Property
        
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
    ''' DatosMovimientoType mixes both behaviours. TipoMovimiento and Regimen are nillable, while
    ''' DiferenciasDeMenos is simply omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosMovimientoType
        
        Private tipoMovimientoField As String
        
        Private diferenciasDeMenosField As String
        
        Private regimenField As String
        
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=true)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set
                Me.tipoMovimientoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' DiferenciasDeMenos is kept as raw text, with no conversion to a Boolean or a number.
        ''' </summary>
        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set
                Me.diferenciasDeMenosField = value
            End Set
        End Property
        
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
    
    ''' <summary>
    ''' DatosFechaType has two dates. FechaMovimiento has no flag and is always written, while
    ''' FechaRegistroContable is written only when FechaRegistroContableSpecified is True.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType
        
        Private fechaMovimientoField As Date
        
        Private fechaRegistroContableField As Date
        
        Private fechaRegistroContableFieldSpecified As Boolean
        
        ''' <summary>
        ''' DataType date writes only the calendar date and drops any time of day. An unset value is
        ''' Date.MinValue, which is still written rather than omitted, because there is no Specified
        ''' flag.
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
        ''' Same date-only mapping as FechaMovimiento, but guarded by the flag below, so an unset
        ''' registration date can be left out.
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
    
    ''' <summary>
    ''' AsientoCompletoSM2TyPe is one entry in the body of a data answer. Each sub-record is its own
    ''' class, and any sub-record left as Nothing is omitted, except Observaciones, which is
    ''' nillable.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class AsientoCompletoSM2TyPe
        
        ''' <summary>
        ''' Uses the anonymous identification type below, which holds the entry number, type and
        ''' cancellation reason.
        ''' </summary>
        Private datosIdentificativosAsientoField As AsientoCompletoSM2TyPeDatosIdentificativosAsiento
        
        Private datosFechaField As DatosFechaType
        
        Private datosMovimientoField As DatosMovimientoType
        
        Private datosJustificanteField As DatosJustificanteType
        
        Private datosOrigenDestinoField As DatosOrigenDestinoType
        
        Private datosRepercusionField As DatosRepercusionType
        
        Private datosProductoField As DatosProductoAlmDepType
        
        Private observacionesField As String
        
        Private datosPresentacionField As AsientoCompletoSM2TyPeDatosPresentacion
        
        Public Property DatosIdentificativosAsiento() As AsientoCompletoSM2TyPeDatosIdentificativosAsiento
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
        
        Public Property DatosProducto() As DatosProductoAlmDepType
            Get
                Return Me.datosProductoField
            End Get
            Set
                Me.datosProductoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Observaciones is nillable: a Nothing value produces an xsi:nil element instead of no
        ''' element.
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
        
        Public Property DatosPresentacion() As AsientoCompletoSM2TyPeDatosPresentacion
            Get
                Return Me.datosPresentacionField
            End Get
            Set
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous type for an entry's identification block. NumeroAsiento, TipoAsiento and
    ''' MotivoAnulacion are omitted when Nothing, while NumReferenciaInterno and NumAsientoPrevio
    ''' are written as xsi:nil.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class AsientoCompletoSM2TyPeDatosIdentificativosAsiento
        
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
    
    ''' <summary>
    ''' Anonymous type for an entry's presentation block, holding when it was presented and the CSV
    ''' text.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class AsientoCompletoSM2TyPeDatosPresentacion
        
        Private fechaPresentacionField As Date
        
        Private cSVField As String
        
        ''' <summary>
        ''' FechaPresentacion has no DataType, so unlike the DatosFechaType dates it maps to
        ''' xs:dateTime and keeps the time of day. Having no flag, it is always written.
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
    ''' CabeceraConsultaTypeResponse is the header of a data answer. IdentificadorMensaje is
    ''' nillable, and DatosEstablecimiento is omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraConsultaTypeResponse
        
        Private identificadorMensajeField As String
        
        Private datosEstablecimientoField As DatosEstablecimientoType
        
        Private fechaConsultaField As Date
        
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
        ''' FechaConsulta maps to xs:dateTime, keeping the time, and has no flag, so Date.MinValue
        ''' is written when it is unset.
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
    ''' IESM2V1Sal is the data answer, shaped like MensajeError (Cabecera, Cuerpo, and Id and Test
    ''' as attributes) but with its own header and body types. Its element name and namespace come
    ''' from the first XmlElement attribute on IESM2V1SalType.Item.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class IESM2V1Sal
        
        Private cabeceraField As CabeceraConsultaTypeResponse
        
        ''' <summary>
        ''' Holds the entries and paging, and is Nothing if the answer carried no body element.
        ''' </summary>
        Private cuerpoField As IESM2V1SalCuerpo
        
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
        
        Public Property Cuerpo() As IESM2V1SalCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set
                Me.cuerpoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Attribute of the answer element, with the same mapping as MensajeError.Id.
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
        ''' Also kept as unconverted text, like MensajeError.Test.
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
    ''' Anonymous body type of a data answer, combining the returned entries with the paging state.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class IESM2V1SalCuerpo
        
        Private asientoField() As AsientoCompletoSM2TyPe
        
        Private paginacionField As IESM2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' XmlElement on an array writes each entry as a sibling Asiento element directly inside
        ''' Cuerpo, with no wrapper, unlike ContenidoErrores. Three entries appear as three
        ''' consecutive Asiento elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Asiento")>  _
        Public Property Asiento() As AsientoCompletoSM2TyPe()
            Get
                Return Me.asientoField
            End Get
            Set
                Me.asientoField = value
            End Set
        End Property
        
        Public Property Paginacion() As IESM2V1SalCuerpoPaginacion
            Get
                Return Me.paginacionField
            End Get
            Set
                Me.paginacionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Anonymous paging type that tells the reader which page this answer is and whether more
    ''' entries exist.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
    Public Class IESM2V1SalCuerpoPaginacion
        
        ''' <summary>
        ''' PaginaActual is a Decimal with no flag, so it is always written and reads as 0 if unset.
        ''' </summary>
        Private paginaActualField As Decimal
        
        ''' <summary>
        ''' ExistenMasRegistros is kept as raw text, so any test of whether more entries remain has
        ''' to compare the string.
        ''' </summary>
        Private existenMasRegistrosField As String
        
        Public Property PaginaActual() As Decimal
            Get
                Return Me.paginaActualField
            End Get
            Set
                Me.paginaActualField = value
            End Set
        End Property
        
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
    ''' IESM2V1SalType wraps the service's outcome as a choice between a data answer and an error
    ''' message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
        "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1.wsdl")>  _
    Public Class IESM2V1SalType
        
        ''' <summary>
        ''' Typed as Object because it may hold either of the two classes named in the attributes
        ''' below, and nothing else.
        ''' </summary>
        Private itemField As Object
        
        ''' <summary>
        ''' The two XmlElement attributes form a choice. On read, the element name picks the class:
        ''' IESM2V1Sal for a data answer and MensajeError for ErrorSalida. On write, the runtime
        ''' type of Item picks the element name and namespace. Callers should test Item with TypeOf
        ''' ... Is before casting, and assigning an object of any other type makes serialization
        ''' fail.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("IESM2V1Sal", GetType(IESM2V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
            "s/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd"),  _
         System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/e"& _ 
            "s/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
