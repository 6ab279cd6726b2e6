' Defines the XML-serializable classes for the body of an IE115 draft request, plus the event
' arguments for the asynchronous IE115 call. CuerpoTipo wraps a single BorradorEadTipo.
' BorradorEadTipo aggregates the sender, recipient, export, exempt-body, transport and item
' sections. XmlSerializer walks this object tree to write or read elements in the schema namespace
' declared on each type. Every property here simply stores and returns its backing field with no
' validation, so required fields, lengths and code lists are enforced only by the schema and the
' receiving service. Ie115V1CompletedEventArgs hands back the two objects returned by a finished
' asynchronous call.
Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace IE115_DAA_Inter

    ''' <summary>
    ''' Maps to a schema type in the request namespace. Each property becomes a child element named
    ''' after the property, normally in declaration order. A property left Nothing is omitted from
    ''' the output rather than written as an empty element.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class OrganizadorTransporteTipo

        ''' <summary>
        ''' Backing fields hold exactly what callers assign. No trimming, upper-casing or length
        ''' checks happen anywhere in this class.
        ''' </summary>
        Private paisField As String

        Private nifIvaField As String

        Private nombreField As String

        Private calleNumeroField As String

        Private ciudadField As String

        Private codigoPostalField As String

        ''' <summary>
        ''' Unlike the other members of this class, Pais has no DataType, so it is serialized as a
        ''' plain schema string rather than a token.
        ''' </summary>
        Public Property Pais() As String
            Get
                Return Me.paisField
            End Get
            Set(value As String)
                Me.paisField = value
            End Set
        End Property

        ''' <summary>
        ''' DataType token maps the element to the XML Schema token type. The setter stores the
        ''' value unchanged, so any whitespace normalisation the schema expects has to be done by
        ''' the caller beforehand.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property NifIva() As String
            Get
                Return Me.nifIvaField
            End Get
            Set(value As String)
                Me.nifIvaField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Nombre() As String
            Get
                Return Me.nombreField
            End Get
            Set(value As String)
                Me.nombreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CalleNumero() As String
            Get
                Return Me.calleNumeroField
            End Get
            Set(value As String)
                Me.calleNumeroField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property Ciudad() As String
            Get
                Return Me.ciudadField
            End Get
            Set(value As String)
                Me.ciudadField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property CodigoPostal() As String
            Get
                Return Me.codigoPostalField
            End Get
            Set(value As String)
                Me.codigoPostalField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Holds the general transport data of the draft. All four members are strings, and any coded
    ''' value such as the transport mode is passed through as text without checking.
    ''' </summary>
    <System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), _
     System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosTransporteTipo

        Private modoTransporteField As String

        Private duracionTransporteField As String

        ''' <summary>
        ''' This OrganizadorTransporte is a single string element. BorradorEadTipo also has a member
        ''' named OrganizadorTransporte, typed OrganizadorTransporteTipo, which carries the full
        ''' address section. The two are independent values and must not be confused when filling
        ''' the draft.
        ''' </summary>
        Private organizadorTransporteField As String

        Private informacionComplementariaField As String

        Public Property ModoTransporte() As String
            Get
                Return Me.modoTransporteField
            End Get
            Set(value As String)
                Me.modoTransporteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DuracionTransporte() As String
            Get
                Return Me.duracionTransporteField
            End Get
            Set(value As String)
                Me.duracionTransporteField = value
            End Set
        End Property

        Public Property OrganizadorTransporte() As String
            Get
                Return Me.organizadorTransporteField
            End Get
            Set(value As String)
                Me.organizadorTransporteField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property InformacionComplementaria() As String
            Get
                Return Me.informacionComplementariaField
            End Get
            Set(value As String)
                Me.informacionComplementariaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the exempt-body section as two plain string elements, neither typed as token. The
    ''' section only appears in the output when BorradorEadTipo.DatosOrganismoExento is set.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosOrganismoExentoTipo

        Private tipoOrganismoField As String

        Private paisOrganismoField As String

        Public Property TipoOrganismo() As String
            Get
                Return Me.tipoOrganismoField
            End Get
            Set(value As String)
                Me.tipoOrganismoField = value
            End Set
        End Property

        Public Property PaisOrganismo() As String
            Get
                Return Me.paisOrganismoField
            End Get
            Set(value As String)
                Me.paisOrganismoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the export section. AduanaExportacion is typed as a token, while PaisDestino is a
    ''' plain string.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosExportacionTipo

        Private aduanaExportacionField As String

        Private paisDestinoField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property AduanaExportacion() As String
            Get
                Return Me.aduanaExportacionField
            End Get
            Set(value As String)
                Me.aduanaExportacionField = value
            End Set
        End Property

        Public Property PaisDestino() As String
            Get
                Return Me.paisDestinoField
            End Get
            Set(value As String)
                Me.paisDestinoField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the recipient section. TipoDestino is a plain string; the identifier, name, Synolor
    ''' code and delivery place are tokens.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosDestinatarioTipo

        Private tipoDestinoField As String

        Private destinatarioNifField As String

        Private destinatarioNombreField As String

        Private destinatarioSynolorField As String

        Private lugarEntregaField As String

        Public Property TipoDestino() As String
            Get
                Return Me.tipoDestinoField
            End Get
            Set(value As String)
                Me.tipoDestinoField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioNif() As String
            Get
                Return Me.destinatarioNifField
            End Get
            Set(value As String)
                Me.destinatarioNifField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioNombre() As String
            Get
                Return Me.destinatarioNombreField
            End Get
            Set(value As String)
                Me.destinatarioNombreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property DestinatarioSynolor() As String
            Get
                Return Me.destinatarioSynolorField
            End Get
            Set(value As String)
                Me.destinatarioSynolorField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property LugarEntrega() As String
            Get
                Return Me.lugarEntregaField
            End Get
            Set(value As String)
                Me.lugarEntregaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries the sender section as three token elements. It has no address fields of its own.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class DatosExpedidorTipo

        Private expedidorNifField As String

        Private expedidorNombreField As String

        Private expedidorSynolorField As String

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ExpedidorNif() As String
            Get
                Return Me.expedidorNifField
            End Get
            Set(value As String)
                Me.expedidorNifField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ExpedidorNombre() As String
            Get
                Return Me.expedidorNombreField
            End Get
            Set(value As String)
                Me.expedidorNombreField = value
            End Set
        End Property

        <System.Xml.Serialization.XmlElementAttribute(DataType:="token")> _
        Public Property ExpedidorSynolor() As String
            Get
                Return Me.expedidorSynolorField
            End Get
            Set(value As String)
                Me.expedidorSynolorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Root of the draft document, reached through CuerpoTipo.BorradorEad. Each section left
    ''' Nothing produces no element at all. Callers therefore control which optional sections appear
    ''' simply by assigning them or not. Nothing here checks that required sections are present.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class BorradorEadTipo

        Private datosExpedidorField As DatosExpedidorTipo

        Private datosExpedicionField As DatosExpedicionTipo

        ''' <summary>
        ''' Raw string array. It is never copied, so the serializer and the caller share the same
        ''' array instance.
        ''' </summary>
        Private datosImportacionField() As String

        Private datosDestinatarioField As DatosDestinatarioTipo

        Private datosExportacionField As DatosExportacionTipo

        Private datosOrganismoExentoField As DatosOrganismoExentoTipo

        Private datosTransporteField As DatosTransporteTipo

        Private organizadorTransporteField As OrganizadorTransporteTipo

        Private detallesTransporteField() As DetallesTransporteTipo

        Private documentosCertificadosField() As DocumentosCertificadosTipo

        Private autoridadAgroalimentariaField As AutoridadAgroalimentariaTipo

        Private partidaField() As PartidaTipo

        Public Property DatosExpedidor() As DatosExpedidorTipo
            Get
                Return Me.datosExpedidorField
            End Get
            Set(value As DatosExpedidorTipo)
                Me.datosExpedidorField = value
            End Set
        End Property

        Public Property DatosExpedicion() As DatosExpedicionTipo
            Get
                Return Me.datosExpedicionField
            End Get
            Set(value As DatosExpedicionTipo)
                Me.datosExpedicionField = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a DatosImportacion wrapper element with one NumeroDua child per string. For
        ''' example, {"A","B"} becomes DatosImportacion containing NumeroDua A and NumeroDua B.
        ''' Nothing omits the wrapper entirely, while an empty array writes the wrapper with no
        ''' children.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("NumeroDua", DataType:="token", IsNullable:=False)> _
        Public Property DatosImportacion() As String()
            Get
                Return Me.datosImportacionField
            End Get
            Set(value As String())
                Me.datosImportacionField = value
            End Set
        End Property

        Public Property DatosDestinatario() As DatosDestinatarioTipo
            Get
                Return Me.datosDestinatarioField
            End Get
            Set(value As DatosDestinatarioTipo)
                Me.datosDestinatarioField = value
            End Set
        End Property

        Public Property DatosExportacion() As DatosExportacionTipo
            Get
                Return Me.datosExportacionField
            End Get
            Set(value As DatosExportacionTipo)
                Me.datosExportacionField = value
            End Set
        End Property

        Public Property DatosOrganismoExento() As DatosOrganismoExentoTipo
            Get
                Return Me.datosOrganismoExentoField
            End Get
            Set(value As DatosOrganismoExentoTipo)
                Me.datosOrganismoExentoField = value
            End Set
        End Property

        Public Property DatosTransporte() As DatosTransporteTipo
            Get
                Return Me.datosTransporteField
            End Get
            Set(value As DatosTransporteTipo)
                Me.datosTransporteField = value
            End Set
        End Property

        ''' <summary>
        ''' This is the structured OrganizadorTransporteTipo section, distinct from the string of
        ''' the same name inside DatosTransporteTipo.
        ''' </summary>
        Public Property OrganizadorTransporte() As OrganizadorTransporteTipo
            Get
                Return Me.organizadorTransporteField
            End Get
            Set(value As OrganizadorTransporteTipo)
                Me.organizadorTransporteField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlElement on an array flattens it. Each item is written as a repeated
        ''' DetallesTransporte sibling with no wrapper element. Nothing or an empty array writes no
        ''' element, and on reading, all consecutive DetallesTransporte elements are collected into
        ''' the array.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DetallesTransporte")> _
        Public Property DetallesTransporte() As DetallesTransporteTipo()
            Get
                Return Me.detallesTransporteField
            End Get
            Set(value As DetallesTransporteTipo())
                Me.detallesTransporteField = value
            End Set
        End Property

        ''' <summary>
        ''' Flattened in the same way as DetallesTransporte: one DocumentosCertificados element per
        ''' array item, with no enclosing element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("DocumentosCertificados")> _
        Public Property DocumentosCertificados() As DocumentosCertificadosTipo()
            Get
                Return Me.documentosCertificadosField
            End Get
            Set(value As DocumentosCertificadosTipo())
                Me.documentosCertificadosField = value
            End Set
        End Property

        Public Property AutoridadAgroalimentaria() As AutoridadAgroalimentariaTipo
            Get
                Return Me.autoridadAgroalimentariaField
            End Get
            Set(value As AutoridadAgroalimentariaTipo)
                Me.autoridadAgroalimentariaField = value
            End Set
        End Property

        ''' <summary>
        ''' Each item becomes its own repeated Partida element directly under the draft. Array order
        ''' is the order the items appear in the XML.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("Partida")> _
        Public Property Partida() As PartidaTipo()
            Get
                Return Me.partidaField
            End Get
            Set(value As PartidaTipo())
                Me.partidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Body wrapper of the request. Its only content is the draft, so leaving BorradorEad as
    ''' Nothing serializes an empty body.
    ''' </summary>
    <System.SerializableAttribute(), System.Diagnostics.DebuggerStepThroughAttribute(), System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www3.agenciatributaria.gob.es/static_files/common/internet/dep/aduanas/es/aeat/dit/adu/adi0/emcs/sw/Ie115V1Ent.xsd"), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class CuerpoTipo

        Private borradorEadField As BorradorEadTipo

        Public Property BorradorEad() As BorradorEadTipo
            Get
                Return Me.borradorEadField
            End Get
            Set(value As BorradorEadTipo)
                Me.borradorEadField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Event data for a completed asynchronous IE115 call. The base class stores the error,
    ''' cancellation flag and user state; this class adds typed access to the returned objects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "2.0.50727.7905"), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code")> _
    Public Class Ie115V1CompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs

        ''' <summary>
        ''' Positional results of the invocation. Slot 0 is the operation's return value and slot 1
        ''' is the IE104 output parameter, in the order the SOAP client produces them.
        ''' </summary>
        Private results() As Object

        ''' <summary>
        ''' Friend, so only code in this assembly can create the arguments. Passing exception and
        ''' cancelled to the base is what makes RaiseExceptionIfNecessary work in the getters.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub

        Public ReadOnly Property Result() As IE101Tipo
            Get
                ' RaiseExceptionIfNecessary throws InvalidOperationException if the call was
                ' cancelled, or TargetInvocationException wrapping the error if it failed.
                ' Checking results on an unsuccessful call therefore fails loudly instead of
                ' returning a missing value.
                Me.RaiseExceptionIfNecessary()
                ' CType throws InvalidCastException if slot 0 holds an object of another type. It
                ' returns Nothing if the slot is empty.
                Return CType(Me.results(0), IE101Tipo)
            End Get
        End Property

        Public ReadOnly Property IE104() As Global.Cyrinex.Expertis.Business.EMCS.IE115_DAA_Inter.IE104Tipo
            Get
                Me.RaiseExceptionIfNecessary()
                ' The fully qualified Global path pins the IE104Tipo of the IE115_DAA_Inter
                ' namespace. The IE118_CertRecep_Inter namespace declares its own class with the
                ' same name.
                Return CType(Me.results(1), Global.Cyrinex.Expertis.Business.EMCS.IE115_DAA_Inter.IE104Tipo)
            End Get
        End Property
    End Class

End Namespace
