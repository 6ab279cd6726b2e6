' Declares XML-serializable classes for an IE118 reception message body and for XML digital
' signatures. It also defines the argument type of an asynchronous completion that yields two
' typed results. CuerpoTipo holds one AceptacionORechazoTipo, which groups validation attributes,
' recipient data, the document reference, the reception outcome and a list of per-line quantities.
' Signature classes bind to the xmldsig namespace and the rest to the Ie118V1Ent schema namespace.
' Optional value-type elements pair with XmlIgnore'd Specified flags, while Nothing strings and
' arrays simply leave their elements out.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE118_CertRecep_Inter
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Partial Public Class SignedInfoType
        
        ''' <summary>
        ''' Describes what a signature covers: the canonicalization method, the signature method and
        ''' a list of Reference entries. These are written as child elements in that order, with Id
        ''' carried as an attribute.
        ''' </summary>
        Private canonicalizationMethodField As CanonicalizationMethodType
        
        Private signatureMethodField As SignatureMethodType
        
        ''' <summary>
        ''' Each array entry becomes a separate Reference element with no wrapper; Nothing writes
        ''' none.
        ''' </summary>
        Private referenceField() As ReferenceType
        
        ''' <summary>
        ''' Serialized as the Id attribute with type xs:ID, whose values the schema requires to be
        ''' unique within one document.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        Public Property CanonicalizationMethod() As CanonicalizationMethodType
            Get
                Return Me.canonicalizationMethodField
            End Get
            Set
                Me.canonicalizationMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SignatureMethod() As SignatureMethodType
            Get
                Return Me.signatureMethodField
            End Get
            Set
                Me.signatureMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Reference")>  _
        Public Property Reference() As ReferenceType()
            Get
                Return Me.referenceField
            End Get
            Set
                Me.referenceField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.w3.org/2000/09/xmldsig#")>  _
    Partial Public Class SignatureType
        
        ''' <summary>
        ''' Follows the xmldsig Signature element: SignedInfo, SignatureValue, KeyInfo and Object
        ''' children in that order, plus an Id attribute.
        ''' </summary>
        Private signedInfoField As SignedInfoType
        
        ''' <summary>
        ''' Under xmldsig, SignatureValue carries the computed signature over SignedInfo, and
        ''' KeyInfo carries the key material needed to check it.
        ''' </summary>
        Private signatureValueField As SignatureValueType
        
        Private keyInfoField As KeyInfoType
        
        ''' <summary>
        ''' The property is named [Object] in brackets because Object is a VB keyword.
        ''' XmlElementAttribute keeps the element name Object and repeats it once per entry.
        ''' </summary>
        Private objectField() As ObjectType
        
        ''' <summary>
        ''' An attribute, not an element, typed xs:ID like SignedInfoType.Id.
        ''' </summary>
        Private idField As String
        
        '''<remarks/>
        Public Property SignedInfo() As SignedInfoType
            Get
                Return Me.signedInfoField
            End Get
            Set
                Me.signedInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SignatureValue() As SignatureValueType
            Get
                Return Me.signatureValueField
            End Get
            Set
                Me.signatureValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyInfo() As KeyInfoType
            Get
                Return Me.keyInfoField
            End Get
            Set
                Me.keyInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("Object")>  _
        Public Property [Object]() As ObjectType()
            Get
                Return Me.objectField
            End Get
            Set
                Me.objectField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlAttributeAttribute(DataType:="ID")>  _
        Public Property Id() As String
            Get
                Return Me.idField
            End Get
            Set
                Me.idField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class CantidadesRecepcionTipo
        
        ''' <summary>
        ''' Per-line quantities held by AceptacionORechazoTipo, which may carry any number of them.
        ''' </summary>
        Private numeroPartidaOriginalField As String
        
        Private indicadorExcesosFaltasField As IndicadorExcesosFaltas
        
        ''' <summary>
        ''' Set this to true alongside IndicadorExcesosFaltas, or the indicator is not written. On
        ''' reading, XmlSerializer sets it when the element is present.
        ''' </summary>
        Private indicadorExcesosFaltasFieldSpecified As Boolean
        
        ''' <summary>
        ''' Decimal defaults to 0, so without CantidadExcesoFaltaSpecified an absent value and a
        ''' real zero look the same.
        ''' </summary>
        Private cantidadExcesoFaltaField As Decimal
        
        Private cantidadExcesoFaltaFieldSpecified As Boolean
        
        ''' <summary>
        ''' No DataType is given, so this is xs:string rather than token.
        ''' </summary>
        Private epigrafeField As String
        
        ''' <summary>
        ''' Example: to send 12.5 rejected units, set CantidadRechazada = 12.5D and
        ''' CantidadRechazadaSpecified = True. With the flag false, the element is left out.
        ''' </summary>
        Private cantidadRechazadaField As Decimal
        
        Private cantidadRechazadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Written as repeated RazonesInsatisfaccion elements without a wrapper; Nothing or an
        ''' empty array writes none.
        ''' </summary>
        Private razonesInsatisfaccionField() As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property NumeroPartidaOriginal() As String
            Get
                Return Me.numeroPartidaOriginalField
            End Get
            Set
                Me.numeroPartidaOriginalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IndicadorExcesosFaltas() As IndicadorExcesosFaltas
            Get
                Return Me.indicadorExcesosFaltasField
            End Get
            Set
                Me.indicadorExcesosFaltasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property IndicadorExcesosFaltasSpecified() As Boolean
            Get
                Return Me.indicadorExcesosFaltasFieldSpecified
            End Get
            Set
                Me.indicadorExcesosFaltasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadExcesoFalta() As Decimal
            Get
                Return Me.cantidadExcesoFaltaField
            End Get
            Set
                Me.cantidadExcesoFaltaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadExcesoFaltaSpecified() As Boolean
            Get
                Return Me.cantidadExcesoFaltaFieldSpecified
            End Get
            Set
                Me.cantidadExcesoFaltaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Epigrafe() As String
            Get
                Return Me.epigrafeField
            End Get
            Set
                Me.epigrafeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CantidadRechazada() As Decimal
            Get
                Return Me.cantidadRechazadaField
            End Get
            Set
                Me.cantidadRechazadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CantidadRechazadaSpecified() As Boolean
            Get
                Return Me.cantidadRechazadaFieldSpecified
            End Get
            Set
                Me.cantidadRechazadaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("RazonesInsatisfaccion")>  _
        Public Property RazonesInsatisfaccion() As String()
            Get
                Return Me.razonesInsatisfaccionField
            End Get
            Set
                Me.razonesInsatisfaccionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class RecepcionTipo
        
        ''' <summary>
        ''' The reception date is sent as xs:date, day only.
        ''' </summary>
        Private fechaDeRecepcionField As Date
        
        ''' <summary>
        ''' A Date cannot be Nothing, so this flag is the only way to leave FechaDeRecepcion out. It
        ''' must be True for the date to be sent.
        ''' </summary>
        Private fechaDeRecepcionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Token strings; a Nothing value leaves each element out, which is how these optional
        ''' texts are skipped.
        ''' </summary>
        Private resultadoRecepcionField As String
        
        Private informacionComplementariaField As String
        
        Private autoridadFiscalDestinoField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaDeRecepcion() As Date
            Get
                Return Me.fechaDeRecepcionField
            End Get
            Set
                Me.fechaDeRecepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaDeRecepcionSpecified() As Boolean
            Get
                Return Me.fechaDeRecepcionFieldSpecified
            End Get
            Set
                Me.fechaDeRecepcionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ResultadoRecepcion() As String
            Get
                Return Me.resultadoRecepcionField
            End Get
            Set
                Me.resultadoRecepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set
                Me.informacionComplementariaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property AutoridadFiscalDestino() As String
            Get
                Return Me.autoridadFiscalDestinoField
            End Get
            Set
                Me.autoridadFiscalDestinoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class DocumentoTipo
        
        ''' <summary>
        ''' The document reference is two token strings, each omitted when Nothing.
        ''' </summary>
        Private arcField As String
        
        Private arcSecuenciaField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Arc() As String
            Get
                Return Me.arcField
            End Get
            Set
                Me.arcField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property ArcSecuencia() As String
            Get
                Return Me.arcSecuenciaField
            End Get
            Set
                Me.arcSecuenciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class DatosDestinatarioTipo
        
        ''' <summary>
        ''' Recipient identification as three token strings, written in declaration order.
        ''' </summary>
        Private destinatarioNifField As String
        
        Private destinatarioNombreField As String
        
        Private destinatarioSynolorField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set
                Me.destinatarioNifField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set
                Me.destinatarioNombreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set
                Me.destinatarioSynolorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class AtributosTipo
        
        ''' <summary>
        ''' Both validation date and time have a Specified flag. A caller filling this class must
        ''' set FechaValidacionSpecified and HoraValidacionSpecified to True for the values to be
        ''' sent.
        ''' </summary>
        Private fechaValidacionField As Date
        
        Private fechaValidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Typed xs:time: only the time of day is written, and the date part of this Date is
        ''' ignored.
        ''' </summary>
        Private horaValidacionField As Date
        
        Private horaValidacionFieldSpecified As Boolean
        
        ''' <summary>
        ''' Token string; Nothing omits it.
        ''' </summary>
        Private csvField As String
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="date")>  _
        Public Property FechaValidacion() As Date
            Get
                Return Me.fechaValidacionField
            End Get
            Set
                Me.fechaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FechaValidacionSpecified() As Boolean
            Get
                Return Me.fechaValidacionFieldSpecified
            End Get
            Set
                Me.fechaValidacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="time")>  _
        Public Property HoraValidacion() As Date
            Get
                Return Me.horaValidacionField
            End Get
            Set
                Me.horaValidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property HoraValidacionSpecified() As Boolean
            Get
                Return Me.horaValidacionFieldSpecified
            End Get
            Set
                Me.horaValidacionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")>  _
        Public Property Csv() As String
            Get
                Return Me.csvField
            End Get
            Set
                Me.csvField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class AceptacionORechazoTipo
        
        ''' <summary>
        ''' Each child is optional to XmlSerializer, and a Nothing child leaves its element out, so
        ''' callers attach every part the message needs.
        ''' </summary>
        Private atributosField As AtributosTipo
        
        Private datosDestinatarioField As DatosDestinatarioTipo
        
        Private documentoField As DocumentoTipo
        
        Private recepcionField As RecepcionTipo
        
        ''' <summary>
        ''' Each array entry becomes a CantidadesRecepcion element directly under
        ''' AceptacionORechazo, with no wrapper element.
        ''' </summary>
        Private cantidadesRecepcionField() As CantidadesRecepcionTipo
        
        '''<remarks/>
        Public Property Atributos() As AtributosTipo
            Get
                Return Me.atributosField
            End Get
            Set
                Me.atributosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosDestinatario() As DatosDestinatarioTipo
            Get
                Return Me.datosDestinatarioField
            End Get
            Set
                Me.datosDestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Documento() As DocumentoTipo
            Get
                Return Me.documentoField
            End Get
            Set
                Me.documentoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Recepcion() As RecepcionTipo
            Get
                Return Me.recepcionField
            End Get
            Set
                Me.recepcionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("CantidadesRecepcion")>  _
        Public Property CantidadesRecepcion() As CantidadesRecepcionTipo()
            Get
                Return Me.cantidadesRecepcionField
            End Get
            Set
                Me.cantidadesRecepcionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aea"& _
        "t/dit/adu/adi0/emcs/sw/Ie118V1Ent.xsd")>  _
    Partial Public Class CuerpoTipo
        
        ''' <summary>
        ''' The single child of the body. When it is Nothing, the body element is written with no
        ''' content.
        ''' </summary>
        Private aceptacionORechazoField As AceptacionORechazoTipo
        
        '''<remarks/>
        Public Property AceptacionORechazo() As AceptacionORechazoTipo
            Get
                Return Me.aceptacionORechazoField
            End Get
            Set
                Me.aceptacionORechazoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Partial Public Class Ie118V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw deserialized reply parts in operation order. They are held as Object and cast by the
        ''' typed properties below.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Friend, so only code in the same assembly creates it. Arguments follow the order of
        ''' InvokeCompletedEventArgs: results, error, cancelled flag, user state.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' The base class stores the error, cancellation flag and user state that
            ' RaiseExceptionIfNecessary checks.
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        '''<remarks/>
        Public ReadOnly Property Result() As IE118Tipo1
            Get
                ' Throws InvalidOperationException if the call was cancelled, or
                ' TargetInvocationException wrapping Error if it failed. Result is therefore
                ' readable only after a successful completion.
                Me.RaiseExceptionIfNecessary
                ' The first reply part is the IE118Tipo1 document.
                Return CType(Me.results(0),IE118Tipo1)
            End Get
        End Property
        
        '''<remarks/>
        Public ReadOnly Property IE104() As IE104Tipo
            Get
                ' The same guard as Result, so a failed or cancelled call never reaches the array
                ' index.
                Me.RaiseExceptionIfNecessary
                ' The second reply part. The results array must hold at least two entries,
                ' otherwise this index throws.
                Return CType(Me.results(1),IE104Tipo)
            End Get
        End Property
    End Class
End Namespace
