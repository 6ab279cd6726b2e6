' Holds the invoice fields shared by issued and received invoices for XML serialization in the
' SuministroInformacion namespace. The XmlInclude attributes let the serializer accept a
' FacturaExpedidaType or FacturaRecibidaType wherever a FacturaType is declared, marking which one
' it is with an xsi:type attribute. Each property only stores and returns its field, so no
' checking happens here. Optional elements paired with an XmlIgnore'd Specified flag are written
' only while that flag is True. Reference-typed members without a flag are written whenever they
' are not Nothing.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace OpIntracomunitarias.araba
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"),
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),
      System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>
    Partial Public Class FacturaType

        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' Written only while tipoRectificativaFieldSpecified is True, so filling in a corrective
        ''' invoice needs both the value and the flag.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Grouped invoices, serialized inside a FacturasAgrupadas wrapper as IDFacturaAgrupada
        ''' elements. A Nothing array omits the wrapper.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' Uses the same item type as facturasAgrupadasField. In the XML, only the wrapper and item
        ''' names, FacturasRectificadas and IDFacturaRectificada, tell the two lists apart.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Reference-typed and without a Specified flag, so it appears in the XML exactly when it
        ''' is not Nothing.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' Date kept as text and written verbatim; no date parsing or formatting happens in this
        ''' class.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' The main key has no Specified flag, unlike the two additional keys that follow, so only
        ''' the additional ones can be switched off through a flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Must be True for ClaveRegimenEspecialOTrascendenciaAdicional1 to be written. The
        ''' serializer sets it to True when it reads that element.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Same rule for the second additional key. It is independent of the first flag, so the
        ''' second key can be written while the first is not.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' Total amount as a String. The serializer copies the text as it is, so a value such as
        ''' 1210.00 reaches the XML unchanged, and nothing here checks that it is numeric.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Also text, with the same verbatim handling as the total amount.
        ''' </summary>
        Private baseImponibleACosteField As String

        Private descripcionOperacionField As String

        ''' <summary>
        ''' Free-text reference, left out of the XML when it is Nothing.
        ''' </summary>
        Private refExternaField As String

        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' Controls the element FacturaSimplificadaArticulos7.2_7.3, which is written only while
        ''' this flag is True.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' No Specified flag, so it is written whenever it is not Nothing.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Gates RegPrevioGGEEoREDEMEoCompetencia. The element is skipped while this is False, even
        ''' if a value was assigned.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        Private macrodatoField As MacrodatoType

        ''' <summary>
        ''' Gates Macrodato in the same way. It starts False on a new instance and becomes True only
        ''' when set or when the element is read.
        ''' </summary>
        Private macrodatoFieldSpecified As Boolean

        ''' <remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)>
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                ' Returns the stored array itself rather than a copy, so edits to its entries
                ' through this reference change the serialized output.
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)>
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                ' The XML name FacturaSimplificadaArticulos7.2_7.3 has dots that an identifier
                ' cannot hold, so the attribute carries the real name and the property uses a
                ' dot-free one.
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        ''' <remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        ''' <remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property

    End Class

End Namespace
