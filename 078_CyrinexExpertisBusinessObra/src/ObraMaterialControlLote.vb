' Business logic for rows of the entity named by cnEntidad, plugged into the base helper's addnew,
' delete and update processes. Each registration calls the base version first, then appends one
' task. New rows get an autonumeric IDLineaLote. Deleting or changing QInterna on a row linked to
' an IDMovimientoSalida updates that stock movement through ProcesoStocks.ActualizarMovimiento.
Option Compare Text
Option Explicit On

Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Performance", "CA1812")> _
Public Class ObraMaterialControlLote
      Inherits BusinessHelper

      Private Const cnEntidad As String = "tbObraMaterialControlLote"

      Public Sub New()
          MyBase.New(cnEntidad)

      End Sub

      Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Process)
          MyBase.RegisterAddnewTasks(addnewProcess)

          ' Runs after the base addnew tasks, so any key they set is overwritten.
          addnewProcess.AddTask(Of DataRow)(AddressOf FillDefaultValues)

      End Sub

      <Task()> Public Shared Sub FillDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)

          ProcessServer.ExecuteTask(Of DataRow)(AddressOf AsignarClavePrimaria, data, services)

      End Sub

      <Task()> Public Shared Sub AsignarClavePrimaria(ByVal data As DataRow, ByVal services As ServiceProvider)
          ' Always overwrites the key with a fresh value from AdminData.GetAutoNumeric.
          data("IDLineaLote") = AdminData.GetAutoNumeric
      End Sub

      Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Process)
          MyBase.RegisterDeleteTasks(deleteProcess)

          deleteProcess.AddTask(Of DataRow)(AddressOf EliminarMovimientoSalida)

      End Sub

      <Task()> Public Shared Sub EliminarMovimientoSalida(ByVal data As DataRow, ByVal services As ServiceProvider)

          ' Rows with no linked exit movement are deleted without touching stock.
          If Length(data("IDMovimientoSalida")) > 0 Then
              Dim sd As New ProcesoStocks.DataActualizarMovimiento(BusinessEnum.enumTipoActualizacion.activar_mov, CInt(data("IDMovimientoSalida")), True)
              ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, sd, services)
          End If

      End Sub


      Protected Overrides Sub RegisterUpdateTasks(ByVal updateProcess As Process)
          MyBase.RegisterUpdateTasks(updateProcess)

          updateProcess.AddTask(Of DataRow)(AddressOf CorregirMovimientoSalida)

      End Sub

      <Task()> Public Shared Sub CorregirMovimientoSalida(ByVal data As DataRow, ByVal services As ServiceProvider)

          ' Requiring Modified matters because Added rows have no Original version, and reading it
          ' would throw.
          If data.RowState = DataRowState.Modified AndAlso Length(data("IDMovimientoSalida")) > 0 Then
              ' Object.Equals also compares DBNull values. For example, QInterna changing from 5
              ' to 8 triggers a correction, while 5 to 5 does not.
              If Not Object.Equals(data("QInterna"), data("QInterna", DataRowVersion.Original)) Then
                  ' A cleared QInterna becomes 0, so the movement is corrected to zero.
                  Dim sd As New ProcesoStocks.DataActualizarMovimiento(BusinessEnum.enumTipoActualizacion.corregir, CInt(data("IDMovimientoSalida")), CDbl(Nz(data("QInterna"), 0)), True)
                  ProcessServer.ExecuteTask(Of ProcesoStocks.DataActualizarMovimiento, StockUpdateData)(AddressOf ProcesoStocks.ActualizarMovimiento, sd, services)
              End If
          End If
      End Sub


  End Class
