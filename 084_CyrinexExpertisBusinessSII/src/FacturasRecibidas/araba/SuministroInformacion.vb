' Defines the shared building blocks for invoices: who issued an invoice, its identifier, property
' details, and the tax breakdown. XmlSerializer maps them to elements of the schema namespace
' named in each XmlType. These types nest into a tree. A breakdown of deliveries
' (TipoSinDesgloseType) splits into subject and not-subject amounts, subject amounts split into an
' exempt list and a not-exempt part, and the not-exempt part carries a list of VAT lines.
' TipoConDesgloseType separates services from deliveries by using a parallel set of types
' (TipoSinDesglosePrestacionType, SujetaPrestacionType and the ones beneath them) whose VAT lines
' have no equivalence-surcharge fields. Amounts, rates and dates are all Strings copied to and
' from XML as they are, and null members are left out of the output.
Imports System.Xml.Serialization

Namespace FacturasRecibidas.araba
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class PersonaFisicaJuridicaUnicaESType
        
        ''' <summary>
        ''' The name and the tax identifier are plain Strings. Nothing here checks the NIF format or
        ''' requires either value, and a null value simply leaves that element out.
        ''' </summary>
        Private nombreRazonField As String
        
        ''' <summary>
        ''' NIF is stored exactly as given, so differences in letter case or spacing stay the same
        ''' through serialization and reach the XML unchanged.
        ''' </summary>
        Private nIFField As String
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaImputacionType
        
        ''' <summary>
        ''' The issuer is typed by an anonymous nested class with the same two members as
        ''' PersonaFisicaJuridicaUnicaESType. The two classes are still distinct, so copying one
        ''' into the other has to be done member by member.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaImputacionTypeIDEmisorFactura
        
        ''' <summary>
        ''' The invoice number is stored as it appears. No trimming or normalizing happens, so any
        ''' comparison against stored invoices must account for exact text matches.
        ''' </summary>
        Private numSerieFacturaEmisorField As String
        
        ''' <summary>
        ''' The issue date is a String rather than a Date, so the serializer never parses or
        ''' reformats it. The caller must produce the text layout the schema requires, and a
        ''' malformed value reaches the XML unchanged.
        ''' </summary>
        Private fechaExpedicionFacturaEmisorField As String
        
        '''<remarks/>
        Public Property IDEmisorFactura() As IDFacturaImputacionTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set
                Me.iDEmisorFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set
                Me.numSerieFacturaEmisorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set
                Me.fechaExpedicionFacturaEmisorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class IDFacturaImputacionTypeIDEmisorFactura
        
        ''' <summary>
        ''' This is the anonymous issuer type used only by IDFacturaImputacionType. Its children are
        ''' written directly inside IDEmisorFactura with no type name of their own.
        ''' </summary>
        Private nombreRazonField As String
        
        Private nIFField As String
        
        '''<remarks/>
        Public Property NombreRazon() As String
            Get
                Return Me.nombreRazonField
            End Get
            Set
                Me.nombreRazonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NIF() As String
            Get
                Return Me.nIFField
            End Get
            Set
                Me.nIFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DatosInmuebleType
        
        ''' <summary>
        ''' Each entry of the property list in FacturaRespuestaInformadaProveedorType.DatosInmueble
        ''' is one of these objects, written as a DetalleInmueble element.
        ''' </summary>
        Private situacionInmuebleField As SituacionInmuebleType
        
        ''' <summary>
        ''' The cadastral reference is free text. Nothing here checks its length or format.
        ''' </summary>
        Private referenciaCatastralField As String
        
        '''<remarks/>
        Public Property SituacionInmueble() As SituacionInmuebleType
            Get
                Return Me.situacionInmuebleField
            End Get
            Set
                Me.situacionInmuebleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReferenciaCatastral() As String
            Get
                Return Me.referenciaCatastralField
            End Get
            Set
                Me.referenciaCatastralField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesgloseType
        
        ''' <summary>
        ''' Sujeta and NoSujeta are independent references. Either one, both or neither may be set,
        ''' and a null one is left out. This type serves as the DesgloseFactura choice and also as
        ''' TipoConDesgloseType.Entrega.
        ''' </summary>
        Private sujetaField As SujetaType
        
        ''' <summary>
        ''' Not-subject amounts reuse NoSujetaType, which TipoSinDesglosePrestacionType also uses,
        ''' so a change to that class affects both deliveries and services.
        ''' </summary>
        Private noSujetaField As NoSujetaType
        
        '''<remarks/>
        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaType
        
        ''' <summary>
        ''' The exempt part is written as an Exenta wrapper that holds one DetalleExenta element per
        ''' entry. A null array leaves out the wrapper, and null entries are not written as nil
        ''' elements.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        ''' <summary>
        ''' The not-exempt part is an anonymous nested type, so its TipoNoExenta and DesgloseIVA
        ''' children sit directly inside NoExenta.
        ''' </summary>
        Private noExentaField As SujetaTypeNoExenta
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoExenta() As SujetaTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleExentaType
        
        Private causaExencionField As CausaExencionType
        
        ''' <summary>
        ''' CausaExencion is written only when this flag is True. When reading, the flag shows
        ''' whether an exemption cause came back. Check the flag before trusting the default value
        ''' of the CausaExencion field.
        ''' </summary>
        Private causaExencionFieldSpecified As Boolean
        
        ''' <summary>
        ''' The taxable base is text. No arithmetic is done here, so any total built from several
        ''' DetalleExenta entries must be parsed and summed by the caller.
        ''' </summary>
        Private baseImponibleField As String
        
        '''<remarks/>
        Public Property CausaExencion() As CausaExencionType
            Get
                Return Me.causaExencionField
            End Get
            Set
                Me.causaExencionField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CausaExencionSpecified() As Boolean
            Get
                Return Me.causaExencionFieldSpecified
            End Get
            Set
                Me.causaExencionFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaTypeNoExenta
        
        ''' <summary>
        ''' Unlike CausaExencion, this member has no Specified flag, so no flag here controls
        ''' whether it is written.
        ''' </summary>
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' The VAT lines are written as a DesgloseIVA wrapper holding DetalleIVA elements. This
        ''' version uses DetalleIVAEmitidaType, which adds equivalence-surcharge fields to the rate,
        ''' base and quota.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaType
        
        '''<remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaType
        
        ''' <summary>
        ''' The rate, base and quota are stored separately, and none of them is computed from the
        ''' others. For example, with a base of "100.00" and a rate of "21", the caller must supply
        ''' the quota "21.00" itself. Inconsistent values pass through unchanged.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        Private cuotaRepercutidaField As String
        
        ''' <summary>
        ''' The surcharge rate and quota are optional only because they are references: leaving them
        ''' Nothing removes both elements. Nothing here ties one to the other.
        ''' </summary>
        Private tipoRecargoEquivalenciaField As String
        
        Private cuotaRecargoEquivalenciaField As String
        
        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TipoRecargoEquivalencia() As String
            Get
                Return Me.tipoRecargoEquivalenciaField
            End Get
            Set
                Me.tipoRecargoEquivalenciaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRecargoEquivalencia() As String
            Get
                Return Me.cuotaRecargoEquivalenciaField
            End Get
            Set
                Me.cuotaRecargoEquivalenciaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class NoSujetaType
        
        ''' <summary>
        ''' Both not-subject amounts are optional Strings. Each one is written only when it is
        ''' non-null, and its text is copied as it is.
        ''' </summary>
        Private importePorArticulos7_14_OtrosField As String
        
        Private importeTAIReglasLocalizacionField As String
        
        '''<remarks/>
        Public Property ImportePorArticulos7_14_Otros() As String
            Get
                Return Me.importePorArticulos7_14_OtrosField
            End Get
            Set
                Me.importePorArticulos7_14_OtrosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ImporteTAIReglasLocalizacion() As String
            Get
                Return Me.importeTAIReglasLocalizacionField
            End Get
            Set
                Me.importeTAIReglasLocalizacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoConDesgloseType
        
        ''' <summary>
        ''' This splits the breakdown by kind of operation. Services use the Prestacion family of
        ''' types, and deliveries reuse TipoSinDesgloseType. Either part may be null, and a null
        ''' part is left out.
        ''' </summary>
        Private prestacionServiciosField As TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' Deliveries keep the equivalence-surcharge fields through SujetaTypeNoExenta and
        ''' DetalleIVAEmitidaType, which the services branch does not have.
        ''' </summary>
        Private entregaField As TipoSinDesgloseType
        
        '''<remarks/>
        Public Property PrestacionServicios() As TipoSinDesglosePrestacionType
            Get
                Return Me.prestacionServiciosField
            End Get
            Set
                Me.prestacionServiciosField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Entrega() As TipoSinDesgloseType
            Get
                Return Me.entregaField
            End Get
            Set
                Me.entregaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class TipoSinDesglosePrestacionType
        
        ''' <summary>
        ''' The shape matches TipoSinDesgloseType, but Sujeta points to SujetaPrestacionType, so
        ''' service VAT lines cannot carry surcharge data. NoSujeta is shared with the delivery
        ''' branch.
        ''' </summary>
        Private sujetaField As SujetaPrestacionType
        
        Private noSujetaField As NoSujetaType
        
        '''<remarks/>
        Public Property Sujeta() As SujetaPrestacionType
            Get
                Return Me.sujetaField
            End Get
            Set
                Me.sujetaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set
                Me.noSujetaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionType
        
        ''' <summary>
        ''' The exempt list reuses DetalleExentaType, so exemption entries have the same shape for
        ''' services and for deliveries.
        ''' </summary>
        Private exentaField() As DetalleExentaType
        
        ''' <summary>
        ''' The not-exempt part for services is a separate anonymous type from SujetaTypeNoExenta,
        ''' so objects cannot be moved between the two branches without copying them member by
        ''' member.
        ''' </summary>
        Private noExentaField As SujetaPrestacionTypeNoExenta
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleExenta", IsNullable:=false)>  _
        Public Property Exenta() As DetalleExentaType()
            Get
                Return Me.exentaField
            End Get
            Set
                Me.exentaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoExenta() As SujetaPrestacionTypeNoExenta
            Get
                Return Me.noExentaField
            End Get
            Set
                Me.noExentaField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=True, Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class SujetaPrestacionTypeNoExenta
        
        Private tipoNoExentaField As TipoOperacionSujetaNoExentaType
        
        ''' <summary>
        ''' The service VAT lines use DetalleIVAEmitidaPrestacionType, which has only a rate, base
        ''' and quota. They are written as DetalleIVA elements inside a DesgloseIVA wrapper, and
        ''' null entries are skipped.
        ''' </summary>
        Private desgloseIVAField() As DetalleIVAEmitidaPrestacionType
        
        '''<remarks/>
        Public Property TipoNoExenta() As TipoOperacionSujetaNoExentaType
            Get
                Return Me.tipoNoExentaField
            End Get
            Set
                Me.tipoNoExentaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=false)>  _
        Public Property DesgloseIVA() As DetalleIVAEmitidaPrestacionType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set
                Me.desgloseIVAField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://sii.araba.eus/documentos/SuministroInformacion.xsd")>  _
    Partial Public Class DetalleIVAEmitidaPrestacionType
        
        ''' <summary>
        ''' These three Strings mirror the first three members of DetalleIVAEmitidaType without
        ''' inheriting from it, so any change to one type has to be repeated in the other by hand.
        ''' </summary>
        Private tipoImpositivoField As String
        
        Private baseImponibleField As String
        
        ''' <summary>
        ''' The quota is not checked against the base and rate, so the caller must keep the three
        ''' consistent before serializing.
        ''' </summary>
        Private cuotaRepercutidaField As String
        
        '''<remarks/>
        Public Property TipoImpositivo() As String
            Get
                Return Me.tipoImpositivoField
            End Get
            Set
                Me.tipoImpositivoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BaseImponible() As String
            Get
                Return Me.baseImponibleField
            End Get
            Set
                Me.baseImponibleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CuotaRepercutida() As String
            Get
                Return Me.cuotaRepercutidaField
            End Get
            Set
                Me.cuotaRepercutidaField = value
            End Set
        End Property
    End Class
    
End Namespace
