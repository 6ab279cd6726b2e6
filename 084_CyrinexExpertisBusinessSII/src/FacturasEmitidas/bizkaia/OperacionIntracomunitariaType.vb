Option Compare Text
Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml
Imports System.Xml.Serialization

Namespace FacturasEmitidas.bizkaia
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> Partial Public Class OperacionIntracomunitariaType

        ''' <summary>
        ''' TipoOperacion, ClaveDeclarado and EstadoMiembro have no Specified companions, so they
        ''' have no presence switch of their own.
        ''' </summary>
        Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

        Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

        Private estadoMiembroField As CountryMiembroType

        ''' <summary>
        ''' PlazoOperacion, DescripcionBienes, DireccionOperador and FacturasODocumentacion are free
        ''' text, written verbatim. Any of them left as Nothing is omitted, and no length or format
        ''' limit is enforced here.
        ''' </summary>
        Private plazoOperacionField As String

        Private descripcionBienesField As String

        Private direccionOperadorField As String

        Private facturasODocumentacionField As String

        ''' <summary>
        ''' RefExterna and NumRegistroAcuerdoFacturacion are plain strings with no checks, like
        ''' their counterparts on BienDeInversionType.
        ''' </summary>
        Private refExternaField As String

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' A nested party record. Nothing leaves EntidadSucedida out of the XML.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' This value is written only while the Specified flag below is True. Assigning it without
        ''' setting the flag leaves it out of the XML.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' On read, the serializer sets this flag True only when the element was present. Test it
        ''' before trusting RegPrevioGGEEoREDEMEoCompetencia, because an absent element leaves that
        ''' field at its type's default.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Public Property TipoOperacion() As OperacionIntracomunitariaTypeTipoOperacion
            Get
                Return Me.tipoOperacionField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeTipoOperacion)
                Me.tipoOperacionField = value
            End Set
        End Property

        Public Property ClaveDeclarado() As OperacionIntracomunitariaTypeClaveDeclarado
            Get
                Return Me.claveDeclaradoField
            End Get
            Set(ByVal value As OperacionIntracomunitariaTypeClaveDeclarado)
                Me.claveDeclaradoField = value
            End Set
        End Property

        Public Property EstadoMiembro() As CountryMiembroType
            Get
                Return Me.estadoMiembroField
            End Get
            Set(ByVal value As CountryMiembroType)
                Me.estadoMiembroField = value
            End Set
        End Property

        Public Property PlazoOperacion() As String
            Get
                Return Me.plazoOperacionField
            End Get
            Set(ByVal value As String)
                Me.plazoOperacionField = value
            End Set
        End Property

        Public Property DescripcionBienes() As String
            Get
                Return Me.descripcionBienesField
            End Get
            Set(ByVal value As String)
                Me.descripcionBienesField = value
            End Set
        End Property

        Public Property DireccionOperador() As String
            Get
                Return Me.direccionOperadorField
            End Get
            Set(ByVal value As String)
                Me.direccionOperadorField = value
            End Set
        End Property

        Public Property FacturasODocumentacion() As String
            Get
                Return Me.facturasODocumentacionField
            End Get
            Set(ByVal value As String)
                Me.facturasODocumentacionField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps this switch out of the XML. It only steers whether
        ''' RegPrevioGGEEoREDEMEoCompetencia is serialized.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
