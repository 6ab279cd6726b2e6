' Holds one invoice record from a query response as plain objects that XmlSerializer fills from
' XML and writes back to XML, with no logic beyond storing values.
' RegistroRespuestaConsultaFactInformadasProveedorType is the root record: it ties together the
' invoice identifier, the settlement period, the supplier-reported invoice data, the supplier and
' the matching status. Several optional members come with an XmlIgnore'd Boolean *Specified
' companion, which decides whether that element is written and is set when the element is read.
' TipoDesglose holds a two-way choice, and the runtime type of its Item decides which element name
' appears.
Imports System.Xml.Serialization

Namespace FacturasRecibidas.araba
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaFactInformadasProveedorType
        
        ''' <summary>
        ''' Each private field backs one public property, and the serializer works only through
        ''' those properties. A null here means the IDFactura element is left out when writing, and
        ''' the field stays null when a response lacks that element.
        ''' </summary>
        Private iDFacturaField As IDFacturaImputacionType
        
        ''' <summary>
        ''' The period is typed by a nested anonymous class (AnonymousType:=True), so its Ejercicio
        ''' and Periodo children are written directly inside the PeriodoLiquidacion element with no
        ''' schema type name of their own.
        ''' </summary>
        Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
        
        ''' <summary>
        ''' FacturaRespuestaInformadaProveedorType inherits FacturaRespuestaType, so the members of
        ''' the base class are serialized inside this element together with the members declared
        ''' below.
        ''' </summary>
        Private datosFacturaInformadaProveedorField As FacturaRespuestaInformadaProveedorType
        
        ''' <summary>
        ''' The Proveedor element takes this class's XML namespace, while its NombreRazon and NIF
        ''' children take the namespace declared on PersonaFisicaJuridicaUnicaESType. The record
        ''' therefore mixes elements from two schemas.
        ''' </summary>
        Private proveedorField As PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' The status object carries EstadoCuadre together with its Specified flag. Check
        ''' EstadoFactura for null before you read EstadoCuadreSpecified.
        ''' </summary>
        Private estadoFacturaField As EstadoFacturaImputacionType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaImputacionType
            Get
                Return Me.iDFacturaField
            End Get
            Set
                ' Setters store the reference they are given without copying or checking it, so
                ' later changes to the passed object show up in this record.
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
            Get
                Return Me.periodoLiquidacionField
            End Get
            Set
                Me.periodoLiquidacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DatosFacturaInformadaProveedor() As FacturaRespuestaInformadaProveedorType
            Get
                Return Me.datosFacturaInformadaProveedorField
            End Get
            Set
                Me.datosFacturaInformadaProveedorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Proveedor() As PersonaFisicaJuridicaUnicaESType
            Get
                Return Me.proveedorField
            End Get
            Set
                Me.proveedorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EstadoFactura() As EstadoFacturaImputacionType
            Get
                Return Me.estadoFacturaField
            End Get
            Set
                Me.estadoFacturaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class RegistroRespuestaConsultaFactInformadasProveedorTypePeriodoLiquidacion
        
        ''' <summary>
        ''' The year is kept as a String, so the serializer copies the element text unchanged.
        ''' Leading zeros or whitespace survive, and any numeric check is left to the caller.
        ''' </summary>
        Private ejercicioField As String
        
        Private periodoField As TipoPeriodoType
        
        '''<remarks/>
        Public Property Ejercicio() As String
            Get
                Return Me.ejercicioField
            End Get
            Set
                Me.ejercicioField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Periodo() As TipoPeriodoType
            Get
                Return Me.periodoField
            End Get
            Set
                Me.periodoField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class EstadoFacturaImputacionType
        
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' This field defaults to False, so EstadoCuadre is not written even after it has been
        ''' assigned until EstadoCuadreSpecified is set to True. For example, if you set
        ''' EstadoCuadre and leave the flag False, the element is missing from the output. When
        ''' reading, the serializer sets the flag to True only if the element was present.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' The timestamp is a String and needs no Specified flag: a null value alone causes the
        ''' element to be left out. No date format is checked.
        ''' </summary>
        Private timestampEstadoCuadreField As String
        
        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set
                Me.estadoCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself from turning into an XML element. It acts only
                ' as the presence switch for EstadoCuadre.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TimestampEstadoCuadre() As String
            Get
                Return Me.timestampEstadoCuadreField
            End Get
            Set
                Me.timestampEstadoCuadreField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorType
        Inherits FacturaRespuestaType
        
        ''' <summary>
        ''' The array is written as a DatosInmueble wrapper element that holds one DetalleInmueble
        ''' element per entry. A null array leaves out the wrapper, and IsNullable:=false means null
        ''' entries are not written as nil elements.
        ''' </summary>
        Private datosInmuebleField() As DatosInmuebleType
        
        ''' <summary>
        ''' The amount is plain text. No decimal parsing or rounding happens here, so the caller
        ''' must supply it already in the format the schema expects.
        ''' </summary>
        Private importeTransmisionInmueblesSujetoAIVAField As String
        
        Private emitidaPorTercerosODestinatarioField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' This flag must be True for EmitidaPorTercerosODestinatario to be written. It also tells
        ''' a reader whether the response contained that element, because the value field alone
        ''' cannot show whether the element was absent.
        ''' </summary>
        Private emitidaPorTercerosODestinatarioFieldSpecified As Boolean
        
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField As EmitidaPorTercerosType
        
        ''' <summary>
        ''' This is the same presence switch for
        ''' FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas, which shares the
        ''' EmitidaPorTercerosType type with the member above but is a separate element with its own
        ''' flag.
        ''' </summary>
        Private facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified As Boolean
        
        Private variosDestinatariosField As VariosDestinatariosType
        
        ''' <summary>
        ''' This is the presence switch for VariosDestinatarios. Assigning the value without setting
        ''' this flag to True drops the element from the output.
        ''' </summary>
        Private variosDestinatariosFieldSpecified As Boolean
        
        Private cuponField As CuponType
        
        ''' <summary>
        ''' This is the presence switch for Cupon. It is set on read only when the Cupon element
        ''' occurs.
        ''' </summary>
        Private cuponFieldSpecified As Boolean
        
        ''' <summary>
        ''' The XML element name contains dots ("FacturaSinIdentifDestinatarioAritculo6.1.d"), which
        ''' a VB identifier cannot hold. The XmlElementAttribute on the property supplies that name,
        ''' so renaming the property does not change the XML.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dField As CompletaSinDestinatarioType
        
        ''' <summary>
        ''' This is the presence switch for FacturaSinIdentifDestinatarioAritculo61d and follows the
        ''' same rule as the other Specified flags.
        ''' </summary>
        Private facturaSinIdentifDestinatarioAritculo61dFieldSpecified As Boolean
        
        ''' <summary>
        ''' This is the wrapper for the breakdown choice. It must be non-null and its Item must be
        ''' set for either breakdown element to appear.
        ''' </summary>
        Private tipoDesgloseField As FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' The collections data is a reference with no Specified flag, so whether it is written
        ''' depends only on whether it is null.
        ''' </summary>
        Private cobrosField As FacturaARType
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleInmueble", IsNullable:=false)>  _
        Public Property DatosInmueble() As DatosInmuebleType()
            Get
                Return Me.datosInmuebleField
            End Get
            Set
                Me.datosInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTransmisionInmueblesSujetoAIVA() As String
            Get
                Return Me.importeTransmisionInmueblesSujetoAIVAField
            End Get
            Set
                Me.importeTransmisionInmueblesSujetoAIVAField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmitidaPorTercerosODestinatario() As EmitidaPorTercerosType
            Get
                Return Me.emitidaPorTercerosODestinatarioField
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property EmitidaPorTercerosODestinatarioSpecified() As Boolean
            Get
                Return Me.emitidaPorTercerosODestinatarioFieldSpecified
            End Get
            Set
                Me.emitidaPorTercerosODestinatarioFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGas() As EmitidaPorTercerosType
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasSpecified() As Boolean
            Get
                Return Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified
            End Get
            Set
                Me.facturacionDispAdicionalTerceraYsextayDelMercadoOrganizadoDelGasFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VariosDestinatarios() As VariosDestinatariosType
            Get
                Return Me.variosDestinatariosField
            End Get
            Set
                Me.variosDestinatariosField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property VariosDestinatariosSpecified() As Boolean
            Get
                Return Me.variosDestinatariosFieldSpecified
            End Get
            Set
                Me.variosDestinatariosFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cupon() As CuponType
            Get
                Return Me.cuponField
            End Get
            Set
                Me.cuponField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CuponSpecified() As Boolean
            Get
                Return Me.cuponFieldSpecified
            End Get
            Set
                Me.cuponFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("FacturaSinIdentifDestinatarioAritculo6.1.d")>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61d() As CompletaSinDestinatarioType
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dField
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaSinIdentifDestinatarioAritculo61dSpecified() As Boolean
            Get
                Return Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified
            End Get
            Set
                Me.facturaSinIdentifDestinatarioAritculo61dFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoDesglose() As FacturaRespuestaInformadaProveedorTypeTipoDesglose
            Get
                Return Me.tipoDesgloseField
            End Get
            Set
                Me.tipoDesgloseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cobros() As FacturaARType
            Get
                Return Me.cobrosField
            End Get
            Set
                Me.cobrosField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/RespuestaConsultaLR.xsd")>  _
    Partial Public Class FacturaRespuestaInformadaProveedorTypeTipoDesglose
        
        ''' <summary>
        ''' This holds exactly one of two elements. When writing, the runtime type picks the name: a
        ''' TipoSinDesgloseType becomes DesgloseFactura and a TipoConDesgloseType becomes
        ''' DesgloseTipoOperacion. Any other type makes serialization fail. When reading, the
        ''' element name decides which of the two types is created.
        ''' </summary>
        Private itemField As Object
        
        '''<remarks/>
        <System.Xml.Serialization.XmlElementAttribute("DesgloseFactura", GetType(TipoSinDesgloseType)),  _
         System.Xml.Serialization.XmlElementAttribute("DesgloseTipoOperacion", GetType(TipoConDesgloseType))>  _
        Public Property Item() As Object
            Get
                ' Callers receive an Object and must test it with TypeOf against
                ' TipoSinDesgloseType and TipoConDesgloseType before casting.
                Return Me.itemField
            End Get
            Set
                Me.itemField = value
            End Set
        End Property
    End Class
    
End Namespace
