' Maps invoice content in the SuministroInformacion.xsd namespace. FacturaType holds the members
' shared by its subclasses, FacturaExpedidaType adds members for issued invoices, and
' FacturaExpedidaTypeTipoDesglose wraps a choice between two breakdown element types. XmlInclude
' on FacturaType lets a member typed as FacturaType hold either subclass, which is then written
' with xsi:type. Many optional members pair with a Boolean XxxSpecified property: XmlSerializer
' writes the value only when the flag is True and sets the flag when it reads the element, so code
' that fills a value must also set its flag. Amounts and dates are plain Strings, so all
' formatting is up to whoever fills them.
Option Compare Text
Option Strict On
Imports System
Imports System.ComponentModel
Imports System.Xml.Serialization


Namespace BienesInversion.bizkaia


	''' <summary>
	''' When a subclass is serialized, these base members come first, in the order declared here,
	''' and the subclass members follow. Reordering these properties changes the element order in
	''' the output.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd"),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType)),  _
	 System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))>  _
	Public Class FacturaType

		''' <summary>
		''' TipoFactura has no Specified flag, so its presence in the output is not gated the way
		''' TipoRectificativa's is.
		''' </summary>
		Private tipoFacturaField As ClaveTipoFacturaType

		Private tipoRectificativaField As ClaveTipoRectificativaType

		''' <summary>
		''' Default False. Even after TipoRectificativa is assigned, the element is left out of the
		''' XML until TipoRectificativaSpecified is set True.
		''' </summary>
		Private tipoRectificativaFieldSpecified As Boolean

		''' <summary>
		''' Both invoice-ID arrays start as Nothing, which omits their wrapper element. An assigned
		''' empty array writes an empty wrapper instead.
		''' </summary>
		Private facturasAgrupadasField() As IDFacturaARType

		Private facturasRectificadasField() As IDFacturaARType

		''' <summary>
		''' No Specified flag: the ImporteRectificacion element is left out only while this
		''' reference is Nothing.
		''' </summary>
		Private importeRectificacionField As DesgloseRectificacionType

		''' <summary>
		''' Held as a String, so the date is neither parsed nor validated here and is written
		''' exactly as assigned.
		''' </summary>
		Private fechaOperacionField As String

		Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

		''' <summary>
		''' Each additional key has its own flag, so as far as this class goes, Adicional2 can be
		''' written without Adicional1. The main key has no flag at all.
		''' </summary>
		Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

		Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

		Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

		Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

		Private numRegistroAcuerdoFacturacionField As String

		''' <summary>
		''' ImporteTotal and BaseImponibleACoste are Strings, so the decimal separator and digit
		''' count come from whoever fills them. A number formatted with a comma is written with the
		''' comma.
		''' </summary>
		Private importeTotalField As String

		Private baseImponibleACosteField As String

		Private descripcionOperacionField As String

		''' <summary>
		''' The same RefExterna name is also declared on LRBajaExpedidasType, a separate class with
		''' no link to this one.
		''' </summary>
		Private refExternaField As String

		Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

		Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

		''' <summary>
		''' No Specified flag: EntidadSucedida is omitted only while it is Nothing.
		''' </summary>
		Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

		Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

		Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

		Private macrodatoField As MacrodatoType

		Private macrodatoFieldSpecified As Boolean

        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

		''' <summary>
		''' XmlIgnore keeps the flag itself out of the XML. The serializer still finds it by name,
		''' which is the value property's name plus Specified, so renaming either half silently
		''' breaks the pairing.
		''' </summary>
		<XmlIgnore()>  _
        Public Property TipoRectificativaSpecified() As Boolean
			Get
                Return Me.tipoRectificativaFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
			End Set
		End Property

        ''' <summary>
        ''' Serialized as a FacturasAgrupadas wrapper holding IDFacturaAgrupada items. IsNullable
        ''' False means Nothing entries are skipped rather than written as xsi:nil items.
        ''' </summary>
        <XmlArrayItem("IDFacturaAgrupada", IsNullable:=False)>
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Same wrapper-and-item mapping as FacturasAgrupadas, with IDFacturaRectificada items.
        ''' Both arrays use IDFacturaARType as their element type.
        ''' </summary>
        <XmlArrayItem("IDFacturaRectificada", IsNullable:=False)>
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <summary>
        ''' Pairs with ClaveRegimenEspecialOTrascendenciaAdicional1 by name. Leave it False and the
        ''' first additional key is dropped from the output whatever value it holds.
        ''' </summary>
        <XmlIgnore()>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

		''' <summary>
		''' Pairs with ClaveRegimenEspecialOTrascendenciaAdicional2 in the same way, independently
		''' of the Adicional1 flag.
		''' </summary>
		<XmlIgnore()>  _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
			Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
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

        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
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

        ''' <summary>
        ''' The XML name FacturaSimplificadaArticulos7.2_7.3 contains dots, which a VB identifier
        ''' cannot, so XmlElement supplies the name and the property keeps the underscore form.
        ''' </summary>
        <XmlElement("FacturaSimplificadaArticulos7.2_7.3")>
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Gates FacturaSimplificadaArticulos72_73. Reading a document that contains the dotted
        ''' element sets this flag True.
        ''' </summary>
        <XmlIgnore()>
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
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
        ''' Gates RegPrevioGGEEoREDEMEoCompetencia and works like the other Specified flags: assign
        ''' the value, then set this True.
        ''' </summary>
        <XmlIgnore()>
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

		''' <summary>
		''' Last flag of the base class. It gates the Macrodato element, which is the final base
		''' element written before any subclass members.
		''' </summary>
		<XmlIgnore()>  _
        Public Property MacrodatoSpecified() As Boolean
			Get
                Return Me.macrodatoFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
			End Set
		End Property
	End Class

	''' <summary>
	''' Adds the members for issued invoices on top of FacturaType. Its XML starts with every
	''' FacturaType element and then continues with DatosInmueble onward, in declaration order.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
	Public Class FacturaExpedidaType
		Inherits FacturaType

		''' <summary>
		''' Written as a DatosInmueble wrapper of DetalleInmueble items. Nothing entries are
		''' skipped, and a Nothing array leaves the wrapper out.
		''' </summary>
		Private datosInmuebleField() As DatosInmuebleType

		''' <summary>
		''' Another amount held as text, so no numeric checks are made here.
		''' </summary>
		Private importeTransmisionInmueblesSujetoAIVAField As String

		Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

		''' <summary>
		''' EmitidaPorTercerosODestinatario and the gas-market member below share
		''' EmitidaPorTercerosType, but each has its own flag, so setting one flag leaves the other
		''' element out.
		''' </summary>
		Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

		Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

		''' <summary>
		''' Gates the long FacturacionDispAdicional member, and only this flag does so.
		''' </summary>
		Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

		Private variosDestinatariosField As VariosDestinatariosType

		''' <summary>
		''' VariosDestinatarios is written only while this is True.
		''' </summary>
		Private variosDestinatariosFieldSpecified As Boolean

		Private cuponField As CuponType

		''' <summary>
		''' Cupon is written only while this is True.
		''' </summary>
		Private cuponFieldSpecified As Boolean

		Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

		''' <summary>
		''' Gates the element whose XML name is FacturaSinIdentifDestinatarioAritculo6.1.d.
		''' </summary>
		Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

		Private contraparteField As PersonaFisicaJuridicaType

		Private tipoDesgloseField As FacturaExpedidaTypeTipoDesglose

        <XmlArrayItem("DetalleInmueble", IsNullable:=False)>
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

		<XmlIgnore()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
			Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
			End Set
		End Property

        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

		<XmlIgnore()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
			Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
			End Set
		End Property

        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

		<XmlIgnore()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
			Get
                Return Me.variosDestinatariosFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
			End Set
		End Property

        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

		<XmlIgnore()>  _
        Public Property CuponSpecified() As Boolean
			Get
                Return Me.cuponFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
			End Set
		End Property

        ''' <summary>
        ''' The dotted XML name FacturaSinIdentifDestinatarioAritculo6.1.d is supplied by
        ''' XmlElement, because the VB identifier cannot contain dots.
        ''' </summary>
        <XmlElement("FacturaSinIdentifDestinatarioAritculo6.1.d")>
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

		<XmlIgnore()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
			Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
			End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
			End Set
		End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' While this is Nothing, the TipoDesglose element is omitted. Once it is set, the Item
        ''' inside decides which child element appears.
        ''' </summary>
        Public Property TipoDesglose() As FacturaExpedidaTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaExpedidaTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property
	End Class

	''' <summary>
	''' Anonymous wrapper type whose only job is to hold the choice between the two breakdown
	''' elements.
	''' </summary>
	<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
	 System.SerializableAttribute(),  _
	 System.Diagnostics.DebuggerStepThroughAttribute(),  _
	 System.ComponentModel.DesignerCategoryAttribute("code"),  _
	 System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")>  _
	Public Class FacturaExpedidaTypeTipoDesglose

		''' <summary>
		''' Typed Object because it holds one of two unrelated types. With Option Strict On, reading
		''' it back needs an explicit type check and cast.
		''' </summary>
		Private itemField As Object

        ''' <summary>
        ''' XmlSerializer picks the element name from the runtime type: a TipoConDesgloseType is
        ''' written as DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura. On
        ''' reading, the element name decides which type is created. Any other type makes
        ''' serialization throw InvalidOperationException, and Nothing writes no child element.
        ''' </summary>
        <XmlElement("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>
        <XmlElement("DesgloseFactura", GetType(TipoSinDesgloseType))>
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
