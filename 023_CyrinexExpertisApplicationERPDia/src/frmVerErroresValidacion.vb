' Shows a consolidation validation result as a modal dialog, with one grid per error category:
' user company access, fiscal years, chart of accounts, cost centres and management centres.
' AbrirFormulario binds each table and shows a frame only when its table has rows, then opens the
' dialog. The Load handler, which runs inside ShowDialog, reads those Visible flags to decide
' which frame fills the form. So visibility must be set before ShowDialog is called.
Imports Cyrinex.Expertis.Business.Financiero.Consolidacion
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DA


Namespace Cyrinex.Expertis.Application.ERP.DiarioContable
Public Class frmVerErroresValidacion

    Public Sub AbrirFormulario(ByVal datResultVal As DataResultValidacionConsolidacion)
        ' A table that is Nothing or has zero rows hides its frame, but the grid is still bound to
        ' it.
        Me.FraPermisosUsuario.Visible = (Not datResultVal.ValAccesoUsuarioEmpresas Is Nothing AndAlso datResultVal.ValAccesoUsuarioEmpresas.Rows.Count > 0)
        Me.GridPermisos.DataSource = datResultVal.ValAccesoUsuarioEmpresas


        Me.FraEjercicios.Visible = (Not datResultVal.ValEjercicios Is Nothing AndAlso datResultVal.ValEjercicios.Rows.Count > 0)
        Me.GridEjercicios.DataSource = datResultVal.ValEjercicios

        Me.FraPlanContable.Visible = (Not datResultVal.ValPlanContable Is Nothing AndAlso datResultVal.ValPlanContable.Rows.Count > 0)
        Me.GridPlanContable.DataSource = datResultVal.ValPlanContable
        Me.GridPlanContable.RetrieveStructure()

        ' The centres panel holds both centre frames, so it stays visible if either table has
        ' rows.
        Me.pnlCentros.Visible = (Not datResultVal.ValCentrosCoste Is Nothing AndAlso datResultVal.ValCentrosCoste.Rows.Count > 0) _
            OrElse (Not datResultVal.ValCentrosGestion Is Nothing AndAlso datResultVal.ValCentrosGestion.Rows.Count > 0)

        Me.FraCentrosCoste.Visible = (Not datResultVal.ValCentrosCoste Is Nothing AndAlso datResultVal.ValCentrosCoste.Rows.Count > 0)
        Me.GridCentroCoste.DataSource = datResultVal.ValCentrosCoste
        Me.GridCentroCoste.RetrieveStructure()

        Me.FraCentrosGestion.Visible = (Not datResultVal.ValCentrosGestion Is Nothing AndAlso datResultVal.ValCentrosGestion.Rows.Count > 0)
        Me.GridCentroGestion.DataSource = datResultVal.ValCentrosGestion
        Me.GridCentroGestion.RetrieveStructure()


        ' The call blocks until cmdAceptar closes the form.
        Me.ShowDialog()
    End Sub

    Private Sub cmdAceptar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdAceptar.Click
        Me.Close()
    End Sub

    Private Sub frmVerErroresValidacion_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            ' With no centres or chart errors, the fiscal-year frame fills the form. If that frame
            ' is also hidden, the permissions frame fills it instead. Centre errors without chart
            ' errors let the centres panel fill.
            If Not Me.pnlCentros.Visible AndAlso Not Me.FraPlanContable.Visible Then
                Me.FraEjercicios.Dock = DockStyle.Fill
            End If
            If Not Me.pnlCentros.Visible AndAlso Not Me.FraPlanContable.Visible AndAlso Not Me.FraEjercicios.Visible Then
                Me.FraPermisosUsuario.Dock = DockStyle.Fill
            End If
            If Me.pnlCentros.Visible AndAlso Not Me.FraPlanContable.Visible Then
                Me.pnlCentros.Dock = DockStyle.Fill
            End If

        End If
    End Sub
End Class
End Namespace
