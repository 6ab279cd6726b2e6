Option Compare Text
#Region "Referencias"
Imports System
Imports System.Web.Services
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services.Protocols

#End Region

#Region "Clases"
Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="Ie115V1SoapBinding", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/"& _ 
    "aeat/dit/adu/adi0/emcs/sw/Ie115V1.wsdl")>  _
Public Class Ie115V1Service
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private Ie115V1OperationCompleted As System.Threading.SendOrPostCallback
    
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
        MyBase.New
        Me.Url = My.MySettings.Default.Expertis_Business_EMCS_IE115_DAA_Inter_Ie115V1Service
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            Me.UseDefaultCredentials = true
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    Public Shadows Property Url() As String
        Get
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                MyBase.UseDefaultCredentials = false
            End If
            MyBase.Url = value
        End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            MyBase.UseDefaultCredentials = value
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    Public Event Ie115V1Completed As Ie115V1CompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Bare)>  _
    Public Function Ie115V1(<System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es"& _ 
        "/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd")> ByVal IE115 As IE115Tipo, <System.Xml.Serialization.XmlElementAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/adua"& _ 
        "nas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")> ByRef IE104 As IE104Tipo) As <System.Xml.Serialization.XmlElementAttribute("IE101", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/d"& _
            "it/adu/adi0/emcs/sw/Ie101V1Sal.xsd")> IE101Tipo
        Dim results() As Object = Me.Invoke("Ie115V1", New Object() {IE115})
        IE104 = CType(results(1),IE104Tipo)
        Return CType(results(0),IE101Tipo)
    End Function
    
    Public Overloads Sub Ie115V1Async(ByVal IE115 As IE115Tipo)
        Me.Ie115V1Async(IE115, Nothing)
    End Sub
    
    Public Overloads Sub Ie115V1Async(ByVal IE115 As IE115Tipo, ByVal userState As Object)
        If (Me.Ie115V1OperationCompleted Is Nothing) Then
            Me.Ie115V1OperationCompleted = AddressOf Me.OnIe115V1OperationCompleted
        End If
        Me.InvokeAsync("Ie115V1", New Object() {IE115}, Me.Ie115V1OperationCompleted, userState)
    End Sub
    
    Private Sub OnIe115V1OperationCompleted(ByVal arg As Object)
        If (Not (Me.Ie115V1CompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            RaiseEvent Ie115V1Completed(Me, New Ie115V1CompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        Return false
    End Function
End Class
End Namespace
#End Region

#Region "Clases anidadas"
Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie115V1Ent.xsd")>  _
Public Class IE115Tipo
    
    Private cabeceraField As CabeceraTipo
    
    Private cuerpoField As CuerpoTipo
    
    Private signatureField As SignatureType
    
    Private idField As String
    
    Private nifDeclaranteField As String
    
    Private nombreDeclaranteField As String
    
    Private testField As String
    
    Public Property Cabecera() As CabeceraTipo
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As CuerpoTipo
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Public Property Signature() As SignatureType
        Get
            Return Me.signatureField
        End Get
        Set
            Me.signatureField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property Id() As String
        Get
            Return Me.idField
        End Get
        Set
            Me.idField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property NifDeclarante() As String
        Get
            Return Me.nifDeclaranteField
        End Get
        Set
            Me.nifDeclaranteField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlAttributeAttribute(DataType:="token")>  _
    Public Property NombreDeclarante() As String
        Get
            Return Me.nombreDeclaranteField
        End Get
        Set
            Me.nombreDeclaranteField = value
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
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Public Class ErrorFuncionalTipo
    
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
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Public Class AtributosTipo
    
    Private arcField As String
    
    Private arcSecuenciaField As String
    
    Private numeroReferenciaField As String
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Arc() As String
        Get
            Return Me.arcField
        End Get
        Set
            Me.arcField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property ArcSecuencia() As String
        Get
            Return Me.arcSecuenciaField
        End Get
        Set
            Me.arcSecuenciaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroReferencia() As String
        Get
            Return Me.numeroReferenciaField
        End Get
        Set
            Me.numeroReferenciaField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Public Class MensajeRechazoTipo
    
    Private atributosField As AtributosTipo
    
    Private errorFuncionalField() As ErrorFuncionalTipo
    
    Public Property Atributos() As AtributosTipo
        Get
            Return Me.atributosField
        End Get
        Set
            Me.atributosField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("ErrorFuncional")>  _
    Public Property ErrorFuncional() As ErrorFuncionalTipo()
        Get
            Return Me.errorFuncionalField
        End Get
        Set
            Me.errorFuncionalField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="CuerpoTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep"& _ 
    "/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Public Class CuerpoTipo2
    
    Private mensajeRechazoField As MensajeRechazoTipo
    
    Public Property MensajeRechazo() As MensajeRechazoTipo
        Get
            Return Me.mensajeRechazoField
        End Get
        Set
            Me.mensajeRechazoField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit"& _ 
    "/adu/adi0/emcs/sw/Ie104V1Sal.xsd")>  _
Public Class IE104Tipo
    
    Private cabeceraField As CabeceraTipo
    
    Private cuerpoField As CuerpoTipo2
    
    Public Property Cabecera() As CabeceraTipo
        Get
            Return Me.cabeceraField
        End Get
        Set
            Me.cabeceraField = value
        End Set
    End Property
    
    Public Property Cuerpo() As CuerpoTipo2
        Get
            Return Me.cuerpoField
        End Get
        Set
            Me.cuerpoField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="ProductoVitivinicolaTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common"& _ 
    "/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd")>  _
Public Class ProductoVitivinicolaTipo1
    
    Private categoriaField As String
    
    Private zonaField As String
    
    Private tercerPaisOrigenField As String
    
    Private variedadUvaField As String
    
    Private anadaVinoField As String
    
    Private operacionesVinoField() As String
    
    Public Property Categoria() As String
        Get
            Return Me.categoriaField
        End Get
        Set
            Me.categoriaField = value
        End Set
    End Property
    
    Public Property Zona() As String
        Get
            Return Me.zonaField
        End Get
        Set
            Me.zonaField = value
        End Set
    End Property
    
    Public Property TercerPaisOrigen() As String
        Get
            Return Me.tercerPaisOrigenField
        End Get
        Set
            Me.tercerPaisOrigenField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property VariedadUva() As String
        Get
            Return Me.variedadUvaField
        End Get
        Set
            Me.variedadUvaField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property AnadaVino() As String
        Get
            Return Me.anadaVinoField
        End Get
        Set
            Me.anadaVinoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlArrayItemAttribute("CodigoOperacion", IsNullable:=false)>  _
    Public Property OperacionesVino() As String()
        Get
            Return Me.operacionesVinoField
        End Get
        Set
            Me.operacionesVinoField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="EmpaquetadoIntTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
    "rnet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd")>  _
