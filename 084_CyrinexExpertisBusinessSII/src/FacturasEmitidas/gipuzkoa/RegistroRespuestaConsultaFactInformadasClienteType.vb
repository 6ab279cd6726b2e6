' One detailed result of a client-informed invoice query, tying together the invoice identity, its
' settlement period, the invoice data, the client and the reconciliation state. Each part is a
' separate object written as a nested element in declaration order. Because none of these parts
' has a Specified flag, any part left Nothing is simply omitted.
Imports System.ComponentModel
Imports System.Xml.Serialization
Namespace FacturasEmitidas.gipuzkoa
'''<remarks/>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),  _
 System.Diagnostics.DebuggerStepThroughAttribute()>  _
Public Class RegistroRespuestaConsultaFactInformadasClienteType
    
    ''' <summary>
    ''' IDFacturaImputacionType declares the SuministroInformacion namespace, so its child elements
    ''' carry that namespace while this record's own elements use RespuestaConsultaLR.
    ''' </summary>
    Private iDFacturaField As IDFacturaImputacionType
    
    Private periodoLiquidacionField As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
    
    ''' <summary>
    ''' This field is typed as the client subclass, so the base fields of FacturaRespuestaType
    ''' together with the breakdown, date and payments all appear inside
    ''' DatosFacturaInformadaCliente.
    ''' </summary>
    Private datosFacturaInformadaClienteField As FacturaRespuestaInformadaClienteType
    
    Private clienteField As PersonaFisicaJuridicaUnicaESType
    
    ''' <summary>
    ''' Holds the reconciliation state object, which is omitted when Nothing.
    ''' </summary>
    Private estadoFacturaField As EstadoFacturaImputacionType
    
    '''<remarks/>
    Public Property IDFactura() As IDFacturaImputacionType
        Get
            Return Me.iDFacturaField
        End Get
        Set
            Me.iDFacturaField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property PeriodoLiquidacion() As RegistroRespuestaConsultaFactInformadasClienteTypePeriodoLiquidacion
        Get
            Return Me.periodoLiquidacionField
        End Get
        Set
            Me.periodoLiquidacionField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property DatosFacturaInformadaCliente() As FacturaRespuestaInformadaClienteType
        Get
            Return Me.datosFacturaInformadaClienteField
        End Get
        Set
            Me.datosFacturaInformadaClienteField = value
        End Set
    End Property
    
    '''<remarks/>
    Public Property Cliente() As PersonaFisicaJuridicaUnicaESType
        Get
            Return Me.clienteField
        End Get
        Set
            Me.clienteField = value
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
End Namespace
