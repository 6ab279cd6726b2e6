Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.BusinessEnum

Partial Public Class PresupuestoSimulacion
    Inherits Engine.UI.SimpleMnto

#Region "Declaraciones"
#Region "Declaraciones Locales"
#End Region
#End Region

    Private Sub TotalSubcontratacion(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridSubcontrataciones.RecordAdded, gridSubcontrataciones.RecordUpdated, gridSubcontrataciones.RecordsDeleted
        'Calculo el costo total de las lineas de subcontratación y seteo los controles
        With gridSubcontrataciones
            ' Sums CosteOperacionA over every grid row and rounds it to the currency's amount
            ' decimals, so with 2 decimals a sum of 10.004 shows as 10.00.
            txtTotalLineasSubcontrataciones.Value = xRound(.GetTotal(.Columns("CosteOperacionA"), Janus.Windows.GridEX.AggregateFunction.Sum), mMoneda.NDecimalesImporte)
            ' Only a real change in the total copies it and runs the lookup, so an edit that
            ' leaves the total unchanged shows no message.
            If txtCosteSubcontrataciones.Value <> txtTotalLineasSubcontrataciones.Value Then
                txtCosteSubcontrataciones.Value = txtTotalLineasSubcontrataciones.Value
                Dim filtro As New Filter
                filtro.Add(New NumberFilterItem("IDPresupuesto", CurrentRow("IDPresupuesto")))
                filtro.Add(New NumberFilterItem("Tipo", 1)) 'Los de tipo 1 son manuales

                Dim mBD As New PresupuestoCosteVarios
                Dim dtVarios As DataTable = mBD.Filter(filtro)

                ' A null result or no matching rows means there is nothing to recalculate, so
                ' no message appears.
                If Not dtVarios Is Nothing AndAlso dtVarios.Rows.Count > 0 Then
                    'Si tengo costes varios automáticos debo actualizar el presupuesto para modificar el coste y el PVP una vez calculado los costes varios automáticos
                    ExpertisApp.GenerateMessage("Debe refrescar el cálculo de los costes varios que afectan al total del presupuesto.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End With
    End Sub

    '''<summary>
    ''' Formateando las columnas de la grilla de costes varios
    '''</summary>
    Private Sub gridVarios_FormattingColumns() Handles gridVarios.FormattingColumns
        With gridVarios
            'Seteando las columnas que no son visibles en el grid
            .Columns("IDPresupuesto").DefaultValue = CurrentRow("IDPresupuesto")
            ' New rows take the current budget and its article, so a current record must exist
            ' when the columns are formatted.
            .Columns("IDArticulo").DefaultValue = CurrentRow("IDArticuloPresupuesto")
            .Columns("Nivel").DefaultValue = 0
            .Columns("Orden").DefaultValue = 0
            .Columns("Valor").DefaultValue = 0
            .Columns("Tipo").DefaultValue = 0
            .Columns("CosteVariosA").DefaultValue = 0
        End With
    End Sub

    '''<summary>
    ''' Total de costes varios
    '''</summary>
    Private Sub TotalVarios(ByVal sender As Object, ByVal e As System.EventArgs) Handles gridVarios.RecordAdded, gridVarios.RecordUpdated, gridVarios.RecordsDeleted
        With gridVarios
            txtTotalLineasVarios.Value = xRound(.GetTotal(.Columns("CosteVariosA"), Janus.Windows.GridEX.AggregateFunction.Sum), mMoneda.NDecimalesImporte)
            ' Any change to the lines overwrites the cost field with the line total, replacing
            ' a value typed by hand.
            If txtCosteVarios.Value <> txtTotalLineasVarios.Value Then
                txtCosteVarios.Value = txtTotalLineasVarios.Value
            End If
        End With
    End Sub

    '''<summary>
    ''' Le envio los valores necesarios para el calculo de costes varios a la entidad PresupuestoCosteVarios
    '''</summary>
    Private Sub PresupuestoSimulacion_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        ' Por seguridad limpiamos el contexto
        e.Data.Context.Clear()

        Select Case e.EntityName
            Case gridVarios.EntityName
                'Actualizo coste, coste y PVP unitario del presupuesto actual para 
                e.Data.Context("CosteMatStdA") = Nz(txtCosteMateriales.Value, 0)
                e.Data.Context("CosteOpeStdA") = Nz(txtCosteOperaciones.Value, 0)
                e.Data.Context("CosteExtStdA") = Nz(txtCosteSubcontrataciones.Value, 0)
                e.Data.Context("PVPA") = Nz(txtPVP.Value, 0)
        End Select
    End Sub
End Class