Public Class EmpaquetadoIntTipo1
    
    Private tipoEnvaseField As String
    
    Private numeroEnvasesField As Decimal
    
    Private numeroEnvasesFieldSpecified As Boolean
    
    Public Property TipoEnvase() As String
        Get
            Return Me.tipoEnvaseField
        End Get
        Set
            Me.tipoEnvaseField = value
        End Set
    End Property
    
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NumeroEnvasesSpecified() As Boolean
        Get
            Return Me.numeroEnvasesFieldSpecified
        End Get
        Set
            Me.numeroEnvasesFieldSpecified = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="EmpaquetadoExtTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/inte"& _ 
    "rnet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd")>  _
Public Class EmpaquetadoExtTipo1
    
    Private tipoEnvaseField As String
    
    Private numeroEnvasesField As Decimal
    
    Private numeroEnvasesFieldSpecified As Boolean
    
    Private precintoComercialField As String
    
    Public Property TipoEnvase() As String
        Get
            Return Me.tipoEnvaseField
        End Get
        Set
            Me.tipoEnvaseField = value
        End Set
    End Property
    
    Public Property NumeroEnvases() As Decimal
        Get
            Return Me.numeroEnvasesField
        End Get
        Set
            Me.numeroEnvasesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property NumeroEnvasesSpecified() As Boolean
        Get
            Return Me.numeroEnvasesFieldSpecified
        End Get
        Set
            Me.numeroEnvasesFieldSpecified = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property PrecintoComercial() As String
        Get
            Return Me.precintoComercialField
        End Get
        Set
            Me.precintoComercialField = value
        End Set
    End Property
End Class
End Namespace

