Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute()>
    Public Class RegistroRespuestaConsultaRecibidasType

        Private iDFacturaField As IDFacturaRecibidaType
        ''' <summary>
        ''' Typed as the derived FacturaRespuestaRecibidaType, so a
        ''' FacturaRespuestaInformadaProveedorType cannot be assigned here even though both share a
        ''' base.
        ''' </summary>
        Private datosFacturaRecibidaField As FacturaRespuestaRecibidaType
        Private datosPresentacionField As DatosPresentacion2Type
        Private estadoFacturaField As EstadoFacturaType
        Private datosDescuadreContraparteField As DatosDescuadreContraparteType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            ' Creates a record with all five members at their defaults; nothing here requires any
            ' member to be set before serializing.
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"
        Public Overloads Property IDFactura() As IDFacturaRecibidaType
            Get
                Return Me.iDFacturaField
            End Get
            Set(ByVal Value As IDFacturaRecibidaType)
                Me.iDFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property DatosFacturaRecibida() As FacturaRespuestaRecibidaType
            Get
                Return Me.datosFacturaRecibidaField
            End Get
            Set(ByVal Value As FacturaRespuestaRecibidaType)
                Me.datosFacturaRecibidaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property DatosPresentacion() As DatosPresentacion2Type
            Get
                Return Me.datosPresentacionField
            End Get
            Set(ByVal Value As DatosPresentacion2Type)
                Me.datosPresentacionField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property EstadoFactura() As EstadoFacturaType
            Get
                Return Me.estadoFacturaField
            End Get
            Set(ByVal Value As EstadoFacturaType)
                Me.estadoFacturaField = Value
            End Set
        End Property


        '''<remarks/>
        Public Overloads Property DatosDescuadreContraparte() As DatosDescuadreContraparteType
            Get
                Return Me.datosDescuadreContraparteField
            End Get
            Set(ByVal Value As DatosDescuadreContraparteType)
                Me.datosDescuadreContraparteField = Value
            End Set
        End Property
#End Region


    End Class
End Namespace
