' Holds the simulation request for provision posting, tagged with the
' trfPrcContabilizacionACProvision posting type, with optional IDAlbaran and date range fields.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.DAO
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.XMLFiles
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.EntityTables.Tables
Imports Cyrinex.Expertis.Business.Negocio

<Serializable()> _
Public Class DataSimulacionContableInfoACProvision
    Inherits DataSimulacionContableInfo

    Public IDAlbaran() As Integer = New Integer() {}
    Public FechaDesde As Date
    Public FechaHasta As Date

    ''' <summary>
    ''' The FechaHasta argument is stored as FechaApunte and the FechaHasta field stays at its
    ''' default, so PrepararDatosContabilizar later uses FechaApunte as the upper date.
    ''' </summary>
    Public Sub New(ByVal FechaHasta As Date, ByVal IDAlbaran() As Integer)
        MyBase.New(enumTipoContabilizacion.trfPrcContabilizacionACProvision)
        Me.FechaApunte = FechaHasta
        Me.IDAlbaran = IDAlbaran
    End Sub

End Class
