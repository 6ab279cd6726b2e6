Option Compare Text

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Data.Linq
Imports System.Data.Linq.Mapping


<Global.System.Data.Linq.Mapping.DatabaseAttribute(Name:="xExpertis50DevBodega")> _
Partial Public Class DataClasses1DataContext
    Inherits Global.System.Data.Linq.DataContext
    
    Private Shared mappingSource As MappingSource = New AttributeMappingSource()
    
    #Region "Extensibility Method Definitions"
    Partial Private Sub OnCreated()
    End Sub
    #End Region
    
    Public Sub New()
        MyBase.New(Global.Cyrinex.Expertis.Business.EMCS.My.MySettings.Default.xExpertis50DevBodegaConnectionString, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As String, ByVal mappingSource As MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public Sub New(ByVal connection As System.Data.IDbConnection, ByVal mappingSource As MappingSource)
        MyBase.New(connection, mappingSource)
        OnCreated
    End Sub
    
    Public ReadOnly Property tbDaaLinea() As Table(Of tbDaaLinea)
        Get
            Return Me.GetTable(Of tbDaaLinea)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaDetalleTransporte() As Table(Of tbDaaDetalleTransporte)
        Get
            Return Me.GetTable(Of tbDaaDetalleTransporte)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaDetalleDocumento() As Table(Of tbDaaDetalleDocumento)
        Get
            Return Me.GetTable(Of tbDaaDetalleDocumento)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaLineaOperacion() As Table(Of tbDaaLineaOperacion)
        Get
            Return Me.GetTable(Of tbDaaLineaOperacion)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaLineaPaquete() As Table(Of tbDaaLineaPaquete)
        Get
            Return Me.GetTable(Of tbDaaLineaPaquete)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaControlEMCS() As Table(Of tbDaaControlEMCS)
        Get
            Return Me.GetTable(Of tbDaaControlEMCS)
        End Get
    End Property
    
    Public ReadOnly Property tbDaaCabecera() As Table(Of tbDaaCabecera)
        Get
            Return Me.GetTable(Of tbDaaCabecera)
        End Get
    End Property
End Class
