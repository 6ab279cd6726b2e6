' Holds the filter data for an XML web service consultation request, together with the types that
' report the outcome of an asynchronous IESH2V1 call. Each filter class keeps private fields
' behind plain get/set properties, and XmlSerializer reads these when it writes the request body
' into the schema namespace named in the attributes. CuerpoConsultaTyPeFiltroFiltroFecha points to
' three date-pair classes, so a caller creates those child objects and assigns them before
' serialization. After an asynchronous call finishes, its result arrives in
' IESH2V1CompletedEventArgs through a handler of the IESH2V1CompletedEventHandler delegate type.
' No property checks or changes its value, so whatever is assigned is what gets sent.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' With AnonymousType=true the serializer treats this class as an unnamed inline complex type of
''' the given namespace, so the element name comes from the property that holds an instance, not
''' from the class name. The other attributes make it serializable at runtime, make the debugger
''' step over its accessors, and open it in code view.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroDatosProductoConsulta
    Inherits Object
    
    ''' <summary>
    ''' Stays Nothing until set. None of these string properties has IsNullable, so XmlSerializer
    ''' leaves out the element for any value that is Nothing, and unset filter keys are simply
    ''' missing from the request.
    ''' </summary>
    Private epigrafeFiscalField As String
    
    Private codigoEpigrafeField As String
    
    Private codigoNCField As String
    
    Private claveField As String
    
    Private refProductoField As String
    
    ''' <summary>
    ''' A pass-through accessor, like every property in this class, with no trimming, length check
    ''' or format check.
    ''' </summary>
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
    
    Public Property Clave() As String
        Get
            Return Me.claveField
        End Get
        Set
            Me.claveField = value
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
End Class

''' <summary>
''' Follows the same serialization rules as the product filter above but carries a single string
''' value.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroDatosMovimiento
    Inherits Object
    
    Private tipoMovimientoField As String
    
    ''' <summary>
    ''' IsNullable:=true changes what happens with Nothing: XmlSerializer keeps the element and
    ''' marks it xsi:nil="true" instead of dropping it, so the receiver sees the element present but
    ''' null.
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
End Class

''' <summary>
''' A one-value holder whose only property is nillable, just like the movement filter.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroDatosJustificante
    Inherits Object
    
    Private numJustificanteField As String
    
    ''' <summary>
    ''' When Nothing, this is sent as a nil element, not left out.
    ''' </summary>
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
''' Groups three string keys but mixes both behaviours for Nothing, so the element each one produces
''' depends on its own attribute.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroDatosIdentificativosAsiento
    Inherits Object
    
    Private numeroAsientoField As String
    
    Private numReferenciaInternoField As String
    
    Private tipoAsientoField As String
    
    ''' <summary>
    ''' No IsNullable here, so a Nothing value means no element at all.
    ''' </summary>
    Public Property NumeroAsiento() As String
        Get
            Return Me.numeroAsientoField
        End Get
        Set
            Me.numeroAsientoField = value
        End Set
    End Property
    
    ''' <summary>
    ''' This is the only nillable property of the three: when Nothing it goes out as xsi:nil, while
    ''' NumeroAsiento and TipoAsiento are dropped.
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
    
    Public Property TipoAsiento() As String
        Get
            Return Me.tipoAsientoField
        End Get
        Set
            Me.tipoAsientoField = value
        End Set
    End Property
End Class

