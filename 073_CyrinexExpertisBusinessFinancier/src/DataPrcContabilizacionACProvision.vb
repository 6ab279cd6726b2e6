' Holds the process input for provision posting: the base posting data plus the optional IDAlbaran
' list and FechaAlbaran date range.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.BE
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Imports System.Security.Cryptography
Imports Cyrinex.Expertis.Business.Negocio.HCO


<Serializable()> _
Public Class DataPrcContabilizacionACProvision
    Inherits DataPrcContabilizacion

    Public IDAlbaran() As Integer = New Integer() {}
    Public FechaDesde As Date
    Public FechaHasta As Date

    ''' <summary>
    ''' Copies the IDs and both dates from the simulation info so PrepararDatosContabilizar can read
    ''' them from one object.
    ''' </summary>
    Public Sub New(ByVal data As DataSimulacionContableInfoACProvision)
        MyBase.New(data)
        IDAlbaran = data.IDAlbaran
        FechaDesde = data.FechaDesde
        FechaHasta = data.FechaHasta
    End Sub

End Class
