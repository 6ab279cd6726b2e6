' Holds the three rectified amounts that FacturaRespuestaType exposes through
' ImporteRectificacion, mapped by XmlSerializer into the SuministroInformacion.xsd namespace. The
' accessors pass text straight through, so no sum, sign or number format is worked out or checked
' here, and any member left Nothing is omitted from the XML.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>
    Public Class DesgloseRectificacionType

        ''' <summary>
        ''' Amounts stay as text: a value such as 100.50 is stored and serialized exactly as the
        ''' caller gave it, and no decimal conversion or rounding is done here.
        ''' </summary>
        Private baseRectificadaField As String
        Private cuotaRectificadaField As String
        Private cuotaRecargoRectificadoField As String

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"

        '''<remarks/>
        Public Overloads Property BaseRectificada() As String
            Get
                Return Me.baseRectificadaField
            End Get
            Set(ByVal Value As String)
                Me.baseRectificadaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property CuotaRectificada() As String
            Get
                Return Me.cuotaRectificadaField
            End Get
            Set(ByVal Value As String)
                Me.cuotaRectificadaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property CuotaRecargoRectificado() As String
            Get
                Return Me.cuotaRecargoRectificadoField
            End Get
            Set(ByVal Value As String)
                Me.cuotaRecargoRectificadoField = Value
            End Set
        End Property
#End Region
    End Class
End Namespace