''' <summary>
''' Holds three optional date filters. Each reference stays Nothing until assigned, and a Nothing
''' child writes no element, so a caller can send any mix of the three.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroFiltroFecha
    Inherits Object
    
    Private fechaMovimientoField As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
    
    Private fechaRegistroContableField As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
    
    Private fechaPresentacionField As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
    
    ''' <summary>
    ''' Assign an instance before serialization if the movement dates should be sent. Setting a
    ''' property on the object returned while it is still Nothing raises NullReferenceException.
    ''' </summary>
    Public Property FechaMovimiento() As CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
        Get
            Return Me.fechaMovimientoField
        End Get
        Set
            Me.fechaMovimientoField = value
        End Set
    End Property
    
    Public Property FechaRegistroContable() As CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
        Get
            Return Me.fechaRegistroContableField
        End Get
        Set
            Me.fechaRegistroContableField = value
        End Set
    End Property
    
    Public Property FechaPresentacion() As CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
        Get
            Return Me.fechaPresentacionField
        End Get
        Set
            Me.fechaPresentacionField = value
        End Set
    End Property
End Class

''' <summary>
''' Both fields are Date value types with no matching Specified flag. Whenever this object is
''' serialized, both elements are written, and one that was never set goes out as DateTime.MinValue.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaMovimiento
    Inherits Object
    
    Private fecMovDesdeField As Date
    
    Private fecMovHastaField As Date
    
    ''' <summary>
    ''' DataType:="date" makes XmlSerializer write only the calendar part in xs:date form, so any
    ''' time of day stored in the value is dropped from the request.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecMovDesde() As Date
        Get
            Return Me.fecMovDesdeField
        End Get
        Set
            Me.fecMovDesdeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Serialized in the same date-only way. Nothing here checks its order against FecMovDesde.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecMovHasta() As Date
        Get
            Return Me.fecMovHastaField
        End Get
        Set
            Me.fecMovHastaField = value
        End Set
    End Property
End Class

''' <summary>
''' Same two-date layout as the movement class, so an unset field is again sent as
''' DateTime.MinValue.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaRegistroContable
    Inherits Object
    
    Private fecRegDesdeField As Date
    
    Private fecRegHastaField As Date
    
    ''' <summary>
    ''' Only the date part is written.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecRegDesde() As Date
        Get
            Return Me.fecRegDesdeField
        End Get
        Set
            Me.fecRegDesdeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Only the date part is written, and its value is not compared with FecRegDesde.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecRegHasta() As Date
        Get
            Return Me.fecRegHastaField
        End Get
        Set
            Me.fecRegHastaField = value
        End Set
    End Property
End Class

''' <summary>
''' Third two-date class. It has the same serialization rules and the same default for fields never
''' set.
''' </summary>
<System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduan"& _ 
    "as/es/aeat/adsi/lico/ws/v1/comun/Tipos.xsd"),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8922"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class CuerpoConsultaTyPeFiltroFiltroFechaFechaPresentacion
    Inherits Object
    
    Private fecPresDesdeField As Date
    
    Private fecPresHastaField As Date
    
    ''' <summary>
    ''' Written as xs:date, with the time removed.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecPresDesde() As Date
        Get
            Return Me.fecPresDesdeField
        End Get
        Set
            Me.fecPresDesdeField = value
        End Set
    End Property
    
    ''' <summary>
    ''' Written as xs:date. Setting this one alone still sends FecPresDesde, with its default value.
    ''' </summary>
    <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
    Public Property FecPresHasta() As Date
        Get
            Return Me.fecPresHastaField
        End Get
        Set
            Me.fecPresHastaField = value
        End Set
    End Property
End Class

''' <summary>
''' Carries the outcome of the asynchronous IESH2V1 operation. It extends AsyncCompletedEventArgs,
''' which stores the error, the cancellation flag and the caller's state object.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public Class IESH2V1CompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the return values in call order. This operation's single return value is at index 0.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' Declared Friend, so only code in this assembly creates it. The base constructor keeps
    ''' exception, cancelled and userState for RaiseExceptionIfNecessary to check later.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(exception, cancelled, userState)
        Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As IESH2V1SalType
        Get
            ' Must run before the array is read. If the call failed it throws a
            ' TargetInvocationException wrapping the stored error, and if the call was cancelled
            ' it throws InvalidOperationException, so a failure is raised instead of a result
            ' being returned.
            Me.RaiseExceptionIfNecessary
            ' CType casts strictly, so an object of another type at index 0 raises
            ' InvalidCastException rather than yielding Nothing.
            Return CType(Me.results(0),IESH2V1SalType)
        End Get
    End Property
End Class

''' <summary>
''' The signature a completion handler must match. Because reading e.Result can throw for a failed
''' or cancelled call, handlers should check e.Error or e.Cancelled, or catch the exception, first.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.8922")>  _
Public Delegate Sub IESH2V1CompletedEventHandler(ByVal sender As Object, ByVal e As IESH2V1CompletedEventArgs)
