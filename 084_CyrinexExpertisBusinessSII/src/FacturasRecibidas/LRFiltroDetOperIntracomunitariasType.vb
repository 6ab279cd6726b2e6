' Carries the values of LRFiltroDetOperIntracomunitariasType. It has the same members as
' LRFiltroBienInversionType, minus IdentificacionBien, and its ClavePaginacion is typed
' IDFacturaComunitariaType. As a RegistroSii, it serializes PeriodoLiquidacion first, then
' IDFactura, FechaPresentacion, FacturaModificada and ClavePaginacion in declaration order.
' Reference members are left out while Nothing, and FacturaModificada is left out while its flag
' is False.
Imports System.Xml.Serialization

Namespace FacturasRecibidas
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://www2.agenciatributaria.gob.es/static_files/common/internet/dep/aplicaciones/es/aeat/ssi"& _ 
        "i/fact/ws/ConsultaLR.xsd")>  _
    Partial Public Class LRFiltroDetOperIntracomunitariasType
        Inherits RegistroSii
        
        Private iDFacturaField As IDFacturaConsulta1Type
        
        Private fechaPresentacionField As RangoFechaPresentacionType
        
        Private facturaModificadaField As FacturaModificadaType
        
        ''' <summary>
        ''' Must be set True together with FacturaModificada, otherwise that element is dropped. The
        ''' XmlIgnore'd property that exposes it is matched to FacturaModificada by name.
        ''' </summary>
        Private facturaModificadaFieldSpecified As Boolean
        
        ''' <summary>
        ''' Unlike the filters that use an inline or dedicated key class, this key reuses
        ''' IDFacturaComunitariaType.
        ''' </summary>
        Private clavePaginacionField As IDFacturaComunitariaType
        
        Public Property IDFactura() As IDFacturaConsulta1Type
            Get
                Return Me.iDFacturaField
            End Get
            Set
                Me.iDFacturaField = value
            End Set
        End Property
        
        Public Property FechaPresentacion() As RangoFechaPresentacionType
            Get
                Return Me.fechaPresentacionField
            End Get
            Set
                Me.fechaPresentacionField = value
            End Set
        End Property
        
        Public Property FacturaModificada() As FacturaModificadaType
            Get
                Return Me.facturaModificadaField
            End Get
            Set
                Me.facturaModificadaField = value
            End Set
        End Property
        
        <System.Xml.Serialization.XmlIgnoreAttribute()>  _
        Public Property FacturaModificadaSpecified() As Boolean
            Get
                Return Me.facturaModificadaFieldSpecified
            End Get
            Set
                Me.facturaModificadaFieldSpecified = value
            End Set
        End Property
        
        Public Property ClavePaginacion() As IDFacturaComunitariaType
            Get
                Return Me.clavePaginacionField
            End Get
            Set
                Me.clavePaginacionField = value
            End Set
        End Property
    End Class
    
End Namespace
