Partial Public Class CIArqueoCaja

    ''' <summary>
    ''' Closes the till for the centre, till and dates chosen (the close's half of the shared
    ''' close/reopen task, as "Deshacer Arqueo" reopens it): its sales and cash movements are marked
    ''' as counted. Nothing happens until a query has run.
    ''' </summary>
    Private Sub AccionCierreCaja()
        If Not MBlnConsultaLanzada Then Exit Sub
        Dim data As New Business.TPV.General.DataArqueo
        data.IDCentroGestion = Nz(AdvCentroGestion.Value)
        data.IDTPV = Nz(CmbTPV.Text)
        data.FechaDesde = Nz(ClbFechaAlbDesde.Value)
        data.FechaHasta = Nz(ClbFechaAlbHasta.Value)
        data.ModoArqueo = True
        ExpertisApp.ExecuteTask(Of Business.TPV.General.DataArqueo)(AddressOf Business.TPV.General.ArqueoDesArqueo, data)
        ExpertisApp.GenerateMessage("Se ha realizado el cierre.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        Execute()
    End Sub

    ''' <summary>
    ''' Brings the till's local database up to date with the server (the masters the disconnected
    ''' till sells with, changed since its last synchronisation), after the user confirms and only
    ''' with its local connection configured.
    ''' </summary>
    Private Sub AccionSincronizaConBBDDLocal()
        If Length(AdvCentroGestion.Value) = 0 Then
            ExpertisApp.GenerateMessage("Debe de seleccionar el Centro Gestión.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Length(CmbTPV.Text) = 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar una máquina / caja.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim filtro As New ParametrosConexionLocalTPV.DataFilMaquinaSinc(AdvCentroGestion.Value, MIDMaquina, 0)
        Dim conexion As dataConexionLocalTPV = New ParametrosConexionLocalTPV().LoadParametrosMaquinaSincTPV(filtro)
        If ExpertisApp.GenerateMessage("¿Desea sincronizar la base de datos local con el servidor?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) <> DialogResult.Yes Then Exit Sub
        If Not General.ValidarParametrosConexionLocal(conexion) Then
            ExpertisApp.GenerateMessage("Sincronización cancelada.|No prodrá sincronizar hasta que se configure la conexión local.", MessageBoxButtons.OK, MessageBoxIcon.Information, ControlChars.NewLine)
            Exit Sub
        End If
        Dim info As New SincronizacionTPV.infoSincronizacion(AdvCentroGestion.Value, MIDMaquina)
        If Not conexion Is Nothing AndAlso conexion.FechaUltimaSincronizacion <> Date.MinValue Then info.FechaUltimaSincronizacion = conexion.FechaUltimaSincronizacion
        ExpertisApp.ExecuteTask(Of SincronizacionTPV.infoSincronizacion)(AddressOf SincronizacionTPV.PrepararSincronizacion, info)
        ExpertisApp.GenerateMessage("Se ha sincronizado la base de datos local.", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>The copy of the till's local delivery notes to the server run behind the progress window of the final count: the number copied.</summary>
    Private Function CopyAlbaranesProc() As Integer
        Return ProcesoCopiaAlbaranes()
    End Function

End Class
