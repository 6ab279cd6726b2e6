' Declares query filter classes in the ConsultaLR schema namespace, together with anonymous
' pagination-key classes nested in some of them. Each filter derives from RegistroSii, so it
' inherits PeriodoLiquidacion and is accepted wherever a RegistroSii is serialized. It then adds
' optional criteria: a counterpart or invoice identifier, FechaPresentacion ranges built on
' RangoFechaPresentacionType, criteria whose presence is controlled by a companion Specified flag,
' and a ClavePaginacion whose type differs per filter. A caller fills only the criteria it wants.
' Reference members left Nothing, and flagged members whose Specified is False, are left out of
' the XML.
Option Strict On
Option Explicit On

Imports Microsoft.VisualBasic


Namespace FacturasEmitidas.araba
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroOperacionesSegurosTypeClavePaginacion
        
        ''' <summary>
        ''' Key pair mirroring the Contraparte and ClaveOperacion members that open
        ''' LROperacionesSegurosType. Both use the same types, so those values can be assigned
        ''' straight into this key.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        ''' <summary>
        ''' Serialized after Contraparte. When Nothing, the key carries only the counterpart.
        ''' </summary>
        Private claveOperacionField As ClaveOperacionType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClaveOperacion() As ClaveOperacionType
            Get
                Return Me.claveOperacionField
            End Get
            Set
                Me.claveOperacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Uses the query form ContraparteConsultaType, with its NIF-or-IDOtro choice. This differs
        ''' from the PersonaFisicaJuridicaType held inside this filter's pagination key.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        ''' <summary>
        ''' Either bound of the range may be left Nothing, and nothing here checks that Desde
        ''' precedes Hasta.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Serialized only when RegistroModificadoSpecified is True. Assigning this property alone
        ''' does not make the element appear.
        ''' </summary>
        Private registroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Companion flag read by XmlSerializer under its Specified naming convention. On
        ''' deserialization, the serializer sets it to True when a RegistroModificado element is
        ''' present, so check it before relying on RegistroModificado.
        ''' </summary>
        Private registroModificadoFieldSpecified As Boolean
        
        ''' <summary>
        ''' An anonymous class holding only a Contraparte.
        ''' </summary>
        Private clavePaginacionField As LRFiltroAgenciasViajesTypeClavePaginacion
        
        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RegistroModificado() As FacturaModificadaType
            Get
                Return Me.registroModificadoField
            End Get
            Set
                ' Does not update the Specified flag. Set both RegistroModificado and
                ' RegistroModificadoSpecified = True, or the criterion is dropped from the
                ' request.
                Me.registroModificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property RegistroModificadoSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag from becoming an element of its own, while the
                ' serializer still consults it by name for RegistroModificado.
                Return Me.registroModificadoFieldSpecified
            End Get
            Set
                Me.registroModificadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroAgenciasViajesTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroAgenciasViajesTypeClavePaginacion
        
        ''' <summary>
        ''' The counterpart inside the key is PersonaFisicaJuridicaType, not the
        ''' ContraparteConsultaType used by the filter's Contraparte criterion.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Same query-side counterpart type as in LRFiltroAgenciasViajesType, so the two filters
        ''' accept identical counterpart objects.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Written only when CobroModificadoSpecified is True. If the flag is left False, the
        ''' stored value stays in memory but never reaches the XML.
        ''' </summary>
        Private cobroModificadoField As FacturaModificadaType
        
        ''' <summary>
        ''' Backing store for CobroModificadoSpecified. It starts False, so a new filter omits
        ''' CobroModificado until the flag is set.
        ''' </summary>
        Private cobroModificadoFieldSpecified As Boolean
        
        Private clavePaginacionField As LRFiltroCobrosMetalicoTypeClavePaginacion
        
        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CobroModificado() As FacturaModificadaType
            Get
                Return Me.cobroModificadoField
            End Get
            Set
                ' Set CobroModificadoSpecified = True alongside this value for the criterion to be
                ' sent.
                Me.cobroModificadoField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property CobroModificadoSpecified() As Boolean
            Get
                Return Me.cobroModificadoFieldSpecified
            End Get
            Set
                ' Setting the flag True while CobroModificado still holds its default value sends
                ' that default value.
                Me.cobroModificadoFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As LRFiltroCobrosMetalicoTypeClavePaginacion
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(AnonymousType:=true, [Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroCobrosMetalicoTypeClavePaginacion
        
        ''' <summary>
        ''' Same shape as LRFiltroAgenciasViajesTypeClavePaginacion but a distinct class. A key
        ''' object of one type cannot be assigned to the other filter.
        ''' </summary>
        Private contraparteField As PersonaFisicaJuridicaType
        
        '''<remarks/>
        Public Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Invoice criterion that includes the issuer block, through IDFacturaConsulta1Type.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Governed by FacturaModificadaSpecified, like the other flagged criteria in these
        ''' filters.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' The key reuses IDFacturaComunitariaType, the identifier type of the
        ''' OperacionIntracomunitaria records. An IDFactura from such a record can be assigned here
        ''' without conversion.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                ' Reset to False to drop the FacturaModificada criterion without clearing its
                ' value.
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroBienInversionType
        Inherits RegistroSii
        
        ''' <summary>
        ''' Same issuer-bearing invoice criterion as LRFiltroDetOperIntracomunitariasType.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Free-text filter on a single good, serialized after FacturaModificada. When Nothing, it
        ''' is omitted.
        ''' </summary>
        Private identificacionBienField As String
        
        ''' <summary>
        ''' Key of ClavePaginacionBienType, holding the three invoice members plus
        ''' IdentificacionBien.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set
                Me.identificacionBienField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroRecibidasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Reuses the Desde/Hasta range type, so FechaCuadre serializes with the same two children
        ''' as FechaPresentacion.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Guarded by EstadoCuadreSpecified. For example, with FacturaModificadaSpecified True and
        ''' EstadoCuadreSpecified False, the XML carries FacturaModificada but no EstadoCuadre, even
        ''' though EstadoCuadre still holds a value in memory.
        ''' </summary>
        Private estadoCuadreField As EstadoCuadreType
        
        ''' <summary>
        ''' Starts False, so a new filter never sends EstadoCuadre unless the flag is set.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' The key type here is IDFacturaRecibidaNombreBCType, unlike the invoice criterion's
        ''' IDFacturaConsulta1Type. Values from IDFactura cannot be copied into the key directly.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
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
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                ' Deserialization sets this True only when an EstadoCuadre element was read.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://sii.araba.eus/documentos/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroEmitidasType
        Inherits RegistroSii
        
        ''' <summary>
        ''' IDFacturaConsulta2Type has no IDEmisorFactura. The other party is given instead through
        ''' the Contraparte criterion that follows.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type
        
        Private contraparteField As ContraparteConsultaType
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        ''' <summary>
        ''' Second range on the same Desde/Hasta type, written after FechaPresentacion.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        Private facturaModificadaFieldSpecified As Boolean
        
        Private estadoCuadreField As EstadoCuadreType
        
        Private estadoCuadreFieldSpecified As Boolean
        
        ''' <summary>
        ''' The children serialize as PeriodoLiquidacion, IDFactura, Contraparte, FechaPresentacion,
        ''' FechaCuadre, FacturaModificada, EstadoCuadre, ClavePaginacion, with absent members
        ''' skipped. The key here is IDFacturaExpedidaBCType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType
        
        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set
                Me.contraparteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set
                Me.fechaCuadreField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                ' Independent of EstadoCuadreSpecified. Each flag governs only its own criterion.
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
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
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set
                ' As in LRFiltroRecibidasType, EstadoCuadre is only sent when this flag is True.
                Me.estadoCuadreFieldSpecified = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                ' Assigning Nothing removes ClavePaginacion from the next serialized filter.
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
End Namespace
