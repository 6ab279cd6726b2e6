' Loads and saves the local-database synchronisation settings that a management centre keeps for
' one TPV machine, with Option Compare Text making string comparisons in this file
' case-insensitive. DataFilMaquinaSinc identifies the machine by centre and machine GUID.
' LoadParametrosMaquinaSincTPV filters PCCentroGestion on both keys and copies the first matching
' row into a dataConexionLocalTPV. SaveParametrosMaquinaSincTPV writes such an object back to the
' row found by its DatosMaquina keys, so DatosMaquina must be set first, as the load does.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.TPV
Imports System.Guid

Public Class ParametrosConexionLocalTPV

#Region "Métodos Públicos"

    Public Class DataFilMaquinaSinc

        Sub New()

        End Sub

        ''' <summary>
        ''' IDCierre defaults to 0. IDTPV is filled from the DescMaquina of the xMachine row with
        ''' this GUID, and stays Nothing when no such row exists.
        ''' </summary>
        Sub New(ByVal IDCentroGestion As String, ByVal IDMaquina As Guid, Optional ByVal IDCierre As Integer = 0)
            Me.IDCentroGestion = IDCentroGestion
            Me.IDMaquina = IDMaquina
            Me.IDCierre = IDCierre

            Dim dtMaquina As DataTable = (New DataEngine).Filter("xMachine", New GuidFilterItem("IDMaquina", IDMaquina), "DescMaquina", , , True)
            If Not dtMaquina Is Nothing AndAlso dtMaquina.Rows.Count > 0 Then
                Me.IDTPV = dtMaquina.Rows(0).Item("DescMaquina")
            End If
        End Sub

        Public IDCentroGestion As String
        Public IDMaquina As Guid
        Public IDTPV As String
        Public IDCierre As Integer

        ''' <summary>The same machine as the business part's synchronisation (086 SincronizacionTPV) takes it.</summary>
        Public Function ParaSincronizacion() As Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc
            ' Only the centre, machine GUID and IDTPV are copied; IDCierre is not carried over.
            Dim d As New Business.TPV.ParametrosConexionLocalTPV.DataFilMaquinaSinc
            d.IDCentroGestion = Me.IDCentroGestion
            d.IDMaquina = Me.IDMaquina
            d.IDTPV = Me.IDTPV
            Return d
        End Function
    End Class

    ''' <summary>
    ''' Throws instead of returning an empty object when the centre has no row for the machine, so
    ''' callers can rely on every field having come from the database.
    ''' </summary>
    Public Function LoadParametrosMaquinaSincTPV(ByVal data As DataFilMaquinaSinc) As dataConexionLocalTPV

        Dim dataConexLocal As New dataConexionLocalTPV
        Dim f As New Filter
        Dim dt As DataTable
        Dim obj As PCCentroGestion

        f.Add("IDMaquina", data.IDMaquina)
        f.Add("IDCentroGestion", data.IDCentroGestion)
        obj = New PCCentroGestion
        dt = obj.Filter(f)

        ' When several rows match, only the first is read.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            dataConexLocal.DatosMaquina = data
            ' Text columns fall back to an empty string, the date to Date.MinValue and the three
            ' tariff flags to False through Nz; SeguridadIntLocalSinc and SincronizarBDLocal are
            ' read directly.
            dataConexLocal.ServerName = Nz(dt.Rows(0).Item("ServidorLocalSinc"), String.Empty)
            dataConexLocal.DataBase = Nz(dt.Rows(0).Item("BaseDatosLocalSinc"), String.Empty)
            dataConexLocal.IntegratedSecurity = dt.Rows(0).Item("SeguridadIntLocalSinc")
            dataConexLocal.User = Nz(dt.Rows(0).Item("UsuarioBDLocalSinc"), String.Empty)
            dataConexLocal.Password = Nz(dt.Rows(0).Item("PasswordBDLocalSinc"), String.Empty)
            dataConexLocal.SincronizarBDLocal = dt.Rows(0).Item("SincronizarBDLocal")
            dataConexLocal.FechaUltimaSincronizacion = Nz(dt.Rows(0).Item("FechaUltimaSincronizacion"), Date.MinValue)
            dataConexLocal.SincTarifaCentroGest = Nz(dt.Rows(0).Item("SincTarifaCentroGest"), False)
            dataConexLocal.SincArticulosTarifa = Nz(dt.Rows(0).Item("SincArticulosTarifa"), False)
            dataConexLocal.SincTarifaCompleta = Nz(dt.Rows(0).Item("SincTarifaCompleta"), False)

        Else
            ' The translated message is built from its pipe-separated parts, with a line break and
            ' the centre ID inserted.
            Throw New Exception(ExpertisApp.Traslate("No se han encontrado datos configurados para el modo desconectado.|Centro Gestión: |.", vbNewLine, data.IDCentroGestion))
        End If

        Return dataConexLocal
    End Function

    Public Sub SaveParametrosMaquinaSincTPV(ByVal data As dataConexionLocalTPV)
        Dim f As New Filter
        Dim dt As DataTable
        Dim obj As PCCentroGestion

        f.Add("IDMaquina", data.DatosMaquina.IDMaquina)
        f.Add("IDCentroGestion", data.DatosMaquina.IDCentroGestion)
        obj = New PCCentroGestion
        dt = obj.Filter(f)

        ' When no row matches, nothing is written and no error is raised, unlike the load.
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            dt.Rows(0).Item("ServidorLocalSinc") = data.ServerName
            dt.Rows(0).Item("BaseDatosLocalSinc") = data.DataBase
            dt.Rows(0).Item("SeguridadIntLocalSinc") = data.IntegratedSecurity
            dt.Rows(0).Item("UsuarioBDLocalSinc") = data.User
            dt.Rows(0).Item("PasswordBDLocalSinc") = data.Password
            dt.Rows(0).Item("SincronizarBDLocal") = data.SincronizarBDLocal
            dt.Rows(0).Item("FechaUltimaSincronizacion") = data.FechaUltimaSincronizacion
            dt.Rows(0).Item("SincTarifaCentroGest") = data.SincTarifaCentroGest
            dt.Rows(0).Item("SincArticulosTarifa") = data.SincArticulosTarifa
            dt.Rows(0).Item("SincTarifaCompleta") = data.SincTarifaCompleta
            ' Update persists the edited first row through the same PCCentroGestion object that
            ' read it.
            obj.Update(dt)

        End If
    End Sub

#End Region

End Class

''' <summary>
''' Holds one machine's connection and synchronisation settings, with each field matching one
''' PCCentroGestion column used by the load and the save.
''' </summary>
Public Class dataConexionLocalTPV
    Public DatosMaquina As ParametrosConexionLocalTPV.DataFilMaquinaSinc
    Public ServerName As String
    Public DataBase As String
    Public IntegratedSecurity As Boolean
    Public User As String
    Public Password As String
    Public SincronizarBDLocal As Boolean
    Public FechaUltimaSincronizacion As Date
    Public SincTarifaCentroGest As Boolean
    Public SincArticulosTarifa As Boolean
    Public SincTarifaCompleta As Boolean
End Class
