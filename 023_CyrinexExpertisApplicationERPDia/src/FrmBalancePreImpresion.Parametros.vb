Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
    Partial Public Class FrmBalancePreImpresion

        ''' <summary>
        ''' The request for the custom balance chosen, from the dialog's choices: the report, the
        ''' year, by months or accumulated, by periods or by dates, entry or closing date, currency A
        ''' or B, the management and cost centre ranges and analytic levels, and the extra columns.
        ''' It also keeps the ranges' values and descriptions, the periods' descriptions and the
        ''' currency's text and decimals for the report's titles.
        ''' </summary>
        Protected Overridable Function PrepararParametros() As BalancePersonalizadoInfoRequest
            Dim r As New BalancePersonalizadoInfoRequest
            r.IDBalance = Me.advIDInforme.Text
            r.EjercicioActual = mstrEjercicioActual
            If Not Me.advIDInforme.SelectedRow() Is Nothing Then
                r.TipoBalance = Me.advIDInforme.SelectedRow().Item("TipoBalance")
                r.PorCambioPatrimonio = (r.TipoBalance = enumbpTipoBalance.Patrimonio)
            End If
            r.TipoInforme = IIf(Me.rbtAcumulado.Checked, enumbpTipoInforme.Acumulativo, enumbpTipoInforme.PorMeses)

            If Me.rbtOptFechas.Checked Then
                r.TipoPeriodo = enumbpTipoPeriodo.PorFecha
                r.FechaDesde = CDate(Me.cbxFechaDesde.Value)
                r.FechaHasta = CDate(Me.cbxFechaHasta.Value)
                mstrPeriodoDesde = Format(r.FechaDesde, "d")
                mstrPeriodoHasta = Format(r.FechaHasta, "d")
            Else
                r.TipoPeriodo = enumbpTipoPeriodo.PorPeriodo
                r.MesDesde = CInt(Nz(Me.advPeriodoDesde.Text, 0))
                r.MesHasta = CInt(Nz(Me.advPeriodoHasta.Text, 0))
                If Not Me.advPeriodoDesde.SelectedRow() Is Nothing Then mstrPeriodoDesde = Me.advPeriodoDesde.SelectedRow()("DescMesCierre") & String.Empty
                If Not Me.advPeriodoHasta.SelectedRow() Is Nothing Then mstrPeriodoHasta = Me.advPeriodoHasta.SelectedRow()("DescMesCierre") & String.Empty
            End If
            r.TipoFecha = IIf(Me.rbtFCierre.Checked, enumbpTipoFecha.FechaCierre, enumbpTipoFecha.FechaApunte)

            If Me.rbtMonedaB.Checked Then
                r.TipoMoneda = enumbpTipoMoneda.MonedaB
                Dim mb As Business.General.MonedaInfo = ExpertisApp.ExecuteTask(Of Date, Business.General.MonedaInfo)(AddressOf Business.General.Moneda.MonedaB, Date.MinValue)
                mstrDescMoneda = mb.Texto : mintNumDecimales = mb.NDecimalesImporte
            Else
                r.TipoMoneda = enumbpTipoMoneda.MonedaA
                Dim ma As Business.General.MonedaInfo = ExpertisApp.ExecuteTask(Of Date, Business.General.MonedaInfo)(AddressOf Business.General.Moneda.MonedaA, Date.MinValue)
                mstrDescMoneda = ma.Texto : mintNumDecimales = ma.NDecimalesImporte
            End If

            r.CGestionDesde = Me.cboCentroGestionDesde.Value & String.Empty
            r.CGestionHasta = Me.cboCentroGestionHasta.Value & String.Empty
            r.CGestionDesdeDesc = Me.cboCentroGestionDesde.Text & String.Empty
            r.CGestionHastaDesc = Me.cboCentroGestionHasta.Text & String.Empty
            mstrCGestionD = r.CGestionDesde : mstrCGestionH = r.CGestionHasta
            mstrCGestionDDesc = r.CGestionDesdeDesc : mstrCGestionHDesc = r.CGestionHastaDesc

            r.CCosteDesde = Me.cboCCosteD.Value & String.Empty
            r.CCosteHasta = Me.cboCCosteH.Value & String.Empty
            r.CCosteDesdeDesc = Me.cboCCosteD.Text & String.Empty
            r.CCosteHastaDesc = Me.cboCCosteH.Text & String.Empty
            mstrCCosteD = r.CCosteDesde : mstrCCosteH = r.CCosteHasta
            mstrCCosteDDesc = r.CCosteDesdeDesc : mstrCCosteHDesc = r.CCosteHastaDesc

            r.NivelAnalitica1Desde = Me.NivelAnalitica1D : r.NivelAnalitica1Hasta = Me.cboNivel1AnalitH.Value & String.Empty
            r.NivelAnalitica2Desde = Me.cboNivel2AnalitD.Value & String.Empty : r.NivelAnalitica2Hasta = Me.cboNivel2AnalitH.Value & String.Empty
            r.NivelAnalitica3Desde = Me.cboNivel3AnalitD.Value & String.Empty : r.NivelAnalitica3Hasta = Me.cboNivel3AnalitH.Value & String.Empty
            r.NivelAnalitica4Desde = Me.cboNivel4AnalitD.Value & String.Empty : r.NivelAnalitica4Hasta = Me.cboNivel4AnalitH.Value & String.Empty
            r.NivelAnalitica5Desde = Me.cboNivel5AnalitD.Value & String.Empty : r.NivelAnalitica5Hasta = Me.cboNivel5AnalitH.Value & String.Empty

            r.ColumnaAñoAnterior = Me.chkComparaAñoAnterior.Checked
            r.ColumnaAcumulado = Me.chkAñadirColAcumulados.Checked
            r.ColumnaPorcentaje = Me.chkAñadirColumnaPorcentaje.Checked
            r.ColumnaPresupuesto = Me.chkComparaPresupuesto.Checked
            r.ColumnaNotas = Me.chkMostrarNotasMemoria.Checked
            r.MostrarVariaciones = Me.chkMostrarVariaciones.Checked
            r.MostrarDetalle = Me.chkMostrarDetalle.Checked
            r.EjercicioTributario = Me.ChkEjercicioTributario.Checked
            Return r
        End Function

    End Class
End Namespace
