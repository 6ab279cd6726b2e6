' Holds the DesgloseFactura breakdown chosen through
' FacturaRespuestaInformadaProveedorTypeTipoDesglose, mapped by XmlSerializer in the
' SuministroInformacion.xsd namespace. It has a Sujeta member and a NoSujeta member, each stored
' and returned by reference.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.ComponentModel.DesignerCategoryAttribute("code"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018")>
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Nothing here checks which of the two members is set, so a caller may fill both, one or
        ''' neither.
        ''' </summary>
        Private sujetaField As SujetaType
        Private noSujetaField As NoSujetaType

        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()
        End Sub
#Region "Propiedades extendidas de Engine"

        '''<remarks/>
        Public Overloads Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal Value As SujetaType)
                Me.sujetaField = Value
            End Set
        End Property

        '''<remarks/>
        Public Overloads Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal Value As NoSujetaType)
                Me.noSujetaField = Value
            End Set
        End Property
#End Region

    End Class
End Namespace
