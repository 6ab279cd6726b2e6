' Splits a breakdown into a subject part and a not-subject part. It serves both as the
' DesgloseFactura choice in the supplier breakdown and as the Entrega part of TipoConDesgloseType.
Option Compare Text
Imports System.Xml.Serialization


Namespace PagosRecibidos.gipuzkoa
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
    Public Class TipoSinDesgloseType

        ''' <summary>
        ''' Both members are optional references: Nothing omits the element, and the class allows
        ''' both to be set at the same time.
        ''' </summary>
        Private sujetaField As SujetaType

        Private noSujetaField As NoSujetaType

        Public Property Sujeta() As SujetaType
            Get
                Return Me.sujetaField
            End Get
            Set(ByVal value As SujetaType)
                Me.sujetaField = value
            End Set
        End Property

        Public Property NoSujeta() As NoSujetaType
            Get
                Return Me.noSujetaField
            End Get
            Set(ByVal value As NoSujetaType)
                Me.noSujetaField = value
            End Set
        End Property
    End Class
End Namespace
