' The scheduling options dialog's OK (frmConfigure): the options chosen become the configuration that
' Configure returns.
Partial Public Class frmConfigure

    Private Sub btnAceptar_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim cfg As New OPTConfig
        cfg.OperacionCritica = CType(CInt(Nz(Me.cmbCritico.Value, 0)), OPCritica)
        If cfg.OperacionCritica = OPCritica.Centro Then cfg.IDCentroCritico = Me.advCentro.Text
        ' The start is the day of the date box at the time of the hour box.
        Dim fecha As Date = CDate(Nz(Me.clbFechaInicio.Value, Date.Today)).Date
        Dim hora As Date = CDate(Nz(Me.clbHoraInicio.Value, fecha))
        cfg.FechaInicioProg = fecha.Add(hora.TimeOfDay)
        cfg.AdelantarOF = Me.chkAdelantar.Checked
        cfg.AcercarAUltima = Me.chkAcercar.Checked
        cfg.Animacion = Me.chkAnimacion.Checked
        mConfig = cfg
        blnClose = True
    End Sub

End Class
