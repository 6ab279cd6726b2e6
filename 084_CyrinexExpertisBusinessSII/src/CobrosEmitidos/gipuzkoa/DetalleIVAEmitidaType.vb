' Carries one VAT line for supplies: the rate, the taxable base, the charged quota, and the
' equivalence-surcharge rate and quota. SujetaTypeNoExenta holds an array of these, written as
' DetalleIVA items. The services branch uses DetalleIVAEmitidaPrestacionType instead, which lacks
' the two surcharge fields.
Option Compare Text
Option Strict Off
Option Explicit On

Namespace CobrosEmitidos.gipuzkoa

<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "2.0.50727.8018"),  _
 System.SerializableAttribute(),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Xml.Serialization.XmlTypeAttribute(Namespace:="https://egoitza.gipuzkoa.eus/ogasuna/sii/ficheros/SuministroInformacion.xsd")>  _
Public Class DetalleIVAEmitidaType
    
    ''' <summary>
    ''' No arithmetic links these fields. Setting a rate and a base does not fill in
    ''' CuotaRepercutida, so callers must supply a consistent quota themselves.
    ''' </summary>
    Private tipoImpositivoField As String
    
    Private baseImponibleField As String
    
    Private cuotaRepercutidaField As String
    
    ''' <summary>
    ''' The surcharge values have no Specified flag. Because they are strings, leaving them Nothing
    ''' is what keeps their elements out of the XML.
    ''' </summary>
    Private tipoRecargoEquivalenciaField As String
    
    Private cuotaRecargoEquivalenciaField As String
    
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
    
    Public Property TipoRecargoEquivalencia() As String
        Get
            Return Me.tipoRecargoEquivalenciaField
        End Get
        Set
            Me.tipoRecargoEquivalenciaField = value
        End Set
    End Property
    
    Public Property CuotaRecargoEquivalencia() As String
        Get
            Return Me.cuotaRecargoEquivalenciaField
        End Get
        Set
            Me.cuotaRecargoEquivalenciaField = value
        End Set
    End Property
End Class

End Namespace
