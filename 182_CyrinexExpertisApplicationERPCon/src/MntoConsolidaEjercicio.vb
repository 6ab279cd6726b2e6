' Grid maintenance screen with two extra actions, registered on load only outside the designer. A
' toolbar action opens the new-year dialog. A grid action takes the selected row's year and
' IDEjercicio and shows a dialog for the change values. On OK, it runs the consolidation task with
' those values and then requeries the grid.
Imports Cyrinex.Expertis.Business.Consolidacion
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine


Public Class MntoConsolidaEjercicio

    Inherits Cyrinex.Expertis.Engine.UI.GridMnto

    Protected Const ACCION_APLICAR_CAMBIO As String = "Aplicar Cambio Moneda"

    Private Sub CrearEjercicio()

        ' Using disposes the dialog once MainFunction returns.
        Using frm As New frmEjercicioNuevo()
        frm.MainFunction()
        End Using

    End Sub

    Private Sub LoadToolBarActions()
        FormActions.Add("Crear Ejercicio para consolidar", AddressOf CrearEjercicio, ExpertisApp.GetIcon("data_into.ico"))
    End Sub

    Private Sub MntoConsolidaEjercicio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Skipping this at design time keeps the designer from adding actions to the toolbar and
        ' grid.
        If Not Me.DesignMode Then
            LoadToolBarActions()
            LoadGridActions()
        End If

    End Sub

    Protected Sub LoadGridActions()
        Grid.Actions.Add(ACCION_APLICAR_CAMBIO, AddressOf AccionAplicarCambio, ExpertisApp.GetIcon("money2.ico"))
    End Sub

    Protected Sub AccionAplicarCambio()
        ' The action does nothing on an empty grid or when the current row has no IDEjercicio.
        If Grid.RowCount > 0 AndAlso Length(Grid.Value("IDEjercicio")) > 0 AndAlso Length(Grid.Value("IDEjercicio")) > 0 Then
            Using frm As New frmAplicarCambio()
            frm.IDEjercicio = CType(Grid.Value("IDEjercicio"), String)
            If frm.ShowDialog() = Windows.Forms.DialogResult.OK Then
                ' The year comes from the row's "Año" column via CInt, and the change value,
                ' period range and date come from the dialog.
                Dim data As New ConsolidaDCManiobra.DataAplicarCambioDiario(CInt(Grid.Value("Año")), CStr(Grid.Value("IDEjercicio")), frm.Cambio, frm.PeriodoDesde, frm.PeriodoHasta, frm.FechaCambio)
                ExpertisApp.ExecuteTask(Of ConsolidaDCManiobra.DataAplicarCambioDiario)(AddressOf ConsolidaDCManiobra.AplicarCambioDiario, data)
                ' The grid requeries only after the task call returns.
                Me.Requery.InvokeOnClick()

            End If
            End Using

        End If

    End Sub

End Class
