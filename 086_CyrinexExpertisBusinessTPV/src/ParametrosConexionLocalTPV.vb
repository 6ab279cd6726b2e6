' Reads and writes the per-machine settings for the local database used in disconnected mode. A
' DataFilMaquinaSinc names the machine and the management centre. LoadParametrosMaquinaSincTPV
' uses it to filter PCCentroGestion and copies the connection columns of the first matching row
' into a serializable dataConexionLocalTPV. SaveParametrosMaquinaSincTPV takes that object back,
' finds the same row through its DatosMaquina and writes the fields onto it. Both methods key on
' the pair IDMaquina plus IDCentroGestion, so DatosMaquina must be set before saving.
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

<Serializable()> _
Public Class dataConexionLocalTPV
    ''' <summary>
    ''' Filled by LoadParametrosMaquinaSincTPV only when a row is found;
    ''' SaveParametrosMaquinaSincTPV reads its IDMaquina and IDCentroGestion to find the row again.
    ''' </summary>
    Public DatosMaquina As ParametrosConexionLocalTPV.DataFilMaquinaSinc
    Public ServerName As String
    Public DataBase As String
    Public IntegratedSecurity As Boolean
    Public User As String
    Public Password As String
    Public SincronizarBDLocal As Boolean
    ''' <summary>
    ''' Holds Date.MinValue when the stored value is null.
    ''' </summary>
    Public FechaUltimaSincronizacion As Date

End Class

<Transactional()> _
Public Class ParametrosConexionLocalTPV
    Inherits ContextBoundObject

    ''' <summary>
    ''' Filters PCCentroGestion on both IDMaquina and IDCentroGestion and reads only the first
    ''' returned row, so any further matches are ignored.
    ''' </summary>
    <Task()> Public Shared Function LoadParametrosMaquinaSincTPV(ByVal data As DataFilMaquinaSinc, ByVal services As ServiceProvider) As dataConexionLocalTPV
        Dim oRow As dataConexionLocalTPV = New dataConexionLocalTPV

        Dim odtParametrosMaquinaSinc As DataTable

        Dim objPC As PCCentroGestion
        Dim oFil As New Filter
        oFil.Add("IDMaquina", FilterOperator.Equal, data.IDMaquina)
        oFil.Add("IDCentroGestion", FilterOperator.Equal, data.IDCentroGestion)
        objPC = New PCCentroGestion

        odtParametrosMaquinaSinc = objPC.Filter(oFil)

        ' When nothing matches, the fields keep their defaults and GenerateError is called with
        ' the centre ID as a message argument.
        If Not odtParametrosMaquinaSinc Is Nothing AndAlso odtParametrosMaquinaSinc.Rows.Count > 0 Then
            oRow.DatosMaquina = data
            ' String columns go through Nz, so a null cell becomes an empty string instead of
            ' DBNull.
            oRow.ServerName = Nz(odtParametrosMaquinaSinc.Rows(0)("ServidorLocalSinc"), String.Empty)
            oRow.DataBase = Nz(odtParametrosMaquinaSinc.Rows(0)("BaseDatosLocalSinc"), String.Empty)
            oRow.IntegratedSecurity = CType(odtParametrosMaquinaSinc.Rows(0)("SeguridadIntLocalSinc"), Boolean)
            oRow.User = Nz(odtParametrosMaquinaSinc.Rows(0)("UsuarioBDLocalSinc"), String.Empty)
            oRow.Password = Nz(odtParametrosMaquinaSinc.Rows(0)("PasswordBDLocalSinc"), String.Empty)
            oRow.SincronizarBDLocal = CType(odtParametrosMaquinaSinc.Rows(0)("SincronizarBDLocal"), Boolean)
            ' A null last-sync value is replaced by Date.MinValue before the conversion to Date.
            oRow.FechaUltimaSincronizacion = CType(Nz(odtParametrosMaquinaSinc.Rows(0)("FechaUltimaSincronizacion"), Date.MinValue), Date)
        Else
            'Ticket N°:T20120802.0070
            ApplicationService.GenerateError("No se han encontrado datos configurados para el modo desconectado.|Centro Gestión: |.", vbNewLine, data.IDCentroGestion)
            'Fin Ticket N°:T20120802.0070
        End If

        ' The object is returned whether or not a row matched.
        Return oRow
    End Function

    ''' <summary>
    ''' Updates only the first row that matches the machine and centre. When none exists nothing is
    ''' written and no error is raised, so this never creates a configuration.
    ''' </summary>
    <Task()> Public Shared Sub SaveParametrosMaquinaSincTPV(ByVal data As dataConexionLocalTPV, ByVal services As ServiceProvider)
        Dim odtParametrosMaquinaSinc As DataTable, objPC As PCCentroGestion
        Dim oFil As New Filter

        oFil.Add("IDMaquina", FilterOperator.Equal, data.DatosMaquina.IDMaquina)
        oFil.Add("IDCentroGestion", FilterOperator.Equal, data.DatosMaquina.IDCentroGestion)

        objPC = New PCCentroGestion
        odtParametrosMaquinaSinc = objPC.Filter(oFil)

        If Not odtParametrosMaquinaSinc Is Nothing AndAlso odtParametrosMaquinaSinc.Rows.Count > 0 Then

            odtParametrosMaquinaSinc.Rows(0)("ServidorLocalSinc") = data.ServerName
            odtParametrosMaquinaSinc.Rows(0)("BaseDatosLocalSinc") = data.DataBase
            odtParametrosMaquinaSinc.Rows(0)("SeguridadIntLocalSinc") = data.IntegratedSecurity
            odtParametrosMaquinaSinc.Rows(0)("UsuarioBDLocalSinc") = data.User
            odtParametrosMaquinaSinc.Rows(0)("PasswordBDLocalSinc") = data.Password
            odtParametrosMaquinaSinc.Rows(0)("SincronizarBDLocal") = data.SincronizarBDLocal
            odtParametrosMaquinaSinc.Rows(0)("FechaUltimaSincronizacion") = data.FechaUltimaSincronizacion

            ' All seven columns are overwritten in a single Update, FechaUltimaSincronizacion
            ' included, so a caller must carry over the loaded value to keep it.
            objPC.Update(odtParametrosMaquinaSinc)
        End If

    End Sub

    <Serializable()> _
    Public Class DataFilMaquinaSinc
        Public IDCentroGestion As String
        Public IDMaquina As Guid
        Public IDTPV As String
        Public Sub New()

        End Sub

        ''' <summary>
        ''' Besides storing the two keys, looks up the machine in xMachine and takes its DescMaquina
        ''' as IDTPV; if the machine is not found, IDTPV stays Nothing.
        ''' </summary>
        Public Sub New(ByVal IDCentroGestion As String, ByVal IDMaquina As Guid)
            Me.IDCentroGestion = IDCentroGestion
            Me.IDMaquina = IDMaquina

            Dim odtMaquina As DataTable = New BE.DataEngine().Filter("xMachine", New GuidFilterItem("IDMaquina", IDMaquina), "DescMaquina", Nothing, False, True)
            If Not odtMaquina Is Nothing AndAlso odtMaquina.Rows.Count > 0 Then
                Me.IDTPV = odtMaquina.Rows(0)("DescMaquina")
            End If
        End Sub

    End Class
End Class
