Option Compare Text
Option Strict Off
Option Explicit On

Namespace InmueblesAdicionales.araba

    ''' <summary>
    ''' Filter for a query over received invoices. The serializer treats every member as optional:
    ''' null references are left out of the XML, and the two members paired with a Specified flag
    ''' are left out unless that flag is True. The XmlType attribute sets only the namespace, so the
    ''' XML type name is the class name as spelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed IDFacturaConsulta1Type, while LRFiltroEmitidasType uses IDFacturaConsulta2Type for
        ''' its IDFactura, so an identifier object cannot be moved from one filter to the other
        ''' without conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' Same type as fechaCuadreField. The serializer still writes each one as its own element,
        ''' named after its property: FechaPresentacion and FechaCuadre.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Written only when facturaModificadaFieldSpecified is True. Assigning a value here does
        ''' not switch that flag on.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Starts as False, the Boolean default. If it stays False, FacturaModificada is missing
        ''' from the output whatever value it holds. After deserialization it shows whether the
        ''' element was present, which separates an absent element from one that carried the type's
        ''' default value.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Paired with estadoCuadreFieldSpecified in the same way as the FacturaModificada pair.
        ''' Both flags have to be set independently.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' Typed as an invoice-identifier object, IDFacturaRecibidaNombreBCType. In
        ''' RespuestaConsultaPagosType a member with the same name is a Double. The identifier type
        ''' matches LRBajaRecibidasType.IDFactura and RespuestaConsultaFacturaPagosType.IDFactura,
        ''' so a value taken from one of those can be assigned here directly.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Stores the value without checking it. A null here leaves the IDFactura element out of
        ''' the serialized filter.
        ''' </summary>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' The serializer names the element after this property, so renaming the property changes
        ''' the XML element name unless an XmlElement attribute is added.
        ''' </summary>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns the stored value even while FacturaModificadaSpecified is False.
        ''' Reading it gives no hint of whether it will be serialized.
        ''' </summary>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML. XmlSerializer still pairs it with
        ''' FacturaModificada by its name, member name plus "Specified", so renaming either property
        ''' silently breaks the pairing.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Serialized only while EstadoCuadreSpecified is True. For example, with the flag at
        ''' False, any value set here produces no EstadoCuadre element.
        ''' </summary>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Hidden from the XML by XmlIgnore and matched to EstadoCuadre by name. Set it to True
        ''' together with EstadoCuadre whenever the filter should include that element.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Null by default, so a first query leaves the element out. To send this member, assign an
        ''' IDFacturaRecibidaNombreBCType object.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Filter for a query over issued invoices. It has the same members as LRFiltroRecibidasType,
    ''' plus Contraparte, but uses different identifier types for IDFactura and ClavePaginacion. The
    ''' two filter classes share no members through inheritance, so each one must be filled on its
    ''' own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed IDFacturaConsulta2Type, the counterpart of the IDFacturaConsulta1Type used by the
        ''' received-invoice filter.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Uses ContraparteConsultaType, whereas the register record classes below use
        ''' PersonaFisicaJuridicaType for their Contraparte, so the two cannot be assigned to each
        ''' other.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        Private fechaCuadreField As RangoFechaPresentacionType

        ''' <summary>
        ''' Emitted only when facturaModificadaFieldSpecified is True, exactly as in
        ''' LRFiltroRecibidasType.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' False until the caller sets it. Deserialization sets it to True when the
        ''' FacturaModificada element was present.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Like facturaModificadaField, it has a matching Specified flag that decides whether it
        ''' reaches the XML.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' IDFacturaExpedidaBCType is also the type of LRBajaExpedidasType.IDFactura,
        ''' RespuestaConsultaInmueblesType.IDFactura and
        ''' RespuestaConsultaFacturaCobrosType.IDFactura, so an identifier read from those responses
        ''' can be assigned here without conversion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A null Contraparte leaves the element out entirely. No empty element is written in its
        ''' place.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Excluded from the XML by XmlIgnore. The serializer reads it only to decide whether
        ''' FacturaModificada is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Must be set to True for EstadoCuadre to appear in the filter.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record that pairs an IDFacturaComunitariaType identifier with a free-text RefExterna. The
    ''' same identifier type is used by LROperacionIntracomunitariaType, LRBajaBienesInversionType
    ''' and LRBienesInversionType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' The string is written as given, with no trimming or length check. A null leaves the
        ''' RefExterna element out.
        ''' </summary>
        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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
    End Class

    ''' <summary>
    ''' Record that carries an IDFacturaComunitariaType identifier, the counterparty, and an
    ''' OperacionIntracomunitariaType detail object. Its IDFactura type matches
    ''' LRBajaOperacionIntracomunitariaType, so an identifier built for one can be reused in the
    ''' other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' PersonaFisicaJuridicaType is also the Contraparte type in the insurance, cash-collection
        ''' and travel-agency records below.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Holds a single OperacionIntracomunitariaType object, not an array, so one record
        ''' serializes one OperacionIntracomunitaria element at most.
        ''' </summary>
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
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

        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(ByVal value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record with only Contraparte and ClaveOperacion. These are the same first two members, with
    ''' the same types, as LROperacionesSegurosType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Typed ClaveOperacionType. A null here drops the ClaveOperacion element from the record.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record that adds ImporteTotal and EntidadSucedida to the Contraparte and ClaveOperacion
    ''' pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Kept as a String, so the serializer writes the text exactly as given and applies no
        ''' numeric formatting or culture rules. For example, "1234.50" goes out as 1234.50, while
        ''' "1.234,50" goes out unchanged. Formatting is up to the caller.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Same type as CabeceraConsultaSii.Titular, so one PersonaFisicaJuridicaUnicaESType value
        ''' fits either place.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(ByVal value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' The setter stores any string, including non-numeric text. Nothing here checks that the
        ''' value is an amount.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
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
    End Class

    ''' <summary>
    ''' Record that carries only a Contraparte. LRBajaAgenciasViajesType has the same shape but is a
    ''' separate type, so the serializer tells the two apart by class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' The only data member of this record. When it is null, the serialized record holds just
        ''' what RegistroSii contributes.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record with Contraparte, a text ImporteTotal and EntidadSucedida. These are the same
    ''' members, in the same order, as LRAgenciasViajesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRCobrosMetalicoType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Text amount written verbatim, as in LROperacionesSegurosType.ImporteTotal.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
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

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Carries only a Contraparte, like LRBajaCobrosMetalicoType, but keeps its own XML type name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Has the same three members as LRCobrosMetalicoType but is its own type, so a value must be
    ''' copied member by member to convert between them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' A String amount. A null leaves the ImporteTotal element out rather than writing zero.
        ''' </summary>
        Private importeTotalField As String

        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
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

        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record that identifies its target by an IDFacturaComunitariaType, a free-text
    ''' IdentificacionBien and a RefExterna. It holds only identifiers, with no BienDeInversionType
    ''' detail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Plain text that is written unchanged. A null omits the IdentificacionBien element.
        ''' </summary>
        Private identificacionBienField As String

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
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
    End Class

    ''' <summary>
    ''' Record that pairs an IDFacturaComunitariaType with a BienDeInversionType detail.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaComunitariaType

        ''' <summary>
        ''' Holds a single BienDeInversionType object, not an array, despite the plural property
        ''' name BienesInversion. One record therefore carries one BienesInversion element at most.
        ''' </summary>
        Private bienesInversionField As BienDeInversionType

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(ByVal value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record that identifies a received invoice by an IDFacturaRecibidaNombreBCType and adds a
    ''' RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Uses the NombreBC variant of the received-invoice identifier, not the
        ''' IDFacturaRecibidaType used by LRFacturasRecibidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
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
    End Class

    ''' <summary>
    ''' Record that pairs an IDFacturaRecibidaType identifier with the full FacturaRecibidaType
    ''' content.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed IDFacturaRecibidaType, not the IDFacturaRecibidaNombreBCType used by
        ''' LRBajaRecibidasType, so identifiers of one cannot be assigned to the other without
        ''' conversion.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        Private facturaRecibidaField As FacturaRecibidaType

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(ByVal value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Record that identifies an issued invoice by an IDFacturaExpedidaBCType and adds a
    ''' RefExterna.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRBajaExpedidasType
        Inherits RegistroSii

        Private iDFacturaField As IDFacturaExpedidaBCType

        Private refExternaField As String

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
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
    End Class

    ''' <summary>
    ''' The XML type name comes from the class name exactly as spelled, lowercase "f" included,
    ''' because the XmlType attribute sets only the namespace. VB code that refers to this class
    ''' ignores case, but the XML name does not.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroLR.xsd")> _
    Public Class LRfacturasEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Typed IDFacturaExpedidaType, not the BC variant used by LRBajaExpedidasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaType

        Private facturaExpedidaField As FacturaExpedidaType

        Public Property IDFactura() As IDFacturaExpedidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FacturaExpedida() As FacturaExpedidaType
            Get
                Return Me.facturaExpedidaField
            End Get
            Set(ByVal value As FacturaExpedidaType)
                Me.facturaExpedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Header object for queries. It does not derive from RegistroSii, and its XmlType attribute
    ''' places it in a different namespace from the record classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")> _
    Public Class CabeceraConsultaSii

        ''' <summary>
        ''' VersionSiiType value. A null leaves the IDVersionSii element out of the header.
        ''' </summary>
        Private iDVersionSiiField As VersionSiiType

        ''' <summary>
        ''' The same PersonaFisicaJuridicaUnicaESType used for EntidadSucedida in the record
        ''' classes.
        ''' </summary>
        Private titularField As PersonaFisicaJuridicaUnicaESType

        Public Property IDVersionSii() As VersionSiiType
            Get
                Return Me.iDVersionSiiField
            End Get
            Set(ByVal value As VersionSiiType)
                Me.iDVersionSiiField = value
            End Set
        End Property

        Public Property Titular() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.titularField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.titularField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Base class of the responses. It holds only the Cabecera header. The XmlInclude list tells
    ''' XmlSerializer which derived types to expect, so a member or root typed ConsultaInformacion
    ''' can be written with an xsi:type and read back as the right subclass. A new subclass must be
    ''' added to this list, or serializing it through a ConsultaInformacion reference fails.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaEmitidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(LRConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaPagosType)), _
     System.Xml.Serialization.XmlInclude(GetType(ConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasEmitidasType)), System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasRecibidasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRBienesInversionType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRDetOperIntracomunitariasType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRCobrosMetalicoType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRAgenciasViajesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLROperacionesSegurosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaLRFacturasType)), System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaFacturaCobrosType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType)), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesType)), System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType))> _
    Public Class ConsultaInformacion

        ''' <summary>
        ''' Every subclass inherits this header. In the serialized form, base-class members come
        ''' before the subclass's own members.
        ''' </summary>
        Private cabeceraField As CabeceraConsultaSii

        Public Property Cabecera() As CabeceraConsultaSii
            Get
                Return Me.cabeceraField
            End Get
            Set(ByVal value As CabeceraConsultaSii)
                Me.cabeceraField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response carrying an invoice identifier, an IndicadorPaginacionType and a
    ''' ResultadoConsultaType. Its own XmlInclude names RespuestaConsultaPagosType, which lets a
    ''' reference typed as this class be written as that subclass.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaPagosType))> _
    Public Class RespuestaConsultaFacturaPagosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same identifier type as LRFiltroRecibidasType.ClavePaginacion and
        ''' LRBajaRecibidasType.IDFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' Stored as given. Nothing here reads this indicator to decide whether another query is
        ''' needed; that is left to the caller.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Null unless the XML held a ResultadoConsulta element or the caller set one.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Adds to RespuestaConsultaFacturaPagosType a repeated list of payment records and a numeric
    ''' ClavePaginacion with its Specified flag.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaPagosType
        Inherits RespuestaConsultaFacturaPagosType

        ''' <summary>
        ''' A null array and an empty array both serialize to no RegistroRespuestaConsultaPagos
        ''' elements. On reading, no matching elements leave the array unfilled, so check for
        ''' Nothing before looping.
        ''' </summary>
        Private registroRespuestaConsultaPagosField() As RegistroRespuestaConsultaPagosType

        ''' <summary>
        ''' A Double, unlike the invoice-identifier objects named ClavePaginacion in the filter
        ''' classes. XmlSerializer writes it in invariant form, so 12345 goes out as 12345 in every
        ''' culture.
        ''' </summary>
        Private clavePaginacionField As Double

        ''' <summary>
        ''' False by default. In that case ClavePaginacion is not written even when it is nonzero,
        ''' and after reading it tells whether the element was present.
        ''' </summary>
        Private clavePaginacionFieldSpecified As Boolean

        ''' <summary>
        ''' XmlElement makes each array item a separate RegistroRespuestaConsultaPagos element
        ''' directly under the parent, with no wrapping element. Three items become three sibling
        ''' elements.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaPagos")> _
        Public Property RegistroRespuestaConsultaPagos() As RegistroRespuestaConsultaPagosType()
            Get
                Return Me.registroRespuestaConsultaPagosField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaPagosType())
                Me.registroRespuestaConsultaPagosField = value
            End Set
        End Property

        ''' <summary>
        ''' The getter returns 0 when the element was absent. Check ClavePaginacionSpecified to tell
        ''' an absent key from a real zero.
        ''' </summary>
        Public Property ClavePaginacion() As Double
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As Double)
                Me.clavePaginacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Paired with ClavePaginacion by name and hidden from the XML. Set it to True when sending
        ''' a key.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClavePaginacionSpecified() As Boolean
            Get
                Return Me.clavePaginacionFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.clavePaginacionFieldSpecified = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response carrying an IDFacturaExpedidaBCType and a ResultadoConsultaType. Through
    ''' XmlInclude, a reference typed as this class can be serialized as
    ''' RespuestaConsultaInmueblesAdicionalesType.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaInmueblesAdicionalesType))> _
    Public Class RespuestaConsultaInmueblesType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' Same identifier type as the issued-invoice filter's ClavePaginacion and
        ''' LRBajaExpedidasType.IDFactura.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Declared again here rather than inherited, because this class derives directly from
        ''' ConsultaInformacion and not from the payment or collection responses.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Extends RespuestaConsultaInmueblesType with a repeated list of additional-property records.
    ''' It inherits IDFactura, ResultadoConsulta and the Cabecera header.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RespuestaConsultaInmueblesAdicionalesType
        Inherits RespuestaConsultaInmueblesType

        ''' <summary>
        ''' A null array writes no records. On reading, the array holds one item for each matching
        ''' element, in document order.
        ''' </summary>
        Private registroRespuestaConsultaInmueblesAdicionalesField() As RegistroRespuestaConsultaInmueblesAdicionalesType

        ''' <summary>
        ''' Each item is written as its own RegistroRespuestaConsultaInmueblesAdicionales element,
        ''' with no enclosing list element.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("RegistroRespuestaConsultaInmueblesAdicionales")> _
        Public Property RegistroRespuestaConsultaInmueblesAdicionales() As RegistroRespuestaConsultaInmueblesAdicionalesType()
            Get
                Return Me.registroRespuestaConsultaInmueblesAdicionalesField
            End Get
            Set(ByVal value As RegistroRespuestaConsultaInmueblesAdicionalesType())
                Me.registroRespuestaConsultaInmueblesAdicionalesField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Response that mirrors RespuestaConsultaFacturaPagosType but uses the issued-invoice
    ''' identifier IDFacturaExpedidaBCType. Its XmlInclude names RespuestaConsultaCobrosType as the
    ''' subclass to expect.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd"), _
     System.Xml.Serialization.XmlInclude(GetType(RespuestaConsultaCobrosType))> _
    Public Class RespuestaConsultaFacturaCobrosType
        Inherits ConsultaInformacion

        ''' <summary>
        ''' IDFacturaExpedidaBCType, where the payment response uses IDFacturaRecibidaNombreBCType.
        ''' The two responses cannot share an identifier object.
        ''' </summary>
        Private iDFacturaField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Stored without interpretation. Acting on it is up to the caller.
        ''' </summary>
        Private indicadorPaginacionField As IndicadorPaginacionType

        ''' <summary>
        ''' Same ResultadoConsultaType as the other responses, so code that handles a result can
        ''' accept it from any of them.
        ''' </summary>
        Private resultadoConsultaField As ResultadoConsultaType

        Public Property IDFactura() As IDFacturaExpedidaBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property IndicadorPaginacion() As IndicadorPaginacionType
            Get
                Return Me.indicadorPaginacionField
            End Get
            Set(ByVal value As IndicadorPaginacionType)
                Me.indicadorPaginacionField = value
            End Set
        End Property

        Public Property ResultadoConsulta() As ResultadoConsultaType
            Get
                Return Me.resultadoConsultaField
            End Get
            Set(ByVal value As ResultadoConsultaType)
                Me.resultadoConsultaField = value
            End Set
        End Property
    End Class

End Namespace
