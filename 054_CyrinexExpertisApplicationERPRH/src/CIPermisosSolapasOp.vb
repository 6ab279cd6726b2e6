' A maintenance form that, once loaded outside the designer, binds one system roles table to both
' the grid's IDGrupo drop-down and the cbxIDGrupo combo, and adds a toolbar action for configuring
' a new role. That action checks the roles against the grid's rows, offers only those not yet
' present in a dialog, and sends the chosen one to the business ADDRol task. Every query is
' filtered by the role selected in cbxIDGrupo.
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI


Public Class CIPermisosSolapasOp
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Private Sub CIPermisosSolapasOp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then
            LoadDatosSistema()
            LoadToolbarActions()
        End If
    End Sub
    Private Sub LoadDatosSistema()
        Dim dtRoles As DataTable = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf DatosSistema.GetRolesSistema, New Object)
        Me.Grid.Columns("IDGrupo").DropDown.SetDataBinding(dtRoles, String.Empty)
        Me.cbxIDGrupo.DataSource = dtRoles
    End Sub
    Private Sub LoadToolbarActions()
        Me.FormActions.Add("Configurar Nuevo Rol", AddressOf ADDRol, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("server_id_card.ico"))
    End Sub
    Private Sub ADDRol()
        ' The grid table is copied so that setting RowFilter on its DefaultView below leaves the
        ' displayed grid unfiltered.
        Dim dt As DataTable = CType(Me.Grid.DataSource, DataTable).Copy()
        ' Clone gives an empty table with the roles' schema, so ImportRow can add the missing
        ' roles to it.
        Dim dtNewRoles As DataTable = DirectCast(Me.cbxIDGrupo.DataSource, DataTable).Clone()
        For Each drRole As DataRow In DirectCast(Me.cbxIDGrupo.DataSource, DataTable).Copy().Rows
            dt.DefaultView.RowFilter = New GuidFilterItem("IDGrupo", drRole("IDGrupo")).Compose(New AdoFilterComposer)
            ' If the grid holds rows for roles A and B and the combo lists A, B and C, only C gets
            ' a count of 0 and is imported.
            Dim bAddRol As Boolean = (dt.DefaultView.Count = 0)
            If bAddRol Then dtNewRoles.ImportRow(drRole)
        Next
        If dtNewRoles.Rows.Count > 0 Then
            Using frmRoles As New frmADDRolSolapasOp
            frmRoles.Roles = dtNewRoles
            If frmRoles.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' Only a True result from the task shows the success message and calls Execute.
                If Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Guid, Boolean)(AddressOf Lornezo.Business.RH.RHRolSolapaOperario.ADDRol, frmRoles.cbxIDGrupo.Value) Then
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Rol agregado correctamente.")
                    Me.Execute()
                End If
            End If
            End Using
        Else
            Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Ya están agregados todos los posibles Roles.")
        End If
    End Sub
    Private Sub CIPermisosSolapasOp_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("IDGrupo", FilterOperator.IgualQue, Me.cbxIDGrupo.Value)
    End Sub
End Class
