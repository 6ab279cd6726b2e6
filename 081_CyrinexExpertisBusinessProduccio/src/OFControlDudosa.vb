' Keeps tbOFControlDudosa rows in step with their parent OFControl row and with production stock.
' New rows get an autonumeric key and zero quantities. On save, the QDudosa added or changed is
' folded into the control row's QDudosa and QDudosaUdProduccion, then sent through
' StockControlProduccion with GestionDudosas set. On delete, the row is refused while OFControl
' parts exist against route operations whose IDOrdenRutaPadre is the control's IDOrdenRuta.
' Otherwise its quantity is taken back off the linked route operation, the control row and stock.
' Business rules keep QDudosa equal to QDudosaUdProduccion times FactorProduccion, with a missing
' or zero factor treated as 1.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Constants.DataTypes

Public Class OFControlDudosa
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbOFControlDudosa"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
        MyBase.RegisterAddnewTasks(addnewProcess)
        addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)
    End Sub

    ''' <summary>
    ''' Starts both quantities at 0 so the business rules and AsignarCantidades begin from numeric
    ''' values instead of nulls.
    ''' </summary>
    <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        data("IDOFControlDudosa") = AdminData.GetAutoNumeric
        data("QDudosaUdProduccion") = 0
        data("QDudosa") = 0
    End Sub

    ''' <summary>
    ''' ComprobarPartesFueraProceso is registered first, so a blocked delete raises its error before
    ''' ComprobarIncidencias changes any route, control or stock quantity.
    ''' </summary>
    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarPartesFueraProceso)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarIncidencias)
    End Sub

    ''' <summary>
    ''' Reverses a deleted row's effect. It reduces the matching route operation, removes that
    ''' operation once nothing is left to make, takes the quantities back off the control row, and
    ''' posts a negative stock movement.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarIncidencias(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim OFControl As New OFControl
        Dim dtCtrl As DataTable = OFControl.SelOnPrimaryKey(data("IDOFControl"))
        If dtCtrl.Rows.Count > 0 Then
            Dim fil As New Filter
            ' Looks for the route operation created from this control for the same IDCausaRechazo;
            ' only the first match is used.
            fil.Add(New NumberFilterItem("IDOFControlOrigen", dtCtrl.Rows(0)("IDOFControl")))
            fil.Add(New IsNullFilterItem("IDOrdenRutaPadre", False))
            fil.Add(New StringFilterItem("IDCausaRechazo", data("IDCausaRechazo")))
            Dim OrdenRuta As New OrdenRuta
            Dim dtOpFpI As DataTable = OrdenRuta.Filter(fil)
            If dtOpFpI.Rows.Count > 0 Then
                Dim drOpFpI As DataRow = dtOpFpI.Rows(0)
                ' Example: QFabricar 10 and QDudosa 4 leave 6, and the operation is updated.
                ' QFabricar 4 and QDudosa 4 leave 0, and the operation is deleted.
                drOpFpI("QFabricar") -= data("QDudosa")
                ' Only an exact zero deletes the operation; any other result, including a negative
                ' one, is saved through UpdateTable.
                If dtOpFpI.Rows(0)("QFabricar") = 0 Then
                    If Length(dtOpFpI.Rows(0)("IDIncidencia")) > 0 Then
                        Dim bo As BusinessHelper = CreateBusinessObject("IncidenciaInterna")
                        Dim dtIncidencia As DataTable = bo.SelOnPrimaryKey(dtOpFpI.Rows(0)("IDIncidencia"))
                        If dtIncidencia.Rows.Count > 0 Then
                            If Not dtIncidencia.Rows(0)("Cerrada") Then
                                ' An open incidencia aborts the whole delete. A closed one is
                                ' deleted before its route operation.
                                ApplicationService.GenerateError("La incidencia | asociada a la operación de dudosas no está cerrada.", Quoted(dtIncidencia.Rows(0)("IDIncidencia")))
                            Else
                                bo.Delete(dtIncidencia)
                            End If
                        End If
                    End If
                    OrdenRuta.Delete(dtOpFpI)
                Else
                    BusinessHelper.UpdateTable(dtOpFpI)
                End If
            End If

            ' Reduces the control row in memory so that CrearControlProduccion below builds its
            ' data from the reduced totals.
            dtCtrl.Rows(0)("QDudosa") -= data("QDudosa")
            dtCtrl.Rows(0)("QDudosaUdProduccion") -= data("QDudosaUdProduccion")

            Dim dr As DataControlProduccion = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, dtCtrl.Rows(0), services)
            ' EsBorrado plus negative IncQDudosa and QDudosa make ActualizarStockProduccion take
            ' the deleted quantity back out of stock.
            dr.GestionDudosas = True
            dr.EsBorrado = True
            dr.IncQDudosa = -data("QDudosa")
            dr.QDudosa = -data("QDudosa")
            ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, dr, services)
        End If
    End Sub

    ''' <summary>
    ''' Raises an error on the first route operation under the control's IDOrdenRuta that has any
    ''' OFControl part recorded against it.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarPartesFueraProceso(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim OFControl As New OFControl
        Dim dtCtrl As DataTable = OFControl.SelOnPrimaryKey(data("IDOFControl"))
        If Not dtCtrl Is Nothing AndAlso dtCtrl.Rows.Count > 0 Then
            Dim dtOpFpI As DataTable = New OrdenRuta().Filter(New FilterItem("IDOrdenRutaPadre", FilterOperator.Equal, dtCtrl.Rows(0)("IDOrdenRuta")))
            If Not dtOpFpI Is Nothing AndAlso dtOpFpI.Rows.Count > 0 Then
                Dim drOpFpI As DataRow
                Dim dtPartesFpI As DataTable
                For Each drOpFpI In dtOpFpI.Select
                    dtPartesFpI = New OFControl().Filter(New FilterItem("IDOrdenRuta", FilterOperator.Equal, drOpFpI("IDOrdenRuta")))
                    If Not dtPartesFpI Is Nothing AndAlso dtPartesFpI.Rows.Count > 0 Then
                        ApplicationService.GenerateError("No se puede borrar el parte, existen partes contra la operación fuera de proceso relacionada.")
                    End If
                Next
            End If
        End If
    End Sub

#Region " Reglas de negocio "

    Public Overrides Function GetBusinessRules() As BusinessRules
        Dim oBrl As New BusinessRules
        oBrl.Add("FactorProduccion", AddressOf CambioFactor)
        oBrl.Add("QDudosaUdProduccion", AddressOf CambioQDudosaProduccion)
        oBrl.Add("QDudosa", AddressOf CambioQDudosa)
        Return oBrl
    End Function

    <Task()> Public Shared Sub CambioFactor(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        ' A null or zero factor is replaced by 1 before it is used as a multiplier. The result is
        ' rounded to 2 decimals.
        If Nz(data.Value, 0) = 0 Then data.Value = 1
        ' Example: QDudosaUdProduccion 3 with factor 2.5 gives QDudosa 7.5.
        data.Current("QDudosa") = xRound(data.Current("QDudosaUdProduccion") * data.Value, 2)
    End Sub

    ''' <summary>
    ''' Non-numeric input becomes 0, and a zero or null factor is written back to the row as 1.
    ''' Example: 4 units with factor 1.5 gives QDudosa 6.
    ''' </summary>
    <Task()> Public Shared Sub CambioQDudosaProduccion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        If Nz(data.Current("FactorProduccion"), 0) = 0 Then data.Current("FactorProduccion") = 1
        data.Current("QDudosa") = xRound(data.Value * data.Current("FactorProduccion"), 2)
    End Sub

    ''' <summary>
    ''' Inverse of CambioQDudosaProduccion. Example: QDudosa 10 with factor 3 gives
    ''' QDudosaUdProduccion 3.33.
    ''' </summary>
    <Task()> Public Shared Sub CambioQDudosa(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
        If Not IsNumeric(data.Value) Then data.Value = 0
        If Nz(data.Current("FactorProduccion"), 0) = 0 Then data.Current("FactorProduccion") = 1
        data.Current("QDudosaUdProduccion") = xRound(data.Value / data.Current("FactorProduccion"), 2)
    End Sub

#End Region

#Region " Rutinas asignadas a eventos de Negocio Predeterminadas "

    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        ' The key is assigned before AsignarCantidades touches the control row and stock.
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarCantidades)
    End Sub

    ''' <summary>
    ''' Rows already keyed by FillDefaultValues keep their key; only added rows without one get a
    ''' new number.
    ''' </summary>
    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOFControlDudosa")) = 0 Then data("IDOFControlDudosa") = AdminData.GetAutoNumeric
        End If
    End Sub

    ''' <summary>
    ''' Adds a new row's QDudosa, or a changed row's difference, to the control row. It then
    ''' recomputes that row's QDudosaUdProduccion and updates stock through ActualizarControl.
    ''' </summary>
    <Task()> Public Shared Sub AsignarCantidades(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            Dim OFControl As New OFControl
            Dim dtCtrl As DataTable = OFControl.SelOnPrimaryKey(data("IDOFControl"))
            ' Any non-zero row count converts to True here.
            If dtCtrl.Rows.Count Then
                dtCtrl.Rows(0)("QDudosa") += Nz(data("QDudosa"), 0)
                ' The production-unit total is recomputed from the whole QDudosa rather than
                ' summed. Example: control 5 plus new 3 gives 8; with factor 2 that is 4.
                dtCtrl.Rows(0)("QDudosaUdProduccion") = dtCtrl.Rows(0)("QDudosa") / dtCtrl.Rows(0)("FactorProduccion")
                Dim datos As New DatosActuaControl
                datos.DrParte = dtCtrl.Rows(0)
                datos.IDCausaRechazo = data("IDCausaRechazo")
                ProcessServer.ExecuteTask(Of DatosActuaControl)(AddressOf ActualizarControl, datos, services)
            End If
        ElseIf data.RowState = DataRowState.Modified Then
            ' Only a change in QDudosa triggers work. Example: original 5, new 8 adds 3 to the
            ' control row; a null new value counts as 0 and subtracts 5.
            If data("QDudosa", DataRowVersion.Original) <> Nz(data("QDudosa"), 0) Then
                Dim OFControl As New OFControl
                Dim dtCtrl As DataTable = OFControl.SelOnPrimaryKey(data("IDOFControl"))
                If dtCtrl.Rows.Count Then
                    dtCtrl.Rows(0)("QDudosa") += Nz(data("QDudosa"), 0) - data("QDudosa", DataRowVersion.Original)
                    dtCtrl.Rows(0)("QDudosaUdProduccion") = dtCtrl.Rows(0)("QDudosa") / dtCtrl.Rows(0)("FactorProduccion")
                    Dim datos As New DatosActuaControl
                    datos.DrParte = dtCtrl.Rows(0)
                    datos.IDCausaRechazo = data("IDCausaRechazo")
                    ProcessServer.ExecuteTask(Of DatosActuaControl)(AddressOf ActualizarControl, datos, services)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds stock-update data from the control row, tagged with the rejection cause and with
    ''' OFCompletaOrigen taken from ControlOFCompleta, and applies it through
    ''' ActualizarStockProduccion.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarControl(ByVal data As DatosActuaControl, ByVal services As ServiceProvider)
        Dim dr As DataControlProduccion = ProcessServer.ExecuteTask(Of DataRow, DataControlProduccion)(AddressOf StockControlProduccion.CrearControlProduccion, data.DrParte, services)
        dr.GestionDudosas = True
        dr.IDCausa = data.IDCausaRechazo
        dr.OFCompletaOrigen = IIf(data.DrParte("ControlOFCompleta"), True, False)
        ProcessServer.ExecuteTask(Of DataControlProduccion, ControlProduccionUpdateData)(AddressOf StockControlProduccion.ActualizarStockProduccion, dr, services)
    End Sub

#End Region

#Region "Estructuras de datos"
    ''' <summary>
    ''' Carries the updated control row and the IDCausaRechazo from AsignarCantidades into
    ''' ActualizarControl.
    ''' </summary>
    <Serializable()> Public Class DatosActuaControl
        Public DrParte As DataRow
        Public IDCausaRechazo As String
    End Class
#End Region

End Class
