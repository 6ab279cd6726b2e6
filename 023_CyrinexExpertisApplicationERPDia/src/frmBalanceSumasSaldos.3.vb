' Sets up the range filters of a trial-balance form, keeping the cost-centre bounds and the
' analytic-level combos consistent. SettingNivelesAnalitica reads how many analytic levels exist,
' loads each level's combos up to that count, and then calls HabilitarControlesNivelAnalitica.
' That method reads the shared level count and the cost-centre bounds to decide which level frames
' are usable. So the loading must run first, or the enabling works from whatever the count field
' already holds.
#Region " Imports "

Imports cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports cyrinex.Expertis.Engine.Comunicaciones
Imports cyrinex.Expertis.Engine.UI.Reporting
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.General
Imports cyrinex.Expertis.Engine.DatabaseServices

#End Region

Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Partial Public Class frmBalanceSumasSaldos
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

#Region "atributos"
#End Region

#Region " ' Members set by Winforms Designer "

#End Region

#Region "eventos COMBOS "
    Protected Overridable Sub cboCentroGestionDesde_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCentroGestionDesde.Validated
        ' Appending String.Empty makes a null value measure as length 0. For example, Desde "CG01"
        ' with Hasta empty sets Hasta to "CG01", giving a one-centre range; a Hasta already set,
        ' say "CG05", is kept.
        If Len(cboCentroGestionDesde.Value & String.Empty) > 0 AndAlso Len(cboCentroGestionHasta.Value & String.Empty) = 0 Then
            cboCentroGestionHasta.Value = cboCentroGestionDesde.Value
        End If
    End Sub
#End Region

#Region "métodos de COMBOS"
    Protected Overridable Sub HabilitarControlesNivelAnalitica()
        ' Level filters apply only once at least one cost-centre bound is filled.
        If Length(cboCCosteD.Value) <> 0 OrElse Length(cboCCosteH.Value) <> 0 Then
            ' Each frame opens only if that level exists. With 3 levels, frames 1 to 3 are enabled
            ' and frames 4 and 5 stay disabled.
            FraNivelAnalit1.Enabled = mNumNivelesAnalitica >= 1
            FraNivelAnalit2.Enabled = mNumNivelesAnalitica >= 2
            FraNivelAnalit3.Enabled = mNumNivelesAnalitica >= 3
            FraNivelAnalit4.Enabled = mNumNivelesAnalitica >= 4
            FraNivelAnalit5.Enabled = mNumNivelesAnalitica = 5
        Else
            ' With no cost-centre bound, every level bound is reset to DBNull so that no hidden
            ' level values remain once the frames are disabled.
            cboNivel1AnalitD.Value = System.DBNull.Value
            cboNivel1AnalitH.Value = System.DBNull.Value
            cboNivel2AnalitD.Value = System.DBNull.Value
            cboNivel2AnalitH.Value = System.DBNull.Value
            cboNivel3AnalitD.Value = System.DBNull.Value
            cboNivel3AnalitH.Value = System.DBNull.Value
            cboNivel4AnalitD.Value = System.DBNull.Value
            cboNivel4AnalitH.Value = System.DBNull.Value
            cboNivel5AnalitD.Value = System.DBNull.Value
            cboNivel5AnalitH.Value = System.DBNull.Value
            FraNivelAnalit1.Enabled = False
            FraNivelAnalit2.Enabled = False
            FraNivelAnalit3.Enabled = False
            FraNivelAnalit4.Enabled = False
            FraNivelAnalit5.Enabled = False
        End If
    End Sub

    Protected Overridable Sub SettingNivelesAnalitica()
        ' This count drives both which combos get data below and which frames the enabling step
        ' may open.
        mNumNivelesAnalitica = New Parametro().NivelesDeAnalitica()
        If mNumNivelesAnalitica >= 1 Then
            Dim f As New Filter
                ' Restricts CentroCosteAnalitica rows with an IsNullFilterItem on this level's
                ' IDAnalitica1 column, passing False.
                f.Add(New IsNullFilterItem("IDAnalitica1", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica().Filter(f, Nothing, Nothing)
            ' Both the from and to combos share one DataTable instance.
            cboNivel1AnalitD.DataSource = dt
            cboNivel1AnalitH.DataSource = dt
        End If
        If mNumNivelesAnalitica >= 2 Then
            Dim f As New Filter
                f.Add(New IsNullFilterItem("IDAnalitica2", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica().Filter(f, Nothing, Nothing)
            cboNivel2AnalitD.DataSource = dt
            cboNivel2AnalitH.DataSource = dt
        End If
        If mNumNivelesAnalitica >= 3 Then
            Dim f As New Filter
                f.Add(New IsNullFilterItem("IDAnalitica3", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica().Filter(f, Nothing, Nothing)
            cboNivel3AnalitD.DataSource = dt
            cboNivel3AnalitH.DataSource = dt
        End If
        If mNumNivelesAnalitica >= 4 Then
            Dim f As New Filter
                f.Add(New IsNullFilterItem("IDAnalitica4", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica().Filter(f, Nothing, Nothing)
            cboNivel4AnalitD.DataSource = dt
            cboNivel4AnalitH.DataSource = dt
        End If
        If mNumNivelesAnalitica >= 5 Then
            Dim f As New Filter
                f.Add(New IsNullFilterItem("IDAnalitica5", False))
            Dim dt As DataTable = New Cyrinex.Expertis.Business.Financiero.CentroCosteAnalitica().Filter(f, Nothing, Nothing)
            cboNivel5AnalitD.DataSource = dt
            cboNivel5AnalitH.DataSource = dt
        End If

        ' Runs after the data sources are assigned, so the frame states match the new level count.
        HabilitarControlesNivelAnalitica()
    End Sub

#End Region

End Class
End Namespace
