' Holds one OperacionIntracomunitariaType record for XmlSerializer. It has three members of
' dedicated types (TipoOperacion, ClaveDeclarado, EstadoMiembro), six free-text String members, an
' optional EntidadSucedida of type PersonaFisicaJuridicaUnicaESType, and an optional
' RegPrevioGGEEoREDEMEoCompetencia value gated by a Specified flag. Properties only store and
' return what they are given. Nothing checks lengths, formats or which combinations of members go
' together, so those rules fall to whoever fills the object. The Specified flag has to be set as
' well as the value, or the value is dropped on write.
Option Compare Text

Imports System.Xml.Serialization

Namespace FacturasRecibidas
    Namespace bizkaia

        ''' <summary>
        ''' Of the non-String members, only RegPrevioGGEEoREDEMEoCompetencia has a Specified
        ''' companion. TipoOperacion, ClaveDeclarado and EstadoMiembro are therefore written
        ''' whenever XmlSerializer sees a value for them, and are never suppressed by a flag.
        ''' </summary>
        <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
         System.SerializableAttribute(), _
         System.Diagnostics.DebuggerStepThroughAttribute(), _
         System.ComponentModel.DesignerCategoryAttribute("code"), _
         System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
        Public Class OperacionIntracomunitariaType

            ''' <summary>
            ''' No setter checks the value against the others. A TipoOperacion that the schema pairs
            ''' with particular ClaveDeclarado or EstadoMiembro values is accepted here in any
            ''' combination.
            ''' </summary>
            Private tipoOperacionField As OperacionIntracomunitariaTypeTipoOperacion

            Private claveDeclaradoField As OperacionIntracomunitariaTypeClaveDeclarado

            Private estadoMiembroField As CountryMiembroType

            ''' <summary>
            ''' This String and the five after it are written verbatim when they hold a value and
            ''' left out when they are Nothing. No trimming or length limits are applied in this
            ''' class.
            ''' </summary>
            Private plazoOperacionField As String

            Private descripcionBienesField As String

            Private direccionOperadorField As String

            Private facturasODocumentacionField As String

            Private refExternaField As String

            Private numRegistroAcuerdoFacturacionField As String

            ''' <summary>
            ''' This nested party is optional. Leaving it Nothing omits the EntidadSucedida element
            ''' entirely, with no placeholder.
            ''' </summary>
            Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

            ''' <summary>
            ''' The value is only sent when the companion flag below is True. Setting the property
            ''' alone leaves the flag untouched.
            ''' </summary>
            Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

            ''' <summary>
            ''' This is the backing field for RegPrevioGGEEoREDEMEoCompetenciaSpecified. It starts
            ''' False, so a freshly created object writes no RegPrevioGGEEoREDEMEoCompetencia
            ''' element.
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
            ''' XmlSerializer matches this flag with RegPrevioGGEEoREDEMEoCompetencia by name. Set
            ''' it True whenever that value should be sent. After deserializing, read it to tell a
            ''' missing element apart from one that holds the default value. XmlIgnore stops the
            ''' flag from becoming an element of its own.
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
End Namespace
