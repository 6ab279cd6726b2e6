' Holds the data shapes of RespuestaConsultaLR response records and their nested invoice data,
' which System.Xml.Serialization.XmlSerializer reads and writes; the accessors in these classes
' only store and return values. A response record (RegistroRespuestaConsultaRecibidasType) links
' an issuer-and-number identifier, the received-invoice body built on the shared
' FacturaRespuestaType base, and status types declared elsewhere, while nested objects and arrays
' carry VAT breakdowns and referenced invoices. Optional enum members are paired with an
' XxxSpecified Boolean that the serializer checks, and each choice element sits in an Object-typed
' Item whose runtime type picks the element name. Amounts and dates are kept as raw strings, so
' nothing here parses or checks their format.
Option Strict Off
Option Explicit On

Imports System

Namespace OpTrascendenciaTributaria.bizkaia

    ''' <summary>
    ''' Holds nine values under the SuministroInformacion.xsd namespace. XmlSerializer writes
    ''' members in the order the properties are declared, so reordering them changes the output
    ''' order, which may then no longer match the element sequence the schema expects.
    ''' DebuggerStepThrough makes the debugger pass over these accessors instead of stepping into
    ''' them, and Serializable also allows runtime serialization of the fields.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class BienDeInversionType

        ''' <summary>
        ''' When this is Nothing, the serializer leaves the IdentificacionBien element out. Any
        ''' other value is written unchanged as the element text, and on reading the element text is
        ''' stored back as is.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' The date is kept as text, so it is sent and received in whatever format the caller
        ''' supplies; no conversion or range check happens in this class.
        ''' </summary>
        Private fechaInicioUtilizacionField As String

        ''' <summary>
        ''' Numeric values such as this one are strings too, so the caller fixes the decimal
        ''' separator and precision: a value set as "0.75" is written exactly as 0.75, with no
        ''' rounding or culture conversion.
        ''' </summary>
        Private prorrataAnualDefinitivaField As String

        ''' <summary>
        ''' Same rule as the other string members: Nothing means no element, and the text is not
        ''' validated here.
        ''' </summary>
        Private regularizacionAnualDeduccionField As String

        ''' <summary>
        ''' Left Nothing, the element is omitted; nothing in this class requires it to be set
        ''' together with any other member.
        ''' </summary>
        Private identificacionEntregaField As String

        ''' <summary>
        ''' Independent of RegularizacionAnualDeduccion above; the class does not check that the two
        ''' agree.
        ''' </summary>
        Private regularizacionDeduccionEfectuadaField As String

        ''' <summary>
        ''' FacturaRespuestaType has a member with the same name, but the two are separate fields
        ''' and setting one never changes the other.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' This field has the same name and type as the one on FacturaRespuestaType but is stored
        ''' separately.
        ''' </summary>
        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' This nested complex type is declared outside this file. When Nothing, the
        ''' EntidadSucedida element is omitted; otherwise its own members are written inside that
        ''' element.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaInicioUtilizacion() As String
            Get
                Return Me.fechaInicioUtilizacionField
            End Get
            Set(ByVal value As String)
                Me.fechaInicioUtilizacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ProrrataAnualDefinitiva() As String
            Get
                Return Me.prorrataAnualDefinitivaField
            End Get
            Set(ByVal value As String)
                Me.prorrataAnualDefinitivaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegularizacionAnualDeduccion() As String
            Get
                Return Me.regularizacionAnualDeduccionField
            End Get
            Set(ByVal value As String)
                Me.regularizacionAnualDeduccionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionEntrega() As String
            Get
                Return Me.identificacionEntregaField
            End Get
            Set(ByVal value As String)
                Me.identificacionEntregaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegularizacionDeduccionEfectuada() As String
            Get
                Return Me.regularizacionDeduccionEfectuadaField
            End Get
            Set(ByVal value As String)
                Me.regularizacionDeduccionEfectuadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class RegistroRespuestaConsultaRecibidasType

        ''' <summary>
        ''' The class uses the RespuestaConsultaLR.xsd namespace, so its own child elements such as
        ''' IDFactura carry that namespace. The members inside IDFacturaRecibidaType use
        ''' SuministroInformacion.xsd, so a single record mixes both namespaces, and changing either
        ''' namespace string changes which documents this type can read.
        ''' </summary>
        Private iDFacturaField As IDFacturaRecibidaType

        ''' <summary>
        ''' The declared type is the FacturaRespuestaRecibidaType subclass, so the inherited
        ''' FacturaRespuestaType members are written first, followed by the subclass's own members.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType

        ''' <summary>
        ''' This type is declared outside this file; left Nothing, the DatosPresentacion element is
        ''' simply absent from the output.
        ''' </summary>
        Private datosPresentacionField As DatosPresentacion2Type

        ''' <summary>
        ''' It is set on deserialization only if the response contains the element; otherwise it
        ''' stays Nothing, so callers should test it before use.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaType

        ''' <summary>
        ''' It stays Nothing when the response has no DatosDescuadreContraparte element, which is
        ''' the usual case for a record without that section.
        ''' </summary>
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaType)
                Me.iDFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set(ByVal value As FacturaRespuestaRecibidaType)
                Me.datosFacturaRecibidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal value As DatosPresentacion2Type)
                Me.datosPresentacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal value As EstadoFacturaType)
                Me.estadoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' The issuer is held through a wrapper object rather than a direct value because it is a
        ''' choice between two elements; IDFacturaRecibidaTypeIDEmisorFactura carries that choice.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Nothing in this class requires this member or NumSerieFacturaEmisorResumenFin to be set,
        ''' or prevents both from being set.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Optional: left Nothing, no element is written.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String

        ''' <summary>
        ''' This is a plain string like the other dates, so comparing two invoices by date means
        ''' parsing it first.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal value As IDFacturaRecibidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorResumenFinField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaRecibidaTypeIDEmisorFactura

        ''' <summary>
        ''' Holds one of two alternatives, chosen by runtime type: a String is written as NIF and an
        ''' IDOtroType as IDOtro. Reading works in reverse, so after deserialization the type of
        ''' Item shows which element was present. Any other type compiles because the property is
        ''' Object, but XmlSerializer rejects it during serialization. The type is anonymous, so it
        ''' exists only inline inside IDEmisorFactura.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("NIF", GetType(String)), _
         System.Xml.Serialization.XmlElementAttribute("IDOtro", GetType(IDOtroType))> _
        Public Property Item() As Object
            Get
                ' Callers must test the type (TypeOf Item Is String, or Is IDOtroType) before
                ' using it. With Option Strict Off, a wrong late-bound conversion only fails at
                ' run time.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' This subclass of FacturaRespuestaType is known to the serializer through the XmlInclude
        ''' list on the base. Its five members come after all inherited members in the element
        ''' order.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Contraparte uses PersonaFisicaJuridicaType, a different type from the
        ''' PersonaFisicaJuridicaUnicaESType used by EntidadSucedida; the two are not
        ''' interchangeable.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType

        ''' <summary>
        ''' This date is text, just like FechaOperacion on the base, and nothing links or compares
        ''' the two.
        ''' </summary>
        Private fechaRegContableField As String

        ''' <summary>
        ''' The amount is kept as text, so any arithmetic with it requires parsing, using the same
        ''' decimal format that was used when it was written.
        ''' </summary>
        Private cuotaDeducibleField As String

        ''' <summary>
        ''' This is the same FacturaARType used by Cobros on FacturaRespuestaInformadaProveedorType,
        ''' written here under the element name Pagos.
        ''' </summary>
        Private pagosField As FacturaARType

        '''<remarks/>
        Public Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaType)
                Me.contraparteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal value As String)
                Me.fechaRegContableField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal value As String)
                Me.cuotaDeducibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.pagosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseFacturaRecibidasType

        ''' <summary>
        ''' Written as a wrapper element named InversionSujetoPasivo that holds one DetalleIVA
        ''' element per entry. A Nothing array omits the wrapper. With IsNullable False, Nothing
        ''' entries in the array are skipped instead of being written as nil elements.
        ''' </summary>
        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type

        ''' <summary>
        ''' This array uses the same DetalleIVA item name as InversionSujetoPasivo but the
        ''' DetalleIVARecibidaType item type. The wrapper name is what tells the deserializer which
        ''' array, and so which item type, to use.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                ' The stored array itself is returned, not a copy, so changing its entries changes
                ' this object. A different length needs a new array assigned through the setter.
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)> _
        Public Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal value As DetalleIVARecibidaType())
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleIVARecibida2Type

        ''' <summary>
        ''' Its first five members match DetalleIVARecibidaType, minus the two REAGYP fields. The
        ''' classes share no base type, so converting one to the other means copying member by
        ''' member.
        ''' </summary>
        Private tipoImpositivoField As String

        ''' <summary>
        ''' Kept as text; the class does not check that it matches TipoImpositivo times
        ''' CuotaSoportada or any other relation.
        ''' </summary>
        Private baseImponibleField As String

        ''' <summary>
        ''' Nothing here ties this amount to BaseImponible or TipoImpositivo; each value is written
        ''' exactly as set.
        ''' </summary>
        Private cuotaSoportadaField As String

        ''' <summary>
        ''' This rate and the amount below are independent; setting one does not require or fill in
        ''' the other.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        ''' <summary>
        ''' Left Nothing, the element is omitted even when TipoRecargoEquivalencia is set.
        ''' </summary>
        Private cuotaRecargoEquivalenciaField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DetalleIVARecibidaType

        ''' <summary>
        ''' This is the DesgloseIVA entry type. It extends the five members of
        ''' DetalleIVARecibida2Type with a REAGYP percentage and amount, written after the shared
        ''' members in declaration order.
        ''' </summary>
        Private tipoImpositivoField As String

        ''' <summary>
        ''' Stored unparsed; the text set here is what the serializer writes.
        ''' </summary>
        Private baseImponibleField As String

        Private cuotaSoportadaField As String

        ''' <summary>
        ''' Optional, like every string member here: Nothing means the element is absent.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String

        Private cuotaRecargoEquivalenciaField As String

        ''' <summary>
        ''' The percentage is text; the class does not derive ImporteCompensacionREAGYP from it or
        ''' check the two against each other.
        ''' </summary>
        Private porcentCompensacionREAGYPField As String

        ''' <summary>
        ''' Independent of the percentage above; both, one or neither may be set.
        ''' </summary>
        Private importeCompensacionREAGYPField As String

        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set(ByVal value As String)
                Me.tipoImpositivoField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaSoportada() As String
            Get
                Return Me.cuotaSoportadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaSoportadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property PorcentCompensacionREAGYP() As String
            Get
                Return Me.porcentCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.porcentCompensacionREAGYPField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteCompensacionREAGYP() As String
            Get
                Return Me.importeCompensacionREAGYPField
            End Get
            Set(ByVal value As String)
                Me.importeCompensacionREAGYPField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaRecibidaType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaProveedorType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaInformadaClienteType)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FacturaRespuestaExpedidaType))> _
    Public Class FacturaRespuestaType

        ''' <summary>
        ''' The XmlInclude list on this class lets the serializer accept any of the four named
        ''' subclasses wherever this base type is declared. It writes xsi:type to name the subclass
        ''' and reads it back the same way; a subclass missing from the list fails when serialized.
        ''' TipoFactura has no Specified partner, so it is always written, as the enum's default
        ''' value if never set.
        ''' </summary>
        Private tipoFacturaField As ClaveTipoFacturaType

        ''' <summary>
        ''' This optional enum is written only when TipoRectificativaSpecified is True; otherwise
        ''' the element is left out, whatever this field holds.
        ''' </summary>
        Private tipoRectificativaField As ClaveTipoRectificativaType

        ''' <summary>
        ''' XmlSerializer finds this flag by the name pattern TipoRectificativa plus Specified, and
        ''' sets it True on reading when the element is present. Setting TipoRectificativa alone
        ''' leaves the flag False, so the value is silently dropped.
        ''' </summary>
        Private tipoRectificativaFieldSpecified As Boolean

        ''' <summary>
        ''' Written as a FacturasAgrupadas wrapper with one IDFacturaAgrupada element per entry. A
        ''' Nothing array omits the wrapper and Nothing entries are skipped.
        ''' </summary>
        Private facturasAgrupadasField() As IDFacturaARType

        ''' <summary>
        ''' This uses the same IDFacturaARType item as FacturasAgrupadas but the item name
        ''' IDFacturaRectificada. The arrays are separate and may both be set.
        ''' </summary>
        Private facturasRectificadasField() As IDFacturaARType

        ''' <summary>
        ''' Left Nothing, the ImporteRectificacion element is absent, even when TipoRectificativa is
        ''' specified; nothing here enforces that they go together.
        ''' </summary>
        Private importeRectificacionField As DesgloseRectificacionType

        ''' <summary>
        ''' The operation date is text, separate from any invoice date in the identifier types.
        ''' </summary>
        Private fechaOperacionField As String

        ''' <summary>
        ''' This enum has no Specified flag, unlike the two additional keys below, so it is always
        ''' written, even with its default value.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaField As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Written only when ClaveRegimenEspecialOTrascendenciaAdicional1Specified is True.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' The serializer sets this True on reading when Adicional1 is present; when writing, the
        ''' caller must set it.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified As Boolean

        ''' <summary>
        ''' Written only when ClaveRegimenEspecialOTrascendenciaAdicional2Specified is True,
        ''' regardless of Adicional1.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2Field As IdOperacionesTrascendenciaTributariaType

        ''' <summary>
        ''' Independent of the Adicional1 flag, so the second additional key can be written without
        ''' the first.
        ''' </summary>
        Private claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified As Boolean

        ''' <summary>
        ''' Nothing means no element; the value is passed through unchanged.
        ''' </summary>
        Private numRegistroAcuerdoFacturacionField As String

        ''' <summary>
        ''' The total is kept as text; nothing here compares it with the breakdown amounts in the
        ''' subclasses.
        ''' </summary>
        Private importeTotalField As String

        ''' <summary>
        ''' Same string rule as ImporteTotal: written exactly as set and not derived from anything.
        ''' </summary>
        Private baseImponibleACosteField As String

        ''' <summary>
        ''' Free text written as element content; XmlSerializer escapes characters such as &lt; and
        ''' &amp; itself.
        ''' </summary>
        Private descripcionOperacionField As String

        ''' <summary>
        ''' Optional, with no link to the RefExterna on BienDeInversionType.
        ''' </summary>
        Private refExternaField As String

        ''' <summary>
        ''' The XML element name contains dots (FacturaSimplificadaArticulos7.2_7.3), which a VB
        ''' identifier cannot, so the XmlElement attribute on the property maps the name. Renaming
        ''' the property leaves the XML unchanged; editing the attribute changes it.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73Field As SimplificadaCualificadaType

        ''' <summary>
        ''' If this is False, the element is omitted on writing even when the enum above has been
        ''' set.
        ''' </summary>
        Private facturaSimplificadaArticulos72_73FieldSpecified As Boolean

        ''' <summary>
        ''' When Nothing, the element is omitted; the object's own members are written inside
        ''' EntidadSucedida.
        ''' </summary>
        Private entidadSucedidaField As PersonaFisicaJuridicaUnicaESType

        ''' <summary>
        ''' This enum is written only when RegPrevioGGEEoREDEMEoCompetenciaSpecified is True.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaField As RegPrevioGGEEoREDEMEoCompetenciaType

        ''' <summary>
        ''' Paired by name with the member above. Setting it True without a value writes the enum's
        ''' default value.
        ''' </summary>
        Private regPrevioGGEEoREDEMEoCompetenciaFieldSpecified As Boolean

        ''' <summary>
        ''' Written only when MacrodatoSpecified is True.
        ''' </summary>
        Private macrodatoField As MacrodatoType

        ''' <summary>
        ''' The serializer sets this True when reading a Macrodato element; when building an object
        ''' to write, the caller must set it.
        ''' </summary>
        Private macrodatoFieldSpecified As Boolean

        '''<remarks/>
        Public Property TipoFactura() As ClaveTipoFacturaType
            Get
                Return Me.tipoFacturaField
            End Get
            Set(ByVal value As ClaveTipoFacturaType)
                Me.tipoFacturaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoRectificativa() As ClaveTipoRectificativaType
            Get
                Return Me.tipoRectificativaField
            End Get
            Set(ByVal value As ClaveTipoRectificativaType)
                Me.tipoRectificativaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property TipoRectificativaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML. Because pairing depends only on
                ' the exact name, renaming either member breaks the link without an error, and the
                ' enum is then written every time.
                Return Me.tipoRectificativaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.tipoRectificativaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaAgrupada", IsNullable:=False)> _
        Public Property FacturasAgrupadas() As IDFacturaARType()
            Get
                ' The caller's array is stored and returned by reference, so later changes to that
                ' array show up in the next serialization.
                Return Me.facturasAgrupadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasAgrupadasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("IDFacturaRectificada", IsNullable:=False)> _
        Public Property FacturasRectificadas() As IDFacturaARType()
            Get
                ' Same by-reference behaviour as FacturasAgrupadas; assigning Nothing removes the
                ' wrapper from the output.
                Return Me.facturasRectificadasField
            End Get
            Set(ByVal value As IDFacturaARType())
                Me.facturasRectificadasField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteRectificacion() As DesgloseRectificacionType
            Get
                Return Me.importeRectificacionField
            End Get
            Set(ByVal value As DesgloseRectificacionType)
                Me.importeRectificacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaOperacion() As String
            Get
                Return Me.fechaOperacionField
            End Get
            Set(ByVal value As String)
                Me.fechaOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendencia() As IdOperacionesTrascendenciaTributariaType
            Get
                ' Because no flag exists, reading a record without this element leaves the enum's
                ' default value here, which cannot be told apart from an explicit default.
                Return Me.claveRegimenEspecialOTrascendenciaField
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional1Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional1Specified() As Boolean
            Get
                ' This is only meaningful for writing when set together with the value; after
                ' reading it shows whether the element was present.
                Return Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional1FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2() As IdOperacionesTrascendenciaTributariaType
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2Field
            End Get
            Set(ByVal value As IdOperacionesTrascendenciaTributariaType)
                Me.claveRegimenEspecialOTrascendenciaAdicional2Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property ClaveRegimenEspecialOTrascendenciaAdicional2Specified() As Boolean
            Get
                Return Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.claveRegimenEspecialOTrascendenciaAdicional2FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property NumRegistroAcuerdoFacturacion() As String
            Get
                Return Me.numRegistroAcuerdoFacturacionField
            End Get
            Set(ByVal value As String)
                Me.numRegistroAcuerdoFacturacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTotal() As String
            Get
                Return Me.importeTotalField
            End Get
            Set(ByVal value As String)
                Me.importeTotalField = value
            End Set
        End Property

        '''<remarks/>
        Public Property BaseImponibleACoste() As String
            Get
                Return Me.baseImponibleACosteField
            End Get
            Set(ByVal value As String)
                Me.baseImponibleACosteField = value
            End Set
        End Property

        '''<remarks/>
        Public Property DescripcionOperacion() As String
            Get
                Return Me.descripcionOperacionField
            End Get
            Set(ByVal value As String)
                Me.descripcionOperacionField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RefExterna() As String
            Get
                Return Me.refExternaField
            End Get
            Set(ByVal value As String)
                Me.refExternaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSimplificadaArticulos7.2_7.3")> _
        Public Property FacturaSimplificadaArticulos72_73() As SimplificadaCualificadaType
            Get
                ' The property name differs from the element name; searches on the XML name must
                ' look at the attribute.
                Return Me.facturaSimplificadaArticulos72_73Field
            End Get
            Set(ByVal value As SimplificadaCualificadaType)
                Me.facturaSimplificadaArticulos72_73Field = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSimplificadaArticulos72_73Specified() As Boolean
            Get
                Return Me.facturaSimplificadaArticulos72_73FieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSimplificadaArticulos72_73FieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property EntidadSucedida() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.entidadSucedidaField
            End Get
            Set(ByVal value As PersonaFisicaJuridicaUnicaESType)
                Me.entidadSucedidaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property RegPrevioGGEEoREDEMEoCompetencia() As RegPrevioGGEEoREDEMEoCompetenciaType
            Get
                Return Me.regPrevioGGEEoREDEMEoCompetenciaField
            End Get
            Set(ByVal value As RegPrevioGGEEoREDEMEoCompetenciaType)
                Me.regPrevioGGEEoREDEMEoCompetenciaField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property RegPrevioGGEEoREDEMEoCompetenciaSpecified() As Boolean
            Get
                ' Same Specified pattern as the other optional enums on this class.
                Return Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.regPrevioGGEEoREDEMEoCompetenciaFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Macrodato() As MacrodatoType
            Get
                Return Me.macrodatoField
            End Get
            Set(ByVal value As MacrodatoType)
                Me.macrodatoField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property MacrodatoSpecified() As Boolean
            Get
                ' After deserialization, False here means the response had no Macrodato element,
                ' whatever Macrodato holds.
                Return Me.macrodatoFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.macrodatoFieldSpecified = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class IDFacturaARType

        ''' <summary>
        ''' Holds only a number and a date, with no issuer identity. It is the item type of both
        ''' FacturasAgrupadas and FacturasRectificadas on FacturaRespuestaType.
        ''' </summary>
        Private numSerieFacturaEmisorField As String

        ''' <summary>
        ''' Kept as text, so dates from different entries compare correctly only if they share one
        ''' format.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String

        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal value As String)
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class DesgloseRectificacionType

        ''' <summary>
        ''' These three rectification amounts are independent strings; the class computes none of
        ''' them from the others.
        ''' </summary>
        Private baseRectificadaField As String

        ''' <summary>
        ''' Left Nothing, no element is written; no sign or range is checked.
        ''' </summary>
        Private cuotaRectificadaField As String

        ''' <summary>
        ''' Optional, and independent of BaseRectificada and CuotaRectificada.
        ''' </summary>
        Private cuotaRecargoRectificadoField As String

        '''<remarks/>
        Public Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal value As String)
                Me.baseRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal value As String)
                Me.cuotaRectificadaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal value As String)
                Me.cuotaRecargoRectificadoField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Written as a DatosInmueble wrapper with one DetalleInmueble element per entry. A Nothing
        ''' array omits the wrapper and Nothing entries are skipped.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType

        ''' <summary>
        ''' The amount is kept as text and is not tied to the DatosInmueble entries.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String

        ''' <summary>
        ''' Written only when EmitidaPorTercerosODestinatarioSpecified is True.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType

        ''' <summary>
        ''' The serializer pairs this flag with the member above by name; on reading, it becomes
        ''' True when the element is present.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean

        ''' <summary>
        ''' This uses the same EmitidaPorTercerosType enum as EmitidaPorTercerosODestinatario but
        ''' has its own flag, so either can be written without the other.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType

        ''' <summary>
        ''' If this is False, the element is omitted even when the enum above holds a value.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean

        ''' <summary>
        ''' Written only when VariosDestinatariosSpecified is True.
        ''' </summary>
        Private variosDestinatariosField As VariosDestinatariosType

        ''' <summary>
        ''' The caller must set this when writing; the serializer sets it when reading.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean

        ''' <summary>
        ''' Written only when CuponSpecified is True.
        ''' </summary>
        Private cuponField As CuponType

        ''' <summary>
        ''' Paired by name with Cupon; renaming either member breaks the pairing.
        ''' </summary>
        Private cuponFieldSpecified As Boolean

        ''' <summary>
        ''' The XML name FacturaSinIdentifDestinatarioAritculo6.1.d contains dots, so the XmlElement
        ''' attribute maps it. The attribute text must match the schema's element name character for
        ''' character, or the element is not recognised on reading.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType

        ''' <summary>
        ''' Written only when this is True; the property name and the element name differ.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean

        ''' <summary>
        ''' This wrapper holds the choice of breakdown. When Nothing, the TipoDesglose element is
        ''' omitted entirely.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' This uses the same FacturaARType as Pagos on FacturaRespuestaRecibidaType, written here
        ''' under the element name Cobros.
        ''' </summary>
        Private cobrosField As FacturaARType

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=False)> _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set(ByVal value As DatosInmuebleType())
                Me.datosInmuebleField = value
            End Set
        End Property

        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set(ByVal value As String)
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property

        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set(ByVal value As EmitidaPorTercerosType)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set(ByVal value As VariosDestinatariosType)
                Me.variosDestinatariosField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set(ByVal value As CuponType)
                Me.cuponField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.cuponFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")> _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set(ByVal value As CompletaSinDestinatarioType)
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property

        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set(ByVal value As FacturaRespuestaInformadaProveedorTypeTipoDesglose)
                Me.tipoDesgloseField = value
            End Set
        End Property

        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set(ByVal value As FacturaARType)
                Me.cobrosField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/RespuestaConsultaLR.xsd")> _
    Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose

        ''' <summary>
        ''' The runtime type selects the element: a TipoConDesgloseType is written as
        ''' DesgloseTipoOperacion and a TipoSinDesgloseType as DesgloseFactura. The reverse applies
        ''' on reading. Any other type is rejected during serialization, and Nothing writes no
        ''' child.
        ''' </summary>
        Private itemField As Object

        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType)), _
         System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType))> _
        Public Property Item() As Object
            Get
                ' Test the type with TypeOf before casting, because either alternative may come
                ' back from a response.
                Return Me.itemField
            End Get
            Set(ByVal value As Object)
                Me.itemField = value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="http://www.bizkaia.eus/ogasuna/sii/documentos/SuministroInformacion.xsd")> _
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Sujeta and NoSujeta are independent; nothing here prevents setting both or neither. With
        ''' neither set, the DesgloseFactura element is written empty.
        ''' </summary>
        Private sujetaField As SujetaType

        ''' <summary>
        ''' Left Nothing, the NoSujeta element is omitted.
        ''' </summary>
        Private noSujetaField As NoSujetaType

        '''<remarks/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class

End Namespace
