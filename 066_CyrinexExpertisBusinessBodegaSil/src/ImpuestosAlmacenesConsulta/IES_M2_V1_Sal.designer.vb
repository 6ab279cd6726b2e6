Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace ImpuestosAlmacenesConsulta


<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
Partial Public Class MensajeError
    
    Private cabeceraField As CabeceraMensajeType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Error.xsd")>  _
Partial Public Class MensajeErrorCuerpo
    
    Private contenidoErroresField() As ErrorFuncionalTipo
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Error.xsd")>  _
Partial Public Class ErrorFuncionalTipo
    
    Private codigoErrorField As String
    
    Private motivoErrorField As String
    
    Private posicionErrorField As String
    
    Private valorOriginalField As String
    
    Public Property CodigoError() As String
        Get
            Return Me.codigoErrorField
        End Get
        Set
            Me.codigoErrorField = value
        End Set
    End Property
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosTabacoType
    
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
        Set
            Me.pesoBrutoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property PesoBrutoSpecified() As Boolean
        Get
            Return Me.pesoBrutoFieldSpecified
        End Get
        Set
            Me.pesoBrutoFieldSpecified = value
        End Set
    End Property
    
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
    
    Public Property DescripcionUnidadVenta() As String
        Get
            Return Me.descripcionUnidadVentaField
        End Get
        Set
            Me.descripcionUnidadVentaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosEnvaseType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosProductoAlmDepType
    
    Private epigrafeFiscalField As String
    
    Private codigoEpigrafeField As String
    
    Private codigoNCField As String
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosProductoAlmDepTypeDatosAlcohol
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosRepercusionType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosOrigenDestinoType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosJustificanteType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosMovimientoType
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Tipos.xsd")>  _
Partial Public Class DatosFechaType
    
    Private fechaMovimientoField As Date
    
    Private fechaRegistroContableField As Date
    
    Private fechaRegistroContableFieldSpecified As Boolean
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FechaMovimiento() As Date
        Get
            Return Me.fechaMovimientoField
        End Get
        Set
            Me.fechaMovimientoField = value
        End Set
    End Property
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class AsientoCompletoSM2TyPe
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class AsientoCompletoSM2TyPeDatosIdentificativosAsiento
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class AsientoCompletoSM2TyPeDatosPresentacion
    
    Private fechaPresentacionField As Date
    
    Private cSVField As String
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/comun/Cabeceras.xsd")>  _
Partial Public Class CabeceraConsultaTypeResponse
    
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
    
    Public Property FechaConsulta() As Date
        Get
            Return Me.fechaConsultaField
        End Get
        Set
            Me.fechaConsultaField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class IESM2V1Sal
    
    Private cabeceraField As CabeceraConsultaTypeResponse
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class IESM2V1SalCuerpo
    
    Private asientoField() As AsientoCompletoSM2TyPe
    
    Private paginacionField As IESM2V1SalCuerpoPaginacion
    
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

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/"& _ 
    "es/aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd")>  _
Partial Public Class IESM2V1SalCuerpoPaginacion
    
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
    
    Public Property ExistenMasRegistros() As String
        Get
            Return Me.existenMasRegistrosField
        End Get
        Set
            Me.existenMasRegistrosField = value
        End Set
    End Property
End Class

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/ad"& _ 
    "si/lico/ws/v1/consultas/alm/IESM2V1.wsdl")>  _
Partial Public Class IESM2V1SalType
    
    Private itemField As Object
    
    <System.Xml.Serialization.XmlElementAttribute("IESM2V1Sal", GetType(IESM2V1Sal), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/adsi/lico/ws/v1/consultas/alm/IESM2V1Sal.xsd"),  _
     System.Xml.Serialization.XmlElementAttribute("ErrorSalida", GetType(MensajeError), Namespace:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
        "aeat/adsi/lico/ws/v1/comun/Error.xsd")>  _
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
