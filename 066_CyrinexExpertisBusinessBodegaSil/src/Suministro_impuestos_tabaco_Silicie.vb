' Holder classes that pass submission data between steps. DataGetAsientosImpuestosTabaco pairs an
' array of AsientoST1TyPe entries with an array of Guid identifiers.
' DataSuministroImpuestosTabacoResult pairs one IEST1V1Ent request with identifiers and a
' LogProcess. DataSuministroImpuestosTabacoResultSrv groups several such results under one service
' URL. None of the classes validates what it is given, and arrays are stored by reference.
Imports System.Web.Services

#Region " data "

''' <summary>
''' Unlike the two classes below, this one is not marked Serializable, so runtime serialization that
''' requires the attribute rejects it.
''' </summary>
Public Class DataGetAsientosImpuestosTabaco

    Private _asientosSilicie As ImpuestosTabacoSuministro.AsientoST1TyPe()
    Private _idAsientos As Guid()

    ''' <summary>
    ''' Both arrays are stored through the properties as given, and their lengths are not compared.
    ''' </summary>
    Public Sub New(ByVal asientosSilicie As ImpuestosTabacoSuministro.AsientoST1TyPe(), ByVal idAsientos As Guid())
        Me.AsientosSilicie = asientosSilicie
        Me.IdAsientos = idAsientos
    End Sub

#Region " Propiedades "

    Public Property AsientosSilicie() As ImpuestosTabacoSuministro.AsientoST1TyPe()
        Get
            Return _asientosSilicie
        End Get
        Set(ByVal Value As ImpuestosTabacoSuministro.AsientoST1TyPe())
            _asientosSilicie = Value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal Value As Guid())
            _idAsientos = Value
        End Set
    End Property

#End Region

End Class

<Serializable()> _
Public Class DataSuministroImpuestosTabacoResult

    Private _asientos As ImpuestosTabacoSuministro.IEST1V1Ent
    Private _idAsientos As Guid()
    ''' <summary>
    ''' Not set by the constructor, so it stays Nothing until a caller assigns it.
    ''' </summary>
    Private _log As General.LogProcess

    Public Sub New(ByVal asientos As ImpuestosTabacoSuministro.IEST1V1Ent, ByVal idAsientos As Guid())
        Me.Asientos = asientos
        Me.IdAsientos = idAsientos
    End Sub

#Region " Propiedades "

    Public Property Asientos() As ImpuestosTabacoSuministro.IEST1V1Ent
        Get
            Return _asientos
        End Get
        Set(ByVal Value As ImpuestosTabacoSuministro.IEST1V1Ent)
            _asientos = Value
        End Set
    End Property

    Public Property IdAsientos() As Guid()
        Get
            Return _idAsientos
        End Get
        Set(ByVal Value As Guid())
            _idAsientos = Value
        End Set
    End Property

    Public Property Log() As General.LogProcess
        Get
            Return _log
        End Get
        Set(ByVal Value As General.LogProcess)
            _log = Value
        End Set
    End Property

#End Region

End Class

''' <summary>
''' Groups results by the endpoint URL they are sent to.
''' </summary>
<Serializable()> _
Public Class DataSuministroImpuestosTabacoResultSrv

#Region " Atributos "

    Private _urlServicio As String
    ''' <summary>
    ''' Starts as Nothing; callers must assign an array before iterating it.
    ''' </summary>
    Private _asientosEnvio() As DataSuministroImpuestosTabacoResult

#End Region

#Region " Propiedades "

    Public Property UrlServicio() As String
        Get
            Return _urlServicio
        End Get
        Set(ByVal Value As String)
            _urlServicio = Value
        End Set
    End Property

    Public Property AsientosEnvio() As DataSuministroImpuestosTabacoResult()
        Get
            Return _asientosEnvio
        End Get
        Set(ByVal Value As DataSuministroImpuestosTabacoResult())
            _asientosEnvio = Value
        End Set
    End Property

#End Region

End Class

#End Region
