' Defines the invoice body exchanged through XmlSerializer. FacturaType holds the fields shared by
' invoice records. FacturaRecibidaType extends it with DesgloseFactura, Contraparte,
' FechaRegContable and CuotaDeducible. When writing a FacturaRecibidaType, XmlSerializer emits the
' inherited elements first and the derived ones after them. Several optional fields travel with a
' companion Boolean ending in Specified. The serializer reads that flag to decide whether to write
' the element, and sets it when reading if the element was present. Amounts and dates are plain
' Strings written exactly as assigned, so their formatting is left to whoever fills them.
Imports System.Web.Services
Imports System.Xml.Serialization

Namespace FacturasRecibidas
	
    ''' <summary>
    ''' XmlInclude lets the serializer accept FacturaExpedidaType and FacturaRecibidaType wherever a
    ''' FacturaType is declared, marking the instance with xsi:type. Passing a subclass that is not
    ''' listed here makes serialization throw an InvalidOperationException.
    ''' </summary>
    <System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")>  _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
    <System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class FacturaType
        
        ''' <summary>
        ''' Unlike the flagged fields below, TipoFactura has no Specified companion, so no flag
        ''' gates whether its element is written.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        
        Private tipoRectificativaField As ClaveTipoRectificativaType
        
        ''' <summary>
        ''' Defaults to False, so an assigned TipoRectificativa is left out of the XML until this is
        ''' set to True. Setting TipoRectificativa alone produces no TipoRectificativa element at
        ''' all.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Both invoice arrays share the IDFacturaARType item type. Only the item element names set
        ''' on their properties tell them apart in the XML.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        
        Private facturasRectificadasField() As IDFacturaARType
        
        Private importeRectificacionField As DesgloseRectificacionType
        
        ''' <summary>
        ''' Kept as a String, so the serializer emits exactly the text assigned, with no date
        ''' parsing, formatting or range check here.
        ''' </summary>
        Private fechaOperacionField As String
        
        ''' <summary>
        ''' The main key has no Specified companion. Only the two additional keys below are gated by
        ''' flags.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Must be set to True together with ClaveRegimenEspecialOTrascendenciaAdicional1 or that
        ''' value stays out of the output. After reading, True means the element was present.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        
        ''' <summary>
        ''' Same rule as the first additional key: without this flag set to True,
        ''' ClaveRegimenEspecialOTrascendenciaAdicional2 is never written.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        
        Private numRegistroAcuerdoFacturacionField As String
        
        ''' <summary>
        ''' Amounts are Strings written verbatim, so the digits and decimal separator are whatever
        ''' the caller supplied. For example, "1210,00" goes out as "1210,00", unchanged.
        ''' </summary>
        Private importeTotalField As String
        
        ''' <summary>
        ''' Like ImporteTotal, this amount is carried as text with no numeric conversion.
        ''' </summary>
        Private baseImponibleACosteField As String
        
        Private descripcionOperacionField As String
        
        Private refExternaField As String
        
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType
        
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean
        
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType
        
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType
        
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean
        
        Private macrodatoField As MacrodatoType
        
        Private macrodatoFieldSpecified As Boolean
        
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set
                Me.tipoFacturaField = value
            End Set
        End Property
        
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set
                Me.tipoRectificativaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. The serializer pairs it with
        ''' TipoRectificativa purely through the Specified name suffix, so renaming either property
        ''' breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property
        
        ''' <summary>
        ''' Serialized as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per item. A
        ''' Nothing array leaves the wrapper out, and IsNullable False means Nothing entries are not
        ''' written as nil elements.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=false)>  _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set
                Me.facturasAgrupadasField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Same wrapper-and-items layout as FacturasAgrupadas, but each item is written as
        ''' IDFacturaRectificada.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=false)>  _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set
                Me.facturasRectificadasField = value
            End Set
        End Property
        
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set
                Me.importeRectificacionField = value
            End Set
        End Property
        
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set
                Me.fechaOperacionField = value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property
        
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property
        
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property
        
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set
                Me.importeTotalField = value
            End Set
        End Property
        
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set
                Me.baseImponibleACosteField = value
            End Set
        End Property
        
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set
                Me.descripcionOperacionField = value
            End Set
        End Property
        
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set
                Me.refExternaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot, so the attribute
        ''' supplies it. Renaming the property does not change the element name.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")>  _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property
        
        ''' <summary>
        ''' Gates FacturaSimplificadaArticulos72_73 the same way: False, the default, keeps that
        ''' element out even when a value was assigned.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property
        
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set
                Me.entidadSucedidaField = value
            End Set
        End Property
        
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether RegPrevioGGEEoREDEMEoCompetencia is written. It is set to True on
        ''' reading only if that element was present.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property
        
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set
                Me.macrodatoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Controls whether Macrodato is written. It is the last flag in the base class and follows
        ''' the same Specified naming rule as the others.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Inherits every FacturaType element and adds its own four. The serializer always writes the
    ''' base-class elements before these, so these four always come after the shared ones.
    ''' </summary>
    <System.SerializableAttribute(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd"),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Diagnostics.DebuggerStepThroughAttribute()>  _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Uses PersonaFisicaJuridicaType, the same type the response records in this namespace use
        ''' for their counterparty.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' A String written as given, like FechaOperacion in the base class.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' An amount held as text, so the caller's formatting reaches the XML unchanged.
        ''' </summary>
        Private cuotaDeducibleField As String

        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class
End Namespace
