' Bundles the two DetalleIVA lists of a received invoice so XmlSerializer can write each list as a
' wrapper element of repeated DetalleIVA children in the SuministroInformacion.xsd namespace.
' FacturaRespuestaRecibidaType reaches it through DesgloseFactura. Both properties hand back and
' store the arrays themselves rather than copies, so changing an element of a returned array
' changes this object.
Option Compare Text
Option Strict Off


Imports Cyrinex.Expertis.Business.SII.OpTrascendenciaTributaria.gipuzkoa
Namespace OpTrascendenciaTributaria.gipuzkoa
    <System.SerializableAttribute(),
     System.Diagnostics.DebuggerStepThroughAttribute(),
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd"),
     System.ComponentModel.DesignerCategoryAttribute("code")>
    Public Class DesgloseFacturaRecibidasType

        Private inversionSujetoPasivoField() As DetalleIVARecibida2Type
        Private desgloseIVAField() As DetalleIVARecibidaType

        '''<remarks/>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>
        Public Sub New()
            MyBase.New()

        End Sub
#Region "Propiedades extendidas de Engine"
        ''' <summary>
        ''' Items become DetalleIVA elements inside an InversionSujetoPasivo wrapper. Because
        ''' IsNullable is False, a Nothing item is skipped rather than written as nil, and a Nothing
        ''' array omits the wrapper entirely.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
        Public Overloads Property InversionSujetoPasivo() As DetalleIVARecibida2Type()
            Get
                Return Me.inversionSujetoPasivoField
            End Get
            Set(ByVal Value As DetalleIVARecibida2Type())
                Me.inversionSujetoPasivoField = Value
            End Set
        End Property

        '''<remarks/>
        <System.Xml.Serialization.XmlArrayItemAttribute("DetalleIVA", IsNullable:=False)>
        Public Overloads Property DesgloseIVA() As DetalleIVARecibidaType()
            Get
                Return Me.desgloseIVAField
            End Get
            Set(ByVal Value As DetalleIVARecibidaType())
                Me.desgloseIVAField = Value
            End Set
        End Property
#End Region

    End Class
End Namespace
