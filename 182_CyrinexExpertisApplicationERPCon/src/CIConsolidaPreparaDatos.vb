' On load outside the designer, fills the company combo with the user's databases and then calls
' Execute; the query handler replaces the default fetch with GetUltimoMesCerradoEjercicio,
' optionally filtered by the chosen database, and binds its table to the grid.
Imports Cyrinex.Expertis.Engine.UI

Public Class CIConsolidaPreparaDatos
    Inherits CIMnto

    Protected Overridable Sub CIConsolidaPreparaDatos_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        If Not Me.DesignMode Then
            Me.LoadERPData()
            ' Runs after the combo is filled, so any query it starts sees the loaded company list.
            Me.Execute()
        End If
    End Sub

    Protected Overridable Sub LoadERPData()
        Me.cmbEmpresa.DataSource = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Cyrinex.Expertis.Business.General.Comunes.GetUserDataBases, Nothing)
    End Sub

    Protected Overridable Sub Grid_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        ' Cancelling stops the base query, since this handler supplies the grid data itself.
        e.Cancel = True

        Dim dataF As New Cyrinex.Expertis.Engine.Filter
        Dim data As New Cyrinex.Expertis.Business.Consolidacion.ConsolidaEjercicio.DataGetUltimoMesCerradoEjercicio(Guid.Empty, dataF)

        ' With no company selected, IDBaseDatos keeps its constructed value and no database filter
        ' is set.
        If Cyrinex.Expertis.Engine.Length(Me.cmbEmpresa.Value) > 0 Then
            data.IDBaseDatos = Me.cmbEmpresa.Value
        End If

        Dim dt As DataTable
        dt = ExpertisApp.ExecuteTask(Of Cyrinex.Expertis.Business.Consolidacion.ConsolidaEjercicio.DataGetUltimoMesCerradoEjercicio, DataTable) _
                                        (AddressOf Cyrinex.Expertis.Business.Consolidacion.ConsolidaEjercicio.GetUltimoMesCerradoEjercicio, data)

        MyBase.BindEditEvents(dt)

        Me.Grid.DataSource = dt

        ' Checked first, because the returned table may lack this column.
        If Me.Grid.Columns.Contains("IDBaseDatos") Then
            Me.Grid.Columns("IDBaseDatos").Visible = False
        End If

    End Sub

End Class
