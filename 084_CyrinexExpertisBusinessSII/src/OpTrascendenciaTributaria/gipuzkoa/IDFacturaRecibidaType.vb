' Identifies a received invoice by issuer, series number and issue date, and serves as the
' IDFactura of RegistroRespuestaConsultaRecibidasType. XmlSerializer maps it in the
' SuministroInformacion.xsd namespace. The issuer is a nested IDFacturaRecibidaTypeIDEmisorFactura
' that carries either an NIF string or an IDOtroType, and all other members are text passed
' straight through their properties.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>
    Public Class IDFacturaRecibidaType

        ''' <summary>
        ''' This is a wrapper object, not the identifier itself: callers set its Item to an NIF
        ''' string or an IDOtroType.
        ''' </summary>
        Private iDEmisorFacturaField As IDFacturaRecibidaTypeIDEmisorFactura
        Private numSerieFacturaEmisorField As String
        ''' <summary>
        ''' Kept separate from NumSerieFacturaEmisor. Nothing here requires or checks that the two
        ''' relate, and either may be left Nothing to omit its element.
        ''' </summary>
        Private numSerieFacturaEmisorResumenFinField As String
        Private fechaExpedicionFacturaEmisorField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"
        Public Overloads Property IDEmisorFactura() As IDFacturaRecibidaTypeIDEmisorFactura
            Get
                Return Me.iDEmisorFacturaField
            End Get
            Set(ByVal Value As IDFacturaRecibidaTypeIDEmisorFactura)
                Me.iDEmisorFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property NumSerieFacturaEmisor() As String
            Get
                Return Me.numSerieFacturaEmisorField
            End Get
            Set(ByVal Value As String)
                Me.numSerieFacturaEmisorField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property NumSerieFacturaEmisorResumenFin() As String
            Get
                Return Me.numSerieFacturaEmisorResumenFinField
            End Get
            Set(ByVal Value As String)
                Me.numSerieFacturaEmisorResumenFinField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property FechaExpedicionFacturaEmisor() As String
            Get
                Return Me.fechaExpedicionFacturaEmisorField
            End Get
            Set(ByVal Value As String)
                Me.fechaExpedicionFacturaEmisorField = Value
            End Set
        End Property
#End Region


    End Class
End Namespace
