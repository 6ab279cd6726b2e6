' Carries one VAT breakdown line of a service supply: rate, taxable base and charged quota. All
' three are strings, which XmlSerializer writes as element text without parsing or rounding.
' Arrays of this type form the DetalleIVA items of SujetaPrestacionTypeNoExenta. Unlike
' DetalleIVAEmitidaType, it has no equivalence-surcharge pair.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Xml.Serialization

Namespace PagosRecibidos.gipuzkoa
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute([Namespace]:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DetalleIVAEmitidaPrestacionType

    ''' <summary>
    ''' A Nothing value omits the element. Formatting the decimals is left to whoever fills the
    ''' object.
    ''' </summary>
    Private tipoImpositivoField As String

    Private baseImponibleField As String

    Private cuotaRepercutidaField As String

    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set(ByVal value As String)
            Me.tipoImpositivoField = value
        End Set
    End Property

    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set(ByVal value As String)
            Me.baseImponibleField = value
        End Set
    End Property

    Public Property CuotaRepercutida() As String
        Get
            Return Me.cuotaRepercutidaField
        End Get
        Set(ByVal value As String)
            Me.cuotaRepercutidaField = value
        End Set
    End Property
End Class
End Namespace
