' Maps the tax agency's SII filter, registration and cancellation records onto XmlSerializer
' classes: two query filters for received and issued invoices, record classes built on
' RegistroSii, and the shared invoice body FacturaType with its received-invoice subclass. Each
' property only reads or writes one private backing field, with no checks or conversion, so every
' amount and date travels as a string the caller has already formatted. On write, the serializer
' puts each member in the namespace named by its class's XmlType attribute and leaves out members
' that are Nothing. It also checks each XxxSpecified flag before writing the member paired with
' it, and sets that flag to True when the member is read back. Option Compare Text makes any
' string comparison written with = in this file case-insensitive.
Option Compare Text

Imports System.Xml
Imports System.Xml.Serialization

Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria

Namespace OpTrascendenciaTributaria
    ''' <summary>
    ''' Formato que tendrán las consultas de facturas recibidas en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' No field is initialised, so a new filter holds Nothing in every reference member and
        ''' False in both Specified flags, and the serializer writes only the members a caller has
        ''' filled in.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        Private fechaPresentacionField As RangoFechaPresentacionType
        Private fechaCuadreField As RangoFechaPresentacionType
        Private facturaModificadaField As FacturaModificadaType
        ''' <summary>
        ''' Paired with facturaModificadaField by the XxxSpecified convention: the element is
        ''' written only while this is True, and reading XML that contains it sets this to True, so
        ''' it is the only way to tell an absent value from a default one.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        Private estadoCuadreField As EstadoCuadreType
        Private estadoCuadreFieldSpecified As Boolean
        ''' <summary>
        ''' Typed with IDFacturaRecibidaNombreBCType, the same type LRBajaRecibidasType uses for its
        ''' IDFactura, while the issued-invoice filter uses IDFacturaExpedidaBCType here, so a value
        ''' built for one filter cannot be assigned to the other.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        ''' <summary>
        ''' XmlSerializer needs a public parameterless constructor to rebuild the object when
        ''' reading; this one only runs the RegistroSii constructor, so whatever that base sets up
        ''' exists before the serializer assigns members.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        ''' <summary>
        ''' No XmlElement attribute overrides name or namespace, so the element is written as
        ''' IDFactura in the namespace from this class's XmlType attribute; RegistroSii members are
        ''' written before the members declared here.
        ''' </summary>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaConsulta1Type)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        ''' <summary>
        ''' FechaPresentacion and FechaCuadre share RangoFechaPresentacionType but have separate
        ''' fields; assigning one instance to both writes the same range twice, and a later change
        ''' to that instance shows in both elements.
        ''' </summary>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' XmlIgnore keeps the flag itself out of the XML, but the serializer still reads it by
        ''' name; setting FacturaModificada without also setting this to True means the value is
        ''' dropped on write with no error.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Same pairing as FacturaModificadaSpecified: EstadoCuadre is written only while this flag
        ''' is True, whatever value EstadoCuadre holds.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Has no Specified flag, so the element appears exactly when this reference is not
        ''' Nothing; a filter that leaves it Nothing writes no ClavePaginacion element at all.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las consultas de facturas expedidas en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Same layout as LRFiltroRecibidasType, but with IDFacturaConsulta2Type for the
        ''' identifier, an extra Contraparte member and an issued-invoice ClavePaginacion; the two
        ''' filters share nothing except RegistroSii, so each must be filled on its own.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type
        ''' <summary>
        ''' ContraparteConsultaType is a different type from the PersonaFisicaJuridicaType used by
        ''' the record classes below, so a counterparty built for a record cannot be assigned here
        ''' as it is.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        Private fechaPresentacionField As RangoFechaPresentacionType
        Private fechaCuadreField As RangoFechaPresentacionType
        Private facturaModificadaField As FacturaModificadaType
        ''' <summary>
        ''' Both flags start False; FacturaModificada and EstadoCuadre stay out of the
        ''' issued-invoice filter until the caller sets the matching flag to True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        Private estadoCuadreField As EstadoCuadreType
        Private estadoCuadreFieldSpecified As Boolean
        Private clavePaginacionField As IDFacturaExpedidaBCType

        ''' <summary>
        ''' Runs only the RegistroSii constructor and gives the serializer the public parameterless
        ''' constructor it needs to rebuild the filter from XML.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaConsulta2Type)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' No Order argument is given on any member, so the written element sequence follows the
        ''' order in which the serializer reflects properties; moving this declaration can change
        ''' where Contraparte appears in the XML.
        ''' </summary>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As ContraparteConsultaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = value
            End Set
        End Property

        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(value As RangoFechaPresentacionType)
                Me.fechaCuadreField = value
            End Set
        End Property

        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(value As FacturaModificadaType)
                Me.facturaModificadaField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element but read by name; FacturaModificada is written only while this
        ''' returns True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property

        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(value As EstadoCuadreType)
                Me.estadoCuadreField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element but read by name; EstadoCuadre is written only while this returns
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(value As Boolean)
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Typed IDFacturaExpedidaBCType, so ClavePaginacion here and in the received-invoice
        ''' filter take different identifier types.
        ''' </summary>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Contienen los datos de identificación de una factura
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class IDFacturaConsulta2Type

        ''' <summary>
        ''' Both values are strings written exactly as given, with no parsing or trimming, so
        ''' FechaExpedicionFacturaEmisor must already be in the text form the schema expects.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        Private fechaExpedicionFacturaEmisorField As String

        ''' <summary>
        ''' This type has no base class other than Object, so MyBase.new is Object's constructor and
        ''' a new instance starts with both strings Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        ''' <summary>
        ''' The elements of this type go in the namespace from its own XmlType attribute, which
        ''' differs from the one on LRFiltroEmitidasType, so IDFactura in the filter and the
        ''' children inside it carry different namespaces.
        ''' </summary>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las bajas de operaciones intracomunitarias en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaOperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' Identifies the operation by an IDFacturaComunitariaType plus an optional RefExterna;
        ''' LROperacionIntracomunitariaType uses the same identifier type, so one instance can be
        ''' put in both records, and both then see any change made to it.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        Private refExternaField As String

        ''' <summary>
        ''' Only runs the RegistroSii constructor; the serializer needs this public parameterless
        ''' form when reading.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain string with no length or content checks here; Nothing leaves the RefExterna
        ''' element out of the output.
        ''' </summary>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrá las  operaciones intracomunitarias en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LROperacionIntracomunitariaType
        Inherits RegistroSii

        ''' <summary>
        ''' The counterparty and the operation detail sit beside the invoice identifier; none of the
        ''' three has a Specified flag, so each is written whenever it is not Nothing.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        Private contraparteField As PersonaFisicaJuridicaType
        Private operacionIntracomunitariaField As OperacionIntracomunitariaType

        ''' <summary>
        ''' Runs only the RegistroSii constructor, leaving all three members Nothing until assigned.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds one OperacionIntracomunitariaType by reference; the setter stores the caller's
        ''' object, so later changes to it are reflected when the record is serialized.
        ''' </summary>
        Public Property OperacionIntracomunitaria() As OperacionIntracomunitariaType
            Get
                Return Me.operacionIntracomunitariaField
            End Get
            Set(value As OperacionIntracomunitariaType)
                Me.operacionIntracomunitariaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las bajas de operación de seguros en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaRegistroLROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' The cancellation record carries no invoice identifier; it is made up of the counterparty
        ''' and ClaveOperacion, the same two members that open LROperacionesSegurosType.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        Private claveOperacionField As ClaveOperacionType

        ''' <summary>
        ''' Runs only the RegistroSii constructor, so both members start at their defaults.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' ClaveOperacionType has no Specified companion, so nothing in this class suppresses it;
        ''' whether the element appears depends only on the value held.
        ''' </summary>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las operaciones de seguros en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LROperacionesSegurosType
        Inherits RegistroSii

        ''' <summary>
        ''' Adds ImporteTotal and EntidadSucedida to the counterparty and ClaveOperacion pair used
        ''' by the cancellation record above.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        Private claveOperacionField As ClaveOperacionType
        Private importeTotalField As String
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Runs only the RegistroSii constructor; all four members start Nothing or default.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set(value As ClaveOperacionType)
                Me.claveOperacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Stored and written as text, so an amount such as "1234.50" goes out exactly as supplied;
        ''' decimal separator, rounding and sign are left entirely to the caller.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Typed PersonaFisicaJuridicaUnicaESType, distinct from Contraparte's
        ''' PersonaFisicaJuridicaType, so an object built for one of these members cannot be
        ''' assigned to the other as it is.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las bajas de cobros en metálico por parte de las Administraciones Públicas en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaCobrosMetalicoType
        Inherits RegistroSii

        ''' <summary>
        ''' Besides whatever RegistroSii contributes, the counterparty is the only member this
        ''' cancellation record adds.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        Public Sub New()
            ' Runs only the RegistroSii constructor; Contraparte stays Nothing, and is left out of
            ' the XML, until set.
            MyBase.new()
        End Sub

        ''' <summary>
        ''' Written whenever not Nothing, since no Specified flag is paired with it.
        ''' </summary>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las bajas de agencias de viaje en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Same members as LRBajaCobrosMetalicoType, but a separate XML type, so the serializer
        ''' will not accept one class where the other is declared.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' Runs only the RegistroSii constructor; the counterparty starts Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrá las operaciones realizadas por agencias de viaje en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRAgenciasViajesType
        Inherits RegistroSii

        ''' <summary>
        ''' Same members as LROperacionesSegurosType except ClaveOperacion, so this record has no
        ''' operation key of its own.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        Private importeTotalField As String
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' Runs only the RegistroSii constructor, leaving all three members Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        ''' <summary>
        ''' Kept as a string and written verbatim; formatting the amount is the caller's task, as in
        ''' the insurance record.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same PersonaFisicaJuridicaUnicaESType as the insurance record, so a
        ''' successor-entity object built for one fits the other.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las Bajas de bienes de inversion
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Cancellation is described by the community invoice identifier plus the
        ''' IdentificacionBien string and an optional RefExterna.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        Private identificacionBienField As String
        Private refExternaField As String

        ''' <summary>
        ''' Runs only the RegistroSii constructor; all three members start Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' A plain string with no checks here; Nothing omits the element.
        ''' </summary>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrá los Bienes de inversión en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBienesInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' Pairs the invoice identifier with one BienDeInversionType; there is no RefExterna on
        ''' this registration record, unlike its cancellation counterpart.
        ''' </summary>
        Private iDFacturaField As IDFacturaComunitariaType
        Private bienesInversionField As BienDeInversionType

        ''' <summary>
        ''' Runs only the RegistroSii constructor; both members start Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaComunitariaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaComunitariaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Holds a single BienDeInversionType, not an array, so one record carries exactly one
        ''' element of that type despite the plural property name.
        ''' </summary>
        Public Property BienesInversion() As BienDeInversionType
            Get
                Return Me.bienesInversionField
            End Get
            Set(value As BienDeInversionType)
                Me.bienesInversionField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrán las bajas de facturas recibidas por el agente por cuenta ajena en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRBajaRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' The identifier is IDFacturaRecibidaNombreBCType, the type used by ClavePaginacion in the
        ''' received-invoice filter, whereas LRFacturasRecibidasType uses IDFacturaRecibidaType.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaNombreBCType
        Private refExternaField As String

        ''' <summary>
        ''' Runs only the RegistroSii constructor; both members start Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaNombreBCType)
                Me.iDFacturaField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Facturas recibidas por el agente por cuenta ajena
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroLR.xsd")> _
    Public Class LRFacturasRecibidasType
        Inherits RegistroSii

        ''' <summary>
        ''' Combines an IDFacturaRecibidaType identifier with the full received-invoice body.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType
        Private facturaRecibidaField As FacturaRecibidaType

        ''' <summary>
        ''' Runs only the RegistroSii constructor; identifier and body start Nothing.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Declared as FacturaRecibidaType, so under a single FacturaRecibida element the
        ''' serializer writes the inherited FacturaType members first, then the four members
        ''' FacturaRecibidaType adds.
        ''' </summary>
        Public Property FacturaRecibida() As FacturaRecibidaType
            Get
                Return Me.facturaRecibidaField
            End Get
            Set(value As FacturaRecibidaType)
                Me.facturaRecibidaField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Formato que tendrá las facturas recibidas en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    Public Class FacturaRecibidaType
        Inherits FacturaType

        ''' <summary>
        ''' All four added members are references with no Specified flag, so each is written after
        ''' the FacturaType members only when it is not Nothing.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        Private contraparteField As PersonaFisicaJuridicaType
        ''' <summary>
        ''' FechaRegContable and CuotaDeducible are strings written exactly as given, with no date
        ''' or number formatting here.
        ''' </summary>
        Private fechaRegContableField As String
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' Chains to FacturaType's constructor, which itself reaches only Object's, so every field
        ''' of both classes starts at its default.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        ''' <summary>
        ''' The DesgloseFacturaRecibidasType is stored by reference; changing the object after
        ''' assigning it changes what gets serialized.
        ''' </summary>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property
    End Class

    ''' <summary>
    ''' Datos comunes de las facturas expedidas o recibidas en la AT
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")> _
    <Serializable()> _
    <System.Diagnostics.DebuggerStepThroughAttribute()> _
    <System.ComponentModel.DesignerCategoryAttribute("code")> _
    <XmlType(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/fact/ws/SuministroInformacion.xsd")> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRecibidaType))> _
    <System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaExpedidaType))> _
    Public Class FacturaType

        ''' <summary>
        ''' All six Specified flags in this class start False, so a new instance writes none of
        ''' TipoRectificativa, the two additional keys, FacturaSimplificadaArticulos72_73,
        ''' RegPrevioGGEEoREDEMEoCompetencia or Macrodato until the matching flag is set.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType
        Private tipoRectificativaField As ClaveTipoRectificativaType
        Private tipoRectificativaFieldSpecified As Boolean
        ''' <summary>
        ''' The array setters store the caller's array reference, not a copy, so editing that array
        ''' after assignment changes the serialized output.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType
        Private facturasRectificadasField() As IDFacturaARType
        Private importeRectificacionField As DesgloseRectificacionType
        Private fechaOperacionField As String
        ''' <summary>
        ''' The main key has no Specified flag, while the two additional keys of the same type do,
        ''' so only the additional keys can be suppressed by flag.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean
        Private numRegistroAcuerdoFacturacionField As String
        Private importeTotalField As String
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

        ''' <summary>
        ''' Object is the only base, so this constructor does nothing besides leaving every field at
        ''' its default.
        ''' </summary>
        Public Sub New()
            MyBase.new()
        End Sub

        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while TipoRectificativaSpecified is True; setting this property alone does
        ''' not put it in the XML.
        ''' </summary>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element but read by name to decide whether TipoRectificativa is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada child per entry;
        ''' IsNullable False skips Nothing entries, so an array of three with a Nothing in the
        ''' middle yields two children, and a Nothing array omits the wrapper.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                Return Me.facturasAgrupadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        ''' <summary>
        ''' Uses the same IDFacturaARType as FacturasAgrupadas but names each item
        ''' IDFacturaRectificada; an identifier placed in the wrong array is written under the wrong
        ''' name with no error.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                Return Me.facturasRectificadasField
            End Get
            Set(value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        ''' <summary>
        ''' A DesgloseRectificacionType reference with no Specified flag, written whenever it is not
        ''' Nothing.
        ''' </summary>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        ''' <summary>
        ''' Passed through as text; no date validation happens in this class.
        ''' </summary>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Same type as the main key, but written only while
        ''' ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element; controls whether the first additional key is written, and is set
        ''' to True when reading XML that contains it.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while ClaveRegimenEspecialOTrascendenciaAdicional2Specified is True; it
        ''' does not depend on the first additional key's flag.
        ''' </summary>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element; controls whether the second additional key is written.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        ''' <summary>
        ''' A string written verbatim; it is unrelated to the ImporteTotal members of the insurance
        ''' and travel-agency records, which are declared separately.
        ''' </summary>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(value As String)
                Me.importeTotalField = value
            End Set
        End Property

        ''' <summary>
        ''' Also a verbatim string; no amount is derived from ImporteTotal or any other member here.
        ''' </summary>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(value As String)
                Me.refExternaField = value
            End Set
        End Property

        ''' <summary>
        ''' The XML element name contains dots, which a VB identifier cannot hold, so this attribute
        ''' supplies the name; renaming the property leaves the XML unchanged, and editing the
        ''' attribute changes it.
        ''' </summary>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element; FacturaSimplificadaArticulos72_73 is written only while this is
        ''' True.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Same successor-entity type as in the insurance and travel-agency records; written
        ''' whenever it is not Nothing.
        ''' </summary>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element; the serializer reads it by name before writing
        ''' RegPrevioGGEEoREDEMEoCompetencia.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        ''' <summary>
        ''' Written only while MacrodatoSpecified is True; assigning a value alone leaves the
        ''' element out.
        ''' </summary>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        ''' <summary>
        ''' Ignored as an element; it is the last flag in the class, and the serializer sets it to
        ''' True when reading XML that contains Macrodato.
        ''' </summary>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                Return Me.macrodatoFieldSpecified
            End Get
            Set(value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

End Namespace
