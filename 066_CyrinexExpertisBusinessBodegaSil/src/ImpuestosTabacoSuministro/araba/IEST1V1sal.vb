' Defines the object tree that XmlSerializer fills from an IEST1V1 reply, and is compiled only
' when CATALOGO_DEBUG is undefined. At the root, IEST1V1SalType.Item holds one of two things. It
' is either an IEST1V1Sal, whose header names the establishment and the presentation and whose
' Cuerpo lists Asiento entries built from date, movement, transformation, voucher, counterparty,
' repercussion and product blocks, or a MensajeError carrying ErrorFuncionalTipo entries. The
' classes hold only fields behind plain properties, with no shared state and no required call
' order. The XML shape comes from property names plus attributes: each type's namespace, attribute
' versus element, nil handling and Specified flags.
#If Not CATALOGO_DEBUG Then
Imports Cyrinex.Expertis.Business.BodegaSilicie.ImpuestosTabacoSuministro.araba
Imports System.Xml
Imports System
Imports System.Xml.Serialization
Imports System.CodeDom.Compiler

Namespace ImpuestosTabacoSuministro.araba

    ''' <summary>
    ''' Header block naming the establishment. XmlSerializer uses the property names as element
    ''' names, so renaming NIFEs or SYNOLOREs changes the XML the service receives. A property left as
    ''' Nothing is omitted rather than written empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosEstablecimientoType

        Private nIFEsField As String

        Private synoLorEsField As String

        Public Property NIFEs() As String
            Get
                Return Me.nIFEsField
            End Get
            Set(ByVal value As String)
                Me.nIFEsField = value
            End Set
        End Property

        Public Property SYNOLOREs() As String
            Get
                Return Me.synoLorEsField
            End Get
            Set(ByVal value As String)
                Me.synoLorEsField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' One functional error, in the Error schema namespace. None of its four strings is marked
    ''' nullable, so on reading, an absent element leaves its property Nothing rather than an empty
    ''' string, and callers must allow for Nothing in each of them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class ErrorFuncionalTipo

        Private codigoErrorField As String

        Private motivoErrorField As String

        Private posicionErrorField As String

        Private valorOriginalField As String

        Public Property CodigoError() As String
            Get
                Return Me.codigoErrorField
            End Get
            Set(ByVal value As String)
                Me.codigoErrorField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType token declares this element as xs:token instead of xs:string, whereas
        ''' CodigoError above keeps the plain string mapping.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property MotivoError() As String
            Get
                Return Me.motivoErrorField
            End Get
            Set(ByVal value As String)
                Me.motivoErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property PosicionError() As String
            Get
                Return Me.posicionErrorField
            End Get
            Set(ByVal value As String)
                Me.posicionErrorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ValorOriginal() As String
            Get
                Return Me.valorOriginalField
            End Get
            Set(ByVal value As String)
                Me.valorOriginalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Error variant of the reply, which IEST1V1SalType.Item holds when the response element is
    ''' ErrorSalida. Cabecera and Cuerpo are read independently, so either can be Nothing if its
    ''' element was absent; check both before reaching into ContenidoErrores.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeError

        ''' <summary>
        ''' Its header type is not the CabeceraMensajeTypeResponse used by IEST1V1Sal, so code that
        ''' reads headers cannot treat the two reply variants alike.
        ''' </summary>
        Private cabeceraField As CabeceraMensajeType

        Private cuerpoField As MensajeErrorCuerpo

        Public Property Cabecera() As CabeceraMensajeType
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraMensajeType)
                Me.cabeceraField = value
            End Set
        End Property

        Public Property Cuerpo() As MensajeErrorCuerpo
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value As MensajeErrorCuerpo)
                Me.cuerpoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' AnonymousType makes this the inline type of MensajeError's Cuerpo element, so the class name
    ''' never appears as a type name in the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd")>  _
    Public Class MensajeErrorCuerpo

        Private contenidoErroresField() As ErrorFuncionalTipo

        ''' <summary>
        ''' Written as a ContenidoErrores wrapper element with one ErrorFuncional child per array
        ''' entry. Because IsNullable is False, Nothing entries are skipped rather than written as
        ''' nil, so an array of three holding one Nothing comes back as two. A Nothing array writes
        ''' no wrapper at all.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("ErrorFuncional", IsNullable:=False)>  _
        Public Property ContenidoErrores() As ErrorFuncionalTipo()
            Get
                Return Me.contenidoErroresField
            End Get
            Set(ByVal value() As ErrorFuncionalTipo)
                Me.contenidoErroresField = value
            End Set
        End Property
    End Class


    ''' <summary>
    ''' One entry of IEST1V1Sal.Cuerpo, in the IEST1V1Sal schema namespace. A member element takes
    ''' the namespace of the class that declares it, while its children take the namespace of their
    ''' own type. So the DatosFecha element sits in this namespace, but FechaMovimiento inside it
    ''' sits in the Tipos namespace. Moving a class to another namespace changes which XML it
    ''' matches.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Sal.xsd")>  _
    Public Class AsientoRespuestaST1TyPe

        Private datosIdentificativosAsientoField As AsientoRespuestaST1TyPeDatosIdentificativosAsiento

        Private datosFechaField As DatosFechaType

        Private datosMovimientoField As DatosMovimientoType

        Private datosOpeTransformacionField As DatosOpeTransformacionType

        Private datosJustificanteField As DatosJustificanteType

        Private datosOrigenDestinoField As DatosOrigenDestinoType

        Private datosRepercusionField As DatosRepercusionType

        Private datosProductoField As DatosProductoTabacoType

        Private observacionesField As String

        Public Property DatosIdentificativosAsiento() As AsientoRespuestaST1TyPeDatosIdentificativosAsiento
            Get
                Return Me.datosIdentificativosAsientoField
            End Get
            Set(ByVal value As AsientoRespuestaST1TyPeDatosIdentificativosAsiento)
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

        Public Property DatosProducto() As DatosProductoTabacoType
            Get
                Return Me.datosProductoField
            End Get
            Set(ByVal value As DatosProductoTabacoType)
                Me.datosProductoField = value
            End Set
        End Property

        ''' <summary>
        ''' IsNullable True means a Nothing value is written as an empty Observaciones element
        ''' carrying the xsi:nil attribute. The block properties above carry no such flag and are
        ''' simply left out when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Observaciones() As String
            Get
                Return Me.observacionesField
            End Get
            Set(ByVal value As String)
                Me.observacionesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline type of the DatosIdentificativosAsiento element. NumeroAsiento and TipoAsiento are
    ''' left out when Nothing, while the two IsNullable properties below are always written, as nil
    ''' elements when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Sal.xsd")>  _
    Public Class AsientoRespuestaST1TyPeDatosIdentificativosAsiento

        Private numeroAsientoField As String

        Private tipoAsientoField As String

        Private numReferenciaInternoField As String

        Private numAsientoPrevioField As String

        Public Property NumeroAsiento() As String
            Get
                Return Me.numeroAsientoField
            End Get
            Set(ByVal value As String)
                Me.numeroAsientoField = value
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

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumReferenciaInterno() As String
            Get
                Return Me.numReferenciaInternoField
            End Get
            Set(ByVal value As String)
                Me.numReferenciaInternoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumAsientoPrevio() As String
            Get
                Return Me.numAsientoPrevioField
            End Get
            Set(ByVal value As String)
                Me.numAsientoPrevioField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Date block in the Tipos namespace. FechaMovimiento has no Specified flag, so it is always
    ''' written; an unset value serializes as the date of Date.MinValue, 0001-01-01.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosFechaType

        Private fechaMovimientoField As Date

        Private fechaRegistroContableField As Date

        Private fechaRegistroContableFieldSpecified As Boolean

        ''' <summary>
        ''' DataType date writes only the calendar day, as yyyy-MM-dd. A stored time such as 14:30
        ''' is dropped, and a value read back has midnight as its time.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaMovimiento() As Date
            Get
                Return Me.fechaMovimientoField
            End Get
            Set(ByVal value As Date)
                Me.fechaMovimientoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaRegistroContable() As Date
            Get
                Return Me.fechaRegistroContableField
            End Get
            Set(ByVal value As Date)
                Me.fechaRegistroContableField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlSerializer pairs this flag with FechaRegistroContable through the name suffix
        ''' Specified. When it is False, the date element is omitted on writing, and on reading the
        ''' flag turns True only if the element was present. Setting the date without setting this
        ''' flag to True sends nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaRegistroContableSpecified() As Boolean
            Get
                Return Me.fechaRegistroContableFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.fechaRegistroContableFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' DiferenciasDeMenos is left out when Nothing, while TipoMovimiento and Regimen become nil
    ''' elements. When reading, an absent element and a nil one both leave Nothing, so the object
    ''' cannot tell them apart.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosMovimientoType

        Private tipoMovimientoField As String

        Private diferenciasDeMenosField As String

        Private regimenField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property TipoMovimiento() As String
            Get
                Return Me.tipoMovimientoField
            End Get
            Set(ByVal value As String)
                Me.tipoMovimientoField = value
            End Set
        End Property

        Public Property DiferenciasDeMenos() As String
            Get
                Return Me.diferenciasDeMenosField
            End Get
            Set(ByVal value As String)
                Me.diferenciasDeMenosField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property Regimen() As String
            Get
                Return Me.regimenField
            End Get
            Set(ByVal value As String)
                Me.regimenField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Four optional strings, each left out of the XML when Nothing. An empty string is written as
    ''' an empty element instead, so Nothing and an empty string produce different XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosOpeTransformacionType

        Private tipoOpTransformacionField As String

        Private numOpTransformacionField As String

        Private uniProcFracDescripcionField As String

        Private uniProcFracCodigoField As String

        Public Property TipoOpTransformacion() As String
            Get
                Return Me.tipoOpTransformacionField
            End Get
            Set(ByVal value As String)
                Me.tipoOpTransformacionField = value
            End Set
        End Property

        Public Property NumOpTransformacion() As String
            Get
                Return Me.numOpTransformacionField
            End Get
            Set(ByVal value As String)
                Me.numOpTransformacionField = value
            End Set
        End Property

        Public Property UniProcFracDescripcion() As String
            Get
                Return Me.uniProcFracDescripcionField
            End Get
            Set(ByVal value As String)
                Me.uniProcFracDescripcionField = value
            End Set
        End Property

        Public Property UniProcFracCodigo() As String
            Get
                Return Me.uniProcFracCodigoField
            End Get
            Set(ByVal value As String)
                Me.uniProcFracCodigoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Both members are nillable, so once this block is set, both child elements are always
    ''' written, with the xsi:nil attribute standing in for any Nothing value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosJustificanteType

        Private tipoJustificanteField As String

        Private numJustificanteField As String

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property TipoJustificante() As String
            Get
                Return Me.tipoJustificanteField
            End Get
            Set(ByVal value As String)
                Me.tipoJustificanteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property NumJustificante() As String
            Get
                Return Me.numJustificanteField
            End Get
            Set(ByVal value As String)
                Me.numJustificanteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Counterparty identity block. The OD_ prefix is part of each element name, and incoming
    ''' elements whose names match no property are skipped. Renaming a property therefore makes its
    ''' value read back as Nothing without any error.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosOrigenDestinoType

        Private oD_TipDocumentoIdentField As String

        Private oD_NUMDocumentoIdentField As String

        Private oD_RazonSocialField As String

        Private oD_SYNOLOR_SeedField As String

        Public Property OD_TipDocumentoIdent() As String
            Get
                Return Me.oD_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_NUMDocumentoIdent() As String
            Get
                Return Me.oD_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.oD_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property OD_RazonSocial() As String
            Get
                Return Me.oD_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.oD_RazonSocialField = value
            End Set
        End Property

        Public Property OD_SYNOLOR_Seed() As String
            Get
                Return Me.oD_SYNOLOR_SeedField
            End Get
            Set(ByVal value As String)
                Me.oD_SYNOLOR_SeedField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Same first three members as DatosOrigenDestinoType, but a separate class with REP_ element
    ''' names, so values are never shared between the two blocks. SerializableAttribute also allows
    ''' runtime serialization, which works on the private fields, so renaming a field changes that
    ''' format even though the XML stays the same.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosRepercusionType

        Private rEP_TipDocumentoIdentField As String

        Private rEP_NUMDocumentoIdentField As String

        Private rEP_RazonSocialField As String

        Public Property REP_TipDocumentoIdent() As String
            Get
                Return Me.rEP_TipDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_TipDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_NUMDocumentoIdent() As String
            Get
                Return Me.rEP_NUMDocumentoIdentField
            End Get
            Set(ByVal value As String)
                Me.rEP_NUMDocumentoIdentField = value
            End Set
        End Property

        Public Property REP_RazonSocial() As String
            Get
                Return Me.rEP_RazonSocialField
            End Get
            Set(ByVal value As String)
                Me.rEP_RazonSocialField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Cantidad is a Decimal with no Specified flag. It is always written, as 0 when unset, and a
    ''' reply missing the element leaves it at 0, so a zero quantity cannot be told apart from an
    ''' absent one.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosProductoTabacoType

        Private epigrafeFiscalField As String

        Private codigoEpigrafeField As String

        Private codigoNCField As String

        Private cantidadField As Decimal

        Private unidadMedidaField As String

        Private descripcionProductoField As String

        Private refProductoField As String

        Private datosTabacoField As DatosTabacoType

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

        Public Property Cantidad() As Decimal
            Get
                Return Me.cantidadField
            End Get
            Set(ByVal value As Decimal)
                Me.cantidadField = value
            End Set
        End Property

        Public Property UnidadMedida() As String
            Get
                Return Me.unidadMedidaField
            End Get
            Set(ByVal value As String)
                Me.unidadMedidaField = value
            End Set
        End Property

        Public Property DescripcionProducto() As String
            Get
                Return Me.descripcionProductoField
            End Get
            Set(ByVal value As String)
                Me.descripcionProductoField = value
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

        ''' <summary>
        ''' A Nothing value leaves out the whole DatosTabaco element, including every figure inside
        ''' it.
        ''' </summary>
        Public Property DatosTabaco() As DatosTabacoType
            Get
                Return Me.datosTabacoField
            End Get
            Set(ByVal value As DatosTabacoType)
                Me.datosTabacoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Each Decimal here has a matching Specified flag, and a figure reaches the XML only when its
    ''' flag is True. For example, PesoBruto 12.5 with PesoBrutoSpecified False writes no PesoBruto
    ''' element. On reading, each flag turns True only for elements that were present, which lets
    ''' callers tell a missing figure from a real 0.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Tipos.xsd")>  _
    Public Class DatosTabacoType

        Private pesoBrutoField As Decimal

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
            Set(ByVal value As Decimal)
                Me.pesoBrutoField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer finds it through the
        ''' PesoBruto plus Specified naming, so renaming only one of the pair breaks the link, and
        ''' PesoBruto is then always written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PesoBrutoSpecified() As Boolean
            Get
                Return Me.pesoBrutoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.pesoBrutoFieldSpecified = value
            End Set
        End Property

        Public Property ValorGlobalTabaco() As Decimal
            Get
                Return Me.valorGlobalTabacoField
            End Get
            Set(ByVal value As Decimal)
                Me.valorGlobalTabacoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ValorGlobalTabacoSpecified() As Boolean
            Get
                Return Me.valorGlobalTabacoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.valorGlobalTabacoFieldSpecified = value
            End Set
        End Property

        Public Property PrecioVentaPublico() As Decimal
            Get
                Return Me.precioVentaPublicoField
            End Get
            Set(ByVal value As Decimal)
                Me.precioVentaPublicoField = value
            End Set
        End Property

        ''' <summary>
        ''' Same pairing rule as PesoBrutoSpecified, applied to PrecioVentaPublico; the other two
        ''' flags follow it for their own figures.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property PrecioVentaPublicoSpecified() As Boolean
            Get
                Return Me.precioVentaPublicoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.precioVentaPublicoFieldSpecified = value
            End Set
        End Property

        Public Property ContenidoUnidadVenta() As Decimal
            Get
                Return Me.contenidoUnidadVentaField
            End Get
            Set(ByVal value As Decimal)
                Me.contenidoUnidadVentaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ContenidoUnidadVentaSpecified() As Boolean
            Get
                Return Me.contenidoUnidadVentaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.contenidoUnidadVentaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Reference-typed with no flag, so its presence in the XML follows Nothing alone.
        ''' </summary>
        Public Property DescripcionUnidadVenta() As String
            Get
                Return Me.descripcionUnidadVentaField
            End Get
            Set(ByVal value As String)
                Me.descripcionUnidadVentaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' FechaPresentacion is a Date without a DataType, so it maps to xs:dateTime and keeps its time
    ''' part, unlike the date-only elements of DatosFechaType. Having no Specified flag, it is
    ''' always written, even when unset.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionType

        Private fechaPresentacionField As Date

        Private cSVField As String

        Private datosPresentadorSolicitudField As DatosPresentacionTypeDatosPresentadorSolicitud

        Public Property FechaPresentacion() As Date
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As Date)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property CSV() As String
            Get
                Return Me.cSVField
            End Get
            Set(ByVal value As String)
                Me.cSVField = value
            End Set
        End Property

        Public Property DatosPresentadorSolicitud() As DatosPresentacionTypeDatosPresentadorSolicitud
            Get
                Return Me.datosPresentadorSolicitudField
            End Get
            Set(ByVal value As DatosPresentacionTypeDatosPresentadorSolicitud)
                Me.datosPresentadorSolicitudField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inline type of the DatosPresentadorSolicitud element; each of its two strings is left out
    ''' when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class DatosPresentacionTypeDatosPresentadorSolicitud

        Private nIFPrField As String

        Private razonSocialPrField As String

        Public Property NIFPr() As String
            Get
                Return Me.nIFPrField
            End Get
            Set(ByVal value As String)
                Me.nIFPrField = value
            End Set
        End Property

        Public Property RazonSocialPr() As String
            Get
                Return Me.razonSocialPrField
            End Get
            Set(ByVal value As String)
                Me.razonSocialPrField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header of IEST1V1Sal, in the same Cabeceras namespace as DatosEstablecimientoType and
    ''' DatosPresentacionType. IdentificadorMensaje is nillable, while the two blocks are simply
    ''' omitted when Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/comun/Cabeceras.xsd")>  _
    Public Class CabeceraMensajeTypeResponse

        Private identificadorMensajeField As String

        Private datosEstablecimientoField As DatosEstablecimientoType

        Private datosPresentacionField As DatosPresentacionType

        <System.Xml.Serialization.XmlElementAttribute(IsNullable:=True)>  _
        Public Property IdentificadorMensaje() As String
            Get
                Return Me.identificadorMensajeField
            End Get
            Set(ByVal value As String)
                Me.identificadorMensajeField = value
            End Set
        End Property

        Public Property DatosEstablecimiento() As DatosEstablecimientoType
            Get
                Return Me.datosEstablecimientoField
            End Get
            Set(ByVal value As DatosEstablecimientoType)
                Me.datosEstablecimientoField = value
            End Set
        End Property

        Public Property DatosPresentacion() As DatosPresentacionType
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacionType)
                Me.datosPresentacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Success variant of the reply, which IEST1V1SalType.Item holds when the response element is
    ''' IEST1V1Sal.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Sal.xsd")>  _
    Public Class IEST1V1Sal

        Private cabeceraField As CabeceraMensajeTypeResponse

        Private cuerpoField() As AsientoRespuestaST1TyPe

        Private idField As String

        Private testField As String

        Public Property Cabecera() As CabeceraMensajeTypeResponse
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraMensajeTypeResponse)
                Me.cabeceraField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a Cuerpo wrapper holding one Asiento child per entry, with Nothing entries
        ''' skipped. On reading, an empty wrapper yields an empty array, while a missing wrapper
        ''' leaves Nothing, so test for both before looping.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("Asiento", IsNullable:=False)>  _
        Public Property Cuerpo() As AsientoRespuestaST1TyPe()
            Get
                Return Me.cuerpoField
            End Get
            Set(ByVal value() As AsientoRespuestaST1TyPe)
                Me.cuerpoField = value
            End Set
        End Property

        ''' <summary>
        ''' Id and Test are XML attributes on the IEST1V1Sal element rather than child elements, and
        ''' each is left off when Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set(ByVal value As String)
                Me.idField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlAttributeAttribute()>  _
        Public Property Test() As String
            Get
                Return Me.testField
            End Get
            Set(ByVal value As String)
                Me.testField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the reply that IEST1V1CompletedEventArgs.Result returns; it wraps one of the two
    ''' possible reply elements.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1.wsdl")>  _
    Public Class IEST1V1SalType

        Private itemField As Object

        ''' <summary>
        ''' The element name decides the runtime type. ErrorSalida yields a MensajeError and
        ''' IEST1V1Sal yields an IEST1V1Sal, so callers branch with TypeOf before casting. Assigning
        ''' any other type makes serialization fail with InvalidOperationException, and a reply with
        ''' neither element leaves Item Nothing.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), [Namespace]:="https://sie.araba.eus/documentos/v1/comun/Error.xsd"), _
         System.Xml.Serialization.XmlElementAttribute("IEST1V1Sal", GetType(IEST1V1Sal), [Namespace]:="https://sie.araba.eus/documentos/v1/altas/tab/IEST1V1Sal.xsd")> _
        Public Property Item() As Object
            Get
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

End Namespace
   
#End If
