' Carries one VAT line for services: the rate, the taxable base and the charged quota, all as
' strings. SujetaPrestacionTypeNoExenta holds an array of these, written as DetalleIVA items.
' Unlike DetalleIVAEmitidaType, it has no equivalence-surcharge fields.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DetalleIVAEmitidaPrestacionType
    
    ''' <summary>
    ''' Values are kept and written exactly as given, so formatting, such as the decimal separator,
    ''' is the caller's job.
    ''' </summary>
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaRepercutidaField As String
    
    Public Property TipoImpositivo() As String
        Get
            Return Me.tipoImpositivoField
        End Get
        Set
            Me.tipoImpositivoField = value
        End Set
    End Property
    
    Public Property BaseImponible() As String
        Get
            Return Me.baseImponibleField
        End Get
        Set
            Me.baseImponibleField = value
        End Set
    End Property
    
    Public Property CuotaRepercutida() As String
        Get
            Return Me.cuotaRepercutidaField
        End Get
        Set
            Me.cuotaRepercutidaField = value
        End Set
    End Property
End Class

End Namespace