Namespace IE115_DAA_Inter
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(TypeName:="PartidaTipo", [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/de"& _ 
    "p/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie101V1Sal.xsd")>  _
Public Class PartidaTipo1
    
    Private numeroPartidaField As String
    
    Private epigrafeField As String
    
    Private codigoNcField As String
    
    Private cantidadField As Decimal
    
    Private unidadField As UnidadTipo
    
    Private pesoBrutoField As Decimal
    
    Private valorTabacoField As Decimal
    
    Private valorTabacoFieldSpecified As Boolean
    
    Private gradoAlcoholicoField As Decimal
    
    Private gradoAlcoholicoFieldSpecified As Boolean
    
    Private gradoPlatoField As Decimal
    
    Private gradoPlatoFieldSpecified As Boolean
    
    Private densidadField As Decimal
    
    Private densidadFieldSpecified As Boolean
    
    Private marcasFiscalesField As FlagTipo
    
    Private descripcionComercialField As String
    
    Private marcadoresField As String
    
    Private empaquetadoExternoField() As EmpaquetadoExtTipo1
    
    Private empaquetadoInternoField() As EmpaquetadoIntTipo1
    
    Private productoVitivinicolaField As ProductoVitivinicolaTipo1
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property NumeroPartida() As String
        Get
            Return Me.numeroPartidaField
        End Get
        Set
            Me.numeroPartidaField = value
        End Set
    End Property
    
    Public Property Epigrafe() As String
        Get
            Return Me.epigrafeField
        End Get
        Set
            Me.epigrafeField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property CodigoNc() As String
        Get
            Return Me.codigoNcField
        End Get
        Set
            Me.codigoNcField = value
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
    
    Public Property Unidad() As UnidadTipo
        Get
            Return Me.unidadField
        End Get
        Set
            Me.unidadField = value
        End Set
    End Property
    
    Public Property PesoBruto() As Decimal
        Get
            Return Me.pesoBrutoField
        End Get
        Set
            Me.pesoBrutoField = value
        End Set
    End Property
    
    Public Property ValorTabaco() As Decimal
        Get
            Return Me.valorTabacoField
        End Get
        Set
            Me.valorTabacoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property ValorTabacoSpecified() As Boolean
        Get
            Return Me.valorTabacoFieldSpecified
        End Get
        Set
            Me.valorTabacoFieldSpecified = value
        End Set
    End Property
    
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
    
    Public Property GradoPlato() As Decimal
        Get
            Return Me.gradoPlatoField
        End Get
        Set
            Me.gradoPlatoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property GradoPlatoSpecified() As Boolean
        Get
            Return Me.gradoPlatoFieldSpecified
        End Get
        Set
            Me.gradoPlatoFieldSpecified = value
        End Set
    End Property
    
    Public Property Densidad() As Decimal
        Get
            Return Me.densidadField
        End Get
        Set
            Me.densidadField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlIgnoreAttribute()>  _
    Public Property DensidadSpecified() As Boolean
        Get
            Return Me.densidadFieldSpecified
        End Get
        Set
            Me.densidadFieldSpecified = value
        End Set
    End Property
    
    Public Property MarcasFiscales() As FlagTipo
        Get
            Return Me.marcasFiscalesField
        End Get
        Set
            Me.marcasFiscalesField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property DescripcionComercial() As String
        Get
            Return Me.descripcionComercialField
        End Get
        Set
            Me.descripcionComercialField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
    Public Property Marcadores() As String
        Get
            Return Me.marcadoresField
        End Get
        Set
            Me.marcadoresField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoExterno")>  _
    Public Property EmpaquetadoExterno() As EmpaquetadoExtTipo1()
        Get
            Return Me.empaquetadoExternoField
        End Get
        Set
            Me.empaquetadoExternoField = value
        End Set
    End Property
    
    <System.Xml.Serialization.XmlElementAttribute("EmpaquetadoInterno")>  _
    Public Property EmpaquetadoInterno() As EmpaquetadoIntTipo1()
        Get
            Return Me.empaquetadoInternoField
        End Get
        Set
            Me.empaquetadoInternoField = value
        End Set
    End Property
    
    Public Property ProductoVitivinicola() As ProductoVitivinicolaTipo1
        Get
            Return Me.productoVitivinicolaField
        End Get
        Set
            Me.productoVitivinicolaField = value
        End Set
    End Property
End Class
End Namespace

#End Region
