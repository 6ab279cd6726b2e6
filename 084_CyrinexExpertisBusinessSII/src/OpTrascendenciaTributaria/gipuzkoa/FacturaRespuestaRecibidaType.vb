' Extends FacturaRespuestaType with further members, mapped by XmlSerializer into the
' RespuestaConsultaLR.xsd namespace and reached from RegistroRespuestaConsultaRecibidasType
' through DatosFacturaRecibida. DesgloseFacturaRecibidasType carries the DetalleIVA rows,
' Contraparte holds a PersonaFisicaJuridicaType and Pagos holds a FacturaARType, while
' FechaRegContable and CuotaDeducible are plain text. As in the base class, the accessors only
' store and return references, so shared objects are not copied.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/RespuestaConsultaLR.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>
    Public Class FacturaRespuestaRecibidaType
        Inherits FacturaRespuestaType

        ''' <summary>
        ''' Nested object holding both DetalleIVA arrays; when it is Nothing, the serializer writes
        ''' no DesgloseFactura element.
        ''' </summary>
        Private desgloseFacturaField As DesgloseFacturaRecibidasType
        Private contraparteField As PersonaFisicaJuridicaType
        Private fechaRegContableField As String
        ''' <summary>
        ''' Stored as text with no link to the DetalleIVA rows: nothing here totals CuotaSoportada
        ''' values to derive or check it.
        ''' </summary>
        Private cuotaDeducibleField As String
        Private pagosField As FacturaARType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"

        Public Overloads Property DesgloseFactura() As DesgloseFacturaRecibidasType
            Get
                Return Me.desgloseFacturaField
            End Get
            Set(ByVal Value As DesgloseFacturaRecibidasType)
                Me.desgloseFacturaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property Contraparte() As PersonaFisicaJuridicaType
            Get
                Return Me.contraparteField
            End Get
            Set(ByVal Value As PersonaFisicaJuridicaType)
                Me.contraparteField = Value
            End Set
        End Property


        '''<remarks/>
        Public Overloads Property FechaRegContable() As String
            Get
                Return Me.fechaRegContableField
            End Get
            Set(ByVal Value As String)
                Me.fechaRegContableField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property CuotaDeducible() As String
            Get
                Return Me.cuotaDeducibleField
            End Get
            Set(ByVal Value As String)
                Me.cuotaDeducibleField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property Pagos() As FacturaARType
            Get
                Return Me.pagosField
            End Get
            Set(ByVal Value As FacturaARType)
                Me.pagosField = Value
            End Set
        End Property

#End Region


    End Class
End Namespace
