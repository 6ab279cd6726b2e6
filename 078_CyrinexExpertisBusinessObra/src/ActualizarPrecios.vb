' Applies a bulk price update to selected budget centre lines and budget expense lines, then
' recalculates the affected budgets. Each update routine loads the chosen lines by id, finds the
' same line inside its budget document, and rewrites one field (cost rate, sale price, expense
' amount or margin) according to the action and update type in the shared data object. Budget
' documents come from a DocumentInfoCache taken from the service provider, so every edit lands in
' the cached document rather than in the filtered table. Each edited line has its work
' recalculated, then every cached budget is recalculated. Option Strict Off lets the Object column
' values be compared with numbers and returned as Double without explicit casts.
Option Compare Text
Option Strict Off
Option Explicit On

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class ActualizarPrecios

#Region "ObraPresupCentro"

  ''' <summary>
  ''' Updates the centre lines whose IDLineaCentro is listed in data.IDRegistrosActualizacion. The
  ''' percentage is computed once up front, while data.Importe or data.Margen is overwritten for
  ''' each row before IncrementarImporte or IncrementarMargen reads it.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarPreciosObraPresupCentro(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)

    data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf CalcularPorcentaje, data, services)

    Dim dtObraPresupCentro As DataTable
    Dim OCent As New ObraPresupCentro

    ' This table only supplies the keys IDPresup, IDLineaCentro and IDTrabajoPresup; the values
    ' are changed in the cached document's dtCentros.
    dtObraPresupCentro = OCent.Filter(New InListFilterItem("IDLineaCentro", data.IDRegistrosActualizacion))

    If Not dtObraPresupCentro Is Nothing AndAlso dtObraPresupCentro.Rows.Count > 0 Then
      Dim presupuestos As DocumentInfoCache(Of DocumentoPresupuesto) = services.GetService(Of DocumentInfoCache(Of DocumentoPresupuesto))
      For Each dr As DataRow In dtObraPresupCentro.Select
        ' The same cache instance is read again after the loop, so each document fetched here is
        ' recalculated there.
        Dim presupuesto As DocumentoPresupuesto = presupuestos.GetDocument(dr("IDPresup"))
        Dim filtro As String = New NumberFilterItem("IDLineaCentro", dr("IDLineaCentro")).Compose(New AdoFilterComposer)
        ' Only the first match is edited, so the line must be present in the cached document's
        ' centre table.
        Dim drsCentro() As DataRow = presupuesto.dtCentros.Select(filtro)

        Select Case data.TipoAccion
          ' Any action other than eMargen is driven by TipoActualizacion.
          Case Is <> enumActualizarPresupuesto.eMargen

            Select Case data.TipoActualizacion
              Case enumTipoActualizacionPreciosObras.Importe
                data.Importe = drsCentro(0)("TasaPresupCentroA")
                drsCentro(0)("TasaPresupCentroA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                ' Raising the cost rate clears the sale price before the business rule runs on the
                ' new rate.
                drsCentro(0)("PrecioVentaA") = 0
                drsCentro(0) = OCent.ApplyBusinessRule("TasaPresupCentroA", drsCentro(0)("TasaPresupCentroA"), drsCentro(0))

              Case enumTipoActualizacionPreciosObras.ImporteCoste
                ' When a cost budget and a centre are both given, the rate is first copied from
                ' that budget's matching centre, and the copied value is then raised below unless
                ' it is zero.
                If Length(data.IDPresupCoste) > 0 AndAlso Length(drsCentro(0)("IDCentro")) > 0 Then
                  Dim datosImporte As New datosRecuperarTasaCentro(data.IDPresupCoste, drsCentro(0)("IDCentro"), datosRecuperarTasaCentro.enumTipoImporte.Coste)
                  drsCentro(0)("TasaPresupCentroA") = ProcessServer.ExecuteTask(Of datosRecuperarTasaCentro, Double)(AddressOf GetTasaObraPresupCentro, datosImporte, services)
                End If
                ' With a zero rate the sale price is cleared and IncrementarImporte is skipped.
                If drsCentro(0)("TasaPresupCentroA") = 0 Then
                  drsCentro(0)("PrecioVentaA") = 0
                Else
                  data.Importe = drsCentro(0)("TasaPresupCentroA")
                  drsCentro(0)("TasaPresupCentroA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                End If
                drsCentro(0) = OCent.ApplyBusinessRule("TasaPresupCentroA", drsCentro(0)("TasaPresupCentroA"), drsCentro(0))

              Case enumTipoActualizacionPreciosObras.ImporteVenta
                ' When a sale budget and a centre are both given, its sale price is copied
                ' unchanged; only without them is the current price raised.
                If Length(data.IDPresupVenta) > 0 AndAlso Length(drsCentro(0)("IDCentro")) > 0 Then
                  Dim datosImporte As New datosRecuperarTasaCentro(data.IDPresupVenta, drsCentro(0)("IDCentro"), datosRecuperarTasaCentro.enumTipoImporte.Venta)
                  drsCentro(0)("PrecioVentaA") = ProcessServer.ExecuteTask(Of datosRecuperarTasaCentro, Double)(AddressOf GetTasaObraPresupCentro, datosImporte, services)
                Else
                  data.Importe = drsCentro(0)("PrecioVentaA")
                  drsCentro(0)("PrecioVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                End If
                drsCentro(0) = OCent.ApplyBusinessRule("PrecioVentaA", drsCentro(0)("PrecioVentaA"), drsCentro(0))

              Case enumTipoActualizacionPreciosObras.Margen
                data.Margen = drsCentro(0)("MargenPresup")
                drsCentro(0)("MargenPresup") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarMargen, data, services)
                drsCentro(0) = OCent.ApplyBusinessRule("MargenPresup", drsCentro(0)("MargenPresup"), drsCentro(0))

            End Select

          ' For eMargen the margin is set straight to data.Margen instead of being incremented.
          Case Else
            drsCentro(0)("MargenPresup") = data.Margen
            drsCentro(0) = OCent.ApplyBusinessRule("MargenPresup", drsCentro(0)("MargenPresup"), drsCentro(0))
        End Select

        ' Recalculamos la tasa del trabajo
        Dim data4 As New GeneralObras.DatosRecalcularImportes(presupuesto, presupuesto.dtCentros.TableName, dr("IDTrabajoPresup"))
        ' Recalculates the work that owns this line, using the centre table's name to identify
        ' where the change was made.
        ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, data4, services)

      Next

      'Recalculamos el presupuesto
      For Each idPresupuesto As Integer In presupuestos.Keys
        ' Each document in the cache is written back with SetData before its totals are
        ' recalculated.
        Dim presu As DocumentoPresupuesto = presupuestos.GetDocument(idPresupuesto)
        presu.SetData()
        ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularImportes, presu, services)
      Next

    End If

  End Sub

  ''' <summary>
  ''' Looks up the centre line for a budget and centre, returning its cost rate or sale price from
  ''' the first matching row. With no match it returns 0, and a type other than Coste or Venta also
  ''' yields the Double default of 0.
  ''' </summary>
  <Task()> Public Shared Function GetTasaObraPresupCentro(ByVal data As datosRecuperarTasaCentro, ByVal services As ServiceProvider) As Double

    Dim dtObraPresupCentro As DataTable
    Dim OCent As New ObraPresupCentro
    Dim f As New Filter

    f.Add(New NumberFilterItem("IDPresup", data.IDPresup))
    f.Add(New StringFilterItem("IDCentro", data.IDCentro))

    dtObraPresupCentro = OCent.Filter(f)

    If Not dtObraPresupCentro Is Nothing AndAlso dtObraPresupCentro.Rows.Count > 0 Then
      Select Case data.TipoImporte
          Case datosRecuperarTasaCentro.enumTipoImporte.Coste
              Return dtObraPresupCentro.Rows(0)("TasaPresupCentroA")
          Case datosRecuperarTasaCentro.enumTipoImporte.Venta
              Return dtObraPresupCentro.Rows(0)("PrecioVentaA")
      End Select
    Else
      Return 0
    End If

  End Function

#End Region

#Region "ObraPresupGasto"

  ''' <summary>
  ''' Updates the expense lines listed in data.IDRegistrosActualizacion in the same way as the
  ''' centre lines. It does nothing for actions other than eXCelulas and eMargen.
  ''' </summary>
  <Task()> Public Shared Sub ActualizarPreciosObraPresupGasto(ByVal data As datosActualizacionPrecios, ByVal services As ServiceProvider)

    If data.TipoAccion = enumActualizarPresupuesto.eXCelulas Or data.TipoAccion = enumActualizarPresupuesto.eMargen Then
      data.Porcentaje = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf CalcularPorcentaje, data, services)

      Dim dtObraPresupGasto As DataTable
      Dim OGas As New ObraPresupGasto

      ' The rows found here only provide keys; the cached document's dtGastos receives the
      ' changes.
      dtObraPresupGasto = OGas.Filter(New InListFilterItem("IDLineaGasto", data.IDRegistrosActualizacion))

      If Not dtObraPresupGasto Is Nothing AndAlso dtObraPresupGasto.Rows.Count > 0 Then
        Dim presupuestos As DocumentInfoCache(Of DocumentoPresupuesto) = services.GetService(Of DocumentInfoCache(Of DocumentoPresupuesto))
        For Each dr As DataRow In dtObraPresupGasto.Select
          Dim presupuesto As DocumentoPresupuesto = presupuestos.GetDocument(dr("IDPresup"))
          Dim filtro As String = New NumberFilterItem("IDLineaGasto", dr("IDLineaGasto")).Compose(New AdoFilterComposer)
          ' Only the first row matching the line id is edited.
          Dim drsGasto() As DataRow = presupuesto.dtGastos.Select(filtro)
          Select Case data.TipoAccion
            Case enumActualizarPresupuesto.eXCelulas
              Select Case data.TipoActualizacion
                Case enumTipoActualizacionPreciosObras.Importe
                  data.Importe = drsGasto(0)("ImpPresupGastoA")
                  drsGasto(0)("ImpPresupGastoA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                  drsGasto(0) = OGas.ApplyBusinessRule("ImpPresupGastoA", drsGasto(0)("ImpPresupGastoA"), drsGasto(0))

                Case enumTipoActualizacionPreciosObras.ImporteCoste
                  ' A zero cost amount clears the sale amount and is left at zero, since
                  ' IncrementarImporte is not called.
                  If drsGasto(0)("ImpPresupGastoA") = 0 Then
                    drsGasto(0)("ImpPresupGastoVentaA") = 0
                  Else
                    data.Importe = drsGasto(0)("ImpPresupGastoA")
                    drsGasto(0)("ImpPresupGastoA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                  End If
                  drsGasto(0) = OGas.ApplyBusinessRule("ImpPresupGastoA", drsGasto(0)("ImpPresupGastoA"), drsGasto(0))

                Case enumTipoActualizacionPreciosObras.ImporteVenta
                  ' The sale amount is only raised when the cost amount is non-zero. For example,
                  ' with ImpPresupGastoA at 0 the sale amount becomes 0 whatever its earlier
                  ' value.
                  If drsGasto(0)("ImpPresupGastoA") = 0 Then
                    drsGasto(0)("ImpPresupGastoVentaA") = 0
                  Else
                    data.Importe = drsGasto(0)("ImpPresupGastoVentaA")
                    drsGasto(0)("ImpPresupGastoVentaA") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarImporte, data, services)
                  End If
                  drsGasto(0) = OGas.ApplyBusinessRule("ImpPresupGastoVentaA", drsGasto(0)("ImpPresupGastoVentaA"), drsGasto(0))

                Case enumTipoActualizacionPreciosObras.Margen
                  data.Margen = drsGasto(0)("MargenPresup")
                  drsGasto(0)("MargenPresup") = ProcessServer.ExecuteTask(Of datosActualizacionPrecios, Double)(AddressOf IncrementarMargen, data, services)
                  drsGasto(0) = OGas.ApplyBusinessRule("MargenPresup", drsGasto(0)("MargenPresup"), drsGasto(0))
              End Select

            ' Only eMargen reaches this branch, since the outer check admits just the two actions;
            ' the margin is set directly to data.Margen.
            Case Else
              drsGasto(0)("MargenPresup") = data.Margen
              drsGasto(0) = OGas.ApplyBusinessRule("MargenPresup", drsGasto(0)("MargenPresup"), drsGasto(0))

          End Select

          'Recalculamos la tasa del trabajo
          Dim data3 As New GeneralObras.DatosRecalcularImportes(presupuesto, presupuesto.dtGastos.TableName, dr("IDTrabajoPresup"))
          ' Recalculates the owning work from the expense table before the whole budget is
          ' recalculated.
          ProcessServer.ExecuteTask(Of GeneralObras.DatosRecalcularImportes)(AddressOf GeneralObras.ConfigurarRecalculoImportes, data3, services)

        Next

        'Recalculamos el presupuesto
        For Each idPresupuesto As Integer In presupuestos.Keys
          ' Every document held in the shared cache is written back and recalculated once, after
          ' all lines have been edited.
          Dim presu As DocumentoPresupuesto = presupuestos.GetDocument(idPresupuesto)
          presu.SetData()
          ProcessServer.ExecuteTask(Of DocumentoPresupuesto)(AddressOf ProcesoObraPresup.RecalcularImportes, presu, services)
        Next
      End If

    End If

  End Sub

#End Region

End Class
