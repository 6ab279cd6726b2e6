' Declares three LRFiltro record types, LRFiltroBienInversionType, LRFiltroRecibidasType and
' LRFiltroEmitidasType, all extending RegistroSii and serialized under the ConsultaLR schema
' namespace rather than SuministroLR. They share a layout: an invoice identifier, a
' FechaPresentacion range, optional criteria guarded by Specified flags, and a ClavePaginacion
' whose type differs per class. XmlSerializer pairs each Boolean ending in Specified with the
' member of the same name. On output that member is written only while its flag is True; on input
' the flag becomes True only when the element was present. Members without a flag are omitted
' while they are Nothing.
Option Compare Text
Option Strict On
Option Explicit On

Imports Cyrinex.Expertis.Business.SII.Entidades

Namespace InmueblesAdicionales


    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroBienInversionType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFacturaConsulta1Type, shared with LRFiltroRecibidasType. LRFiltroEmitidasType uses
        ''' IDFacturaConsulta2Type, so an identifier object cannot be moved between them unchanged.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        ''' <summary>
        ''' A RangoFechaPresentacionType range; left Nothing, no FechaPresentacion element is
        ''' written.
        ''' </summary>
        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Sent only while FacturaModificadaSpecified is True, so a value set here alone has no
        ''' effect on the output.
        ''' </summary>
        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Controls whether FacturaModificada is serialized. For example, assigning
        ''' FacturaModificada alone leaves this False and nothing is sent;
        ''' FacturaModificadaSpecified = True must follow. Setting the flag back to False drops the
        ''' element without clearing the stored value.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        ''' <summary>
        ''' Free text written as given; only this filter has IdentificacionBien, which the other two
        ''' lack.
        ''' </summary>
        Private identificacionBienField As String

        ''' <summary>
        ''' ClavePaginacionBienType is a key type of its own, whereas the other two filters page
        ''' with invoice-identifier types.
        ''' </summary>
        Private clavePaginacionField As ClavePaginacionBienType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                ' XmlIgnore keeps the flag itself out of the XML; it only steers
                ' FacturaModificada.
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property IdentificacionBien() As String
            Get
                Return Me.identificacionBienField
            End Get
            Set(ByVal value As String)
                Me.identificacionBienField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As ClavePaginacionBienType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As ClavePaginacionBienType)
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroRecibidasType
        Inherits RegistroSii
        ''' <summary>
        ''' Starts like LRFiltroBienInversionType but drops IdentificacionBien and adds FechaCuadre
        ''' and EstadoCuadre, each optional.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta1Type

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Reuses RangoFechaPresentacionType, so FechaCuadre takes a range of the same shape as
        ''' FechaPresentacion. Each range is written only when it is not Nothing, and either can be
        ''' sent alone.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Mirrors the flag in LRFiltroBienInversionType: FacturaModificada reaches the output only
        ''' while this is True.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        ''' <summary>
        ''' Independent of facturaModificadaFieldSpecified. Setting only EstadoCuadreSpecified =
        ''' True sends EstadoCuadre while FacturaModificada stays out, and the reverse works the
        ''' same way.
        ''' </summary>
        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' IDFacturaRecibidaNombreBCType, the same shape as LRBajaRecibidasType.IDFactura and
        ''' RespuestaConsultaFacturaPagosType.IDFactura.
        ''' </summary>
        Private clavePaginacionField As IDFacturaRecibidaNombreBCType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta1Type)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' Also marked XmlIgnore. After deserializing a filter that lacks EstadoCuadre,
                ' this stays False and EstadoCuadre holds its type's default, which should not be
                ' read as a chosen state.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaRecibidaNombreBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaRecibidaNombreBCType)
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class

    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssii/f" & _
        "act/ws/ConsultaLR.xsd")> _
    Public Class LRFiltroEmitidasType
        Inherits RegistroSii

        ''' <summary>
        ''' IDFacturaConsulta2Type, distinct from the Consulta1 type of the other two filters.
        ''' </summary>
        Private iDFacturaField As IDFacturaConsulta2Type

        ''' <summary>
        ''' Only this filter has a counterparty criterion, typed ContraparteConsultaType rather than
        ''' the PersonaFisicaJuridicaType used by the register entries.
        ''' </summary>
        Private contraparteField As ContraparteConsultaType

        Private fechaPresentacionField As RangoFechaPresentacionType

        ''' <summary>
        ''' Same range type as FechaPresentacion, serialized only when not Nothing.
        ''' </summary>
        Private fechaCuadreField As RangoFechaPresentacionType

        Private facturaModificadaField As FacturaModificadaType

        ''' <summary>
        ''' Same Specified contract as in the other two filters. Both flags start False, so a new
        ''' LRFiltroEmitidasType sends neither FacturaModificada nor EstadoCuadre until they are
        ''' set.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean

        Private estadoCuadreField As EstadoCuadreType

        Private estadoCuadreFieldSpecified As Boolean

        ''' <summary>
        ''' IDFacturaExpedidaBCType, the same type LRBajaExpedidasType uses for IDFactura;
        ''' LRfacturasEmitidasType uses IDFacturaExpedidaType instead.
        ''' </summary>
        Private clavePaginacionField As IDFacturaExpedidaBCType

        '''<remarks/>
        Public Property IDFactura() As IDFacturaConsulta2Type
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal value As IDFacturaConsulta2Type)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property Contraparte() As ContraparteConsultaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal value As ContraparteConsultaType)
                Me.contraparteField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FechaCuadre() As RangoFechaPresentacionType
            Get
                Return Me.fechaCuadreField
            End Get
            Set(ByVal value As RangoFechaPresentacionType)
                Me.fechaCuadreField = Value
            End Set
        End Property

        '''<remarks/>
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set(ByVal value As FacturaModificadaType)
                Me.facturaModificadaField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.facturaModificadaFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property EstadoCuadre() As EstadoCuadreType
            Get
                Return Me.estadoCuadreField
            End Get
            Set(ByVal value As EstadoCuadreType)
                Me.estadoCuadreField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlIgnoreAttribute()> _
        Public Property EstadoCuadreSpecified() As Boolean
            Get
                ' XmlIgnore keeps this Boolean out of the output, just like the
                ' FacturaModificadaSpecified flag above it.
                Return Me.estadoCuadreFieldSpecified
            End Get
            Set(ByVal value As Boolean)
                Me.estadoCuadreFieldSpecified = Value
            End Set
        End Property

        '''<remarks/>
        Public Property ClavePaginacion() As IDFacturaExpedidaBCType
            Get
                Return Me.clavePaginacionField
            End Get
            Set(ByVal value As IDFacturaExpedidaBCType)
                Me.clavePaginacionField = Value
            End Set
        End Property
    End Class
End Namespace
