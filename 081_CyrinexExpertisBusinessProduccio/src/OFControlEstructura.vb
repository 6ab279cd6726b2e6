' Manages tbOFControlEstructura rows. On save, each row gets an autonumeric key if it lacks one,
' and its stock effect is worked out through AsignarStocks using a fresh Hashtable.
' UpdateEntityRow and MarcarComoActualizado then run, in that registered order. On delete, a row
' tied to a stock movement line has that movement removed through
' ProcesoStocks.ActualizarMovimiento. ActualizarEstructura adjusts QConsumida on the matching
' OrdenEstructura row by the row's QMovimiento.
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General.Comunes
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Constants.DataTypes
Partial Public Class OFControlEstructura
    Inherits BusinessHelper
    Private Const cnEntidad As String = "tbOFControlEstructura"

    Public Sub New()
        MyBase.New(cnEntidad)
    End Sub

    Private Property StockData() As Hashtable
    Private Property StockUpdateData() As StockUpdateData()

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
        MyBase.RegisterDeleteTasks(deleteProcess)
        deleteProcess.AddTask(Of DataRow)(AddressOf ComprobarLineaMovimiento)
    End Sub

    ''' <summary>
    ''' Rows without an IDLineaMovimiento have no stock movement to undo and are deleted without
    ''' calling the stock process.
    ''' </summary>
    <Task()> Public Shared Sub ComprobarLineaMovimiento(ByVal data As DataRow, ByVal services As ServiceProvider)
        If Length(data("IDLineaMovimiento")) > 0 Then
            Dim actMov As New ProcesoStocks.DataActualizarMovimiento(enumTipoActualizacion.actBorratMov, data("IDLineaMovimiento"), True)
            ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf Negocio.ProcesoStocks.ActualizarMovimiento, actMov, services)
        End If
    End Sub

#Region " Rutinas asignadas a eventos de Negocio Predeterminadas "

    ''' <summary>
    ''' The key must exist before AsignarStocksDr and the later tasks run, so AsignarClavePrimaria
    ''' comes first.
    ''' </summary>
    Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
        MyBase.RegisterUpdateTasks(updateProcess)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarClavePrimaria)
        updateProcess.AddTask(Of DataRow)(AddressOf AsignarStocksDr)
        updateProcess.AddTask(Of DataRow)(AddressOf UpdateEntityRow)
        updateProcess.AddTask(Of DataRow)(AddressOf MarcarComoActualizado)
    End Sub

    <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
        If data.RowState = DataRowState.Added Then
            If Length(data("IDOFControlEstructura")) = 0 Then data("IDOFControlEstructura") = AdminData.GetAutoNumeric
        End If
    End Sub

    ''' <summary>
    ''' Each row gets its own DataCtrlEst and a new Hashtable, so stock data from one row is not
    ''' carried into the next.
    ''' </summary>
    <Task()> Public Shared Sub AsignarStocksDr(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim dos As New DataCtrlEst
        dos.Dr = data
        dos.StockData = New Hashtable
        ProcessServer.ExecuteTask(Of DataCtrlEst)(AddressOf AsignarStocks, dos, services)
    End Sub

    ''' <summary>
    ''' Finds the OrdenEstructura row by IDOrdenEstructura when that is numeric. Otherwise it uses
    ''' the control's IDOrden plus IDComponente, and if the control row is not found no filter item
    ''' is added.
    ''' </summary>
    <Task()> Public Shared Sub ActualizarEstructura(ByVal componente As DataRow, ByVal services As ServiceProvider)
        Dim fil As New Filter
        If IsNumeric(componente("IDOrdenEstructura")) Then
            fil.Add(New NumberFilterItem("IDOrdenEstructura", componente("IDOrdenEstructura")))
        Else
            Dim drCtrl As DataRow = New OFControl().GetItemRow(componente("IDOFControl"))
            If Not IsNothing(drCtrl) Then
                fil.Add(New NumberFilterItem("IDOrden", drCtrl("IDOrden")))
                fil.Add(New StringFilterItem("IDcomponente", componente("IDComponente")))
            End If
        End If
        Dim OrdenEstructura As New OrdenEstructura
        Dim dt As DataTable = OrdenEstructura.Filter(fil)
        If dt.Rows.Count > 0 Then
            ' A row with an original version only moves QConsumida by the difference: original 5,
            ' current 8 lowers it by 3. A new row lowers it by its full QMovimiento.
            If componente.HasVersion(DataRowVersion.Original) Then
                dt.Rows(0)("QConsumida") -= componente("QMovimiento") - componente("QMovimiento", DataRowVersion.Original)
            Else
                dt.Rows(0)("QConsumida") -= componente("QMovimiento")
            End If
        End If
        ' Update is called even when no OrdenEstructura row matched.
        OrdenEstructura.Update(dt)
    End Sub

#End Region

#Region "Estructuras de datos"
    ''' <summary>
    ''' Bundles the row being saved with the stock Hashtable that AsignarStocks works on.
    ''' </summary>
    Public Class DataCtrlEst
        Public Dr As DataRow
        Public StockData As Hashtable
        Public StockUpdateData() As StockUpdateData
    End Class

    <Serializable()> Public Class DatosActuaStock
        Public Data As DataTable
        Public HtDesglose As Hashtable
    End Class
#End Region

End Class
