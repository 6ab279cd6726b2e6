' Business logic for the route operations of a manufacturing order: defaults for new rows,
' required-field checks, and lookups that fill dependent columns when the operation, centre or
' alternative route changes. An operation can be split: DesglosarOperacion flags the parent and
' saves a child row built by AddDesglose that carries the quantity still to process, then
' reschedules the order. On delete, ComprobarDesglosados either clears the parent's flag when its
' last child goes, or cascades deletion to a parent's children. It records their IDs in the
' LineasOrdenRutaEliminadas service so that NoHaSidoEliminada skips both delete tasks when those
' children reach the process again. Every path that changes the route set ends in
' RecalcularProgramacionOrden, which replans the whole order.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DAL
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Public Class OrdenRuta
    Inherits Cyrinex.Expertis.Engine.BE.BusinessHelper

    Private Const cnEntidad As String = "tbOrdenRuta"

    Public Sub New()

        MyBase.New(cnEntidad)

    End Sub

    Protected Overrides Sub RegisterAddnewTasks(ByVal addnewProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterAddnewTasks(addnewProcess)

        ' Runs after the base add-new tasks, so these defaults overwrite whatever the base may
        ' have set in the same columns.
        addnewProcess.AddTask(Of DataRow)(AddressOf AsignDefaultValues)
    End Sub

    ''' <summary>
    ''' Se asignan los valores por defecto a la nueva OrdenRuta
    ''' </summary>
    <Task()> Public Shared Sub AsignDefaultValues(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' The key is taken from the shared autonumber here, so a new row has its ID as soon as it
        ' is created. The other columns get neutral values: factors of 1, minutes for every time
        ' unit and production control on.
        data("IDOrdenRuta") = AdminData.GetAutoNumeric
        data("FactorHombre") = 1
        data("UdTiempoPrep") = enumorTiempo.Minutos
        data("UdTiempoEjec") = enumorTiempo.Minutos
        data("UdTiempo") = enumorTiempo.Minutos
        data("UDValoracion") = 1
        data("FactorProduccion") = 1
        data("ControlProduccion") = True
    End Sub

    Protected Overrides Sub RegisterDeleteTasks(ByVal deleteProcess As Engine.BE.BusinessProcesses.Process)
        MyBase.RegisterDeleteTasks(deleteProcess)

        ' Each task is gated separately by the same check, and the split check runs first so
        ' children are cascaded before the order is replanned.
        deleteProcess.AddIfThenTask(Of DataRow)(AddressOf NoHaSidoEliminada, AddressOf ComprobarDesglosados)
        deleteProcess.AddIfThenTask(Of DataRow)(AddressOf NoHaSidoEliminada, AddressOf RecalcularProgramacionOrdenDelete)
    End Sub

    <Task()> Public Shared Function NoHaSidoEliminada(ByVal data As DataRow, ByVal services As ServiceProvider) As Boolean
        ' Looks the row up in the IDs that ComprobarDesglosados stored while deleting a parent
        ' earlier in the same process.
        Dim blnDeleted As Boolean = services.GetService(Of LineasOrdenRutaEliminadas)().IDLineas.Contains(data("IDOrdenRuta"))
        If blnDeleted Then
            ' Only a row already deleted by cascade sets the context's Deleted flag; the flag is
            ' never reset to False here.
            services.GetService(Of DeleteProcessContext).Deleted = blnDeleted
        End If
        ' False for a cascaded row, which skips both the split check and the rescheduling for it.
        Return Not blnDeleted
    End Function

    <Task()> Public Shared Sub ComprobarDesglosados(ByVal data As DataRow, ByVal services As ServiceProvider)
        Dim oOperacion As New OrdenRuta


        ' A non-empty IDOrdenRutaPadre marks a child produced by a split.
        If Length(data("IDOrdenRutaPadre")) > 0 Then
            'Es una operación desglosada
            Dim fDesglosado As New Filter
            fDesglosado.Add(New NumberFilterItem("IDOrden", data("IDOrden")))
            fDesglosado.Add(New NumberFilterItem("IDOrdenRutaPadre", data("IDOrdenRutaPadre")))
            Dim dtDesgl As DataTable = oOperacion.Filter(fDesglosado)

            ' A count of exactly 1 is taken as the last child of that parent; with 2 or more
            ' siblings the parent stays marked as split.
            If dtDesgl.Rows.Count = 1 Then
                'Si ya no quedan desglosados, se pone el padre a desglosado = false
                Dim dt As DataTable = oOperacion.SelOnPrimaryKey(data("IDOrdenRutaPadre"))
                ' Guards against a parent that no longer exists, in which case nothing is updated.
                If dt.Rows.Count > 0 Then
                    dt.Rows(0)("Desglosado") = False
                    oOperacion.Update(dt)
                End If
            End If
        Else
            'Comprobamos si había una línea desglosada que también se ha eliminado
            ' y en ese caso la tratamos para que no aparezca el aviso
            Dim fDesglosado As New Filter
            fDesglosado.Add(New NumberFilterItem("IDOrden", data("IDOrden")))
            fDesglosado.Add(New NumberFilterItem("IDOrdenRutaPadre", data("IDOrdenRuta")))
            Dim dtDesgl As DataTable = oOperacion.Filter(fDesglosado)
            Dim rwHijo As DataRow
            For Each rwHijo In dtDesgl.Rows
                ' Each child of a deleted parent is deleted through the full cascade, not just
                ' removed from the table.
                BusinessHelper.DeleteRowCascade(rwHijo, services)

                ' Guardamos en el proceso las líneas que se van a borrar por cascada
                Dim lineasEliminadas As LineasOrdenRutaEliminadas = services.GetService(Of LineasOrdenRutaEliminadas)()
                ' Hashtable.Add throws if the same ID is already stored, so each child ID can be
                ' recorded once per process.
                lineasEliminadas.IDLineas.Add(rwHijo("IDOrdenRuta"), rwHijo("IDOrdenRuta"))
            Next
        End If
    End Sub

    <Task()> Public Shared Sub RecalcularProgramacionOrdenDelete(ByVal data As DataRow, ByVal services As ServiceProvider)
        ' Replans the whole order the deleted row belonged to, not just the deleted operation.
        ProcessServer.ExecuteTask(Of Integer)(AddressOf RecalcularProgramacionOrden, data("IDOrden"), services)
    End Sub

    ''' <summary>
    ''' Does nothing if the order is not found. Otherwise it passes every route row of the order,
    ''' sorted by Secuencia, to the planner with the order's FechaInicio as the start. It then saves
    ''' both the order and the route rows, so changes the planner makes to the passed rows are
    ''' persisted.
    ''' </summary>
    <Task()> Public Shared Sub RecalcularProgramacionOrden(ByVal IDOrden As Integer, ByVal services As ServiceProvider)
        Dim oOF As New OrdenFabricacion
        Dim dt As DataTable = oOF.SelOnPrimaryKey(IDOrden)
        If dt.Rows.Count > 0 Then
            Dim dtRutas As DataTable = New OrdenRuta().Filter(New NumberFilterItem("IDOrden", IDOrden), "Secuencia")
            Dim oDPO As New Programador.DataPlanOperaciones
            oDPO.DtOPs = dtRutas
            oDPO.DtmFechaIni = dt.Rows(0)("FechaInicio")
            Dim oFechas As FechasProgramacion = ProcessServer.ExecuteTask(Of Programador.DataPlanOperaciones, FechasProgramacion)(AddressOf Programador.PlanOperaciones, oDPO, services)
            ' A date left at its default value keeps the stored date instead of overwriting it.
            If oFechas.FechaInicioProg <> Nothing Then
                dt.Rows(0)("FechaInicioProg") = oFechas.FechaInicioProg
            End If
            If oFechas.FechaFinProg <> Nothing Then
                dt.Rows(0)("FechaFinProg") = oFechas.FechaFinProg
            End If
            UpdateTable(dt)
            UpdateTable(dtRutas)
        End If
    End Sub

    <Task()> Public Shared Sub DesglosarOperacion(ByVal IDOrdenRuta As Integer, ByVal services As ServiceProvider)
        ' IDs of zero or below are ignored, so nothing is split or replanned.
        If IDOrdenRuta > 0 Then
            ' Creamos una nueva línea en vRutas a partir de la linea actual
            Dim oOperacion As New OrdenRuta
            Dim dtOperacion As DataTable = oOperacion.SelOnPrimaryKey(IDOrdenRuta)
            If dtOperacion.Rows.Count > 0 Then 'Esto siempre debería ser true pq el registro vuelve a consultarse en la capa de datos
                ' Set before AddDesglose copies this row, so the child briefly inherits True and
                ' AddDesglose resets it to False.
                dtOperacion.Rows(0)("Desglosado") = True
                Dim drnew As DataRow = ProcessServer.ExecuteTask(Of DataTable, DataRow)(AddressOf AddDesglose, dtOperacion, services)
                ' Adding the child to the parent's table lets a single Update save both the
                ' parent's flag and the new row.
                dtOperacion.Rows.Add(drnew)
                oOperacion.Update(dtOperacion)

                ProcessServer.ExecuteTask(Of Integer)(AddressOf OrdenRuta.RecalcularProgramacionOrden, dtOperacion.Rows(0)("IDOrden"), services)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds, without saving, a child row copied from the parent in row 0. Its QFabricar is
    ''' whatever the parent still has to process, less what existing children already cover.
    ''' Example: parent QFabricar 100, Mecanizado with QEnviada 30, children totalling 50: 50 &lt;
    ''' 70, so the child gets 100 - 30 - 50 = 20. If the children total 70 or more, it gets 0.
    ''' </summary>
    <Task()> Public Shared Function AddDesglose(ByVal dtOperacion As DataTable, ByVal services As ServiceProvider) As DataRow
        Dim IDOrdenRuta As Integer = dtOperacion.Rows(0)("IDOrdenRuta")
        Dim fDesglosado As New Filter
        fDesglosado.Add(New NumberFilterItem("IDOrden", dtOperacion.Rows(0)("IDOrden")))
        fDesglosado.Add(New NumberFilterItem("IDOrdenRuta", FilterOperator.Distinct, IDOrdenRuta))
        fDesglosado.Add(New NumberFilterItem("IDOrdenRutaPadre", IDOrdenRuta))
        Dim dtDesgl As DataTable = New OrdenRuta().Filter(fDesglosado)
        Dim cantDesglosada As Double
        If dtDesgl.Rows.Count > 0 Then
            Dim drd As DataRow
            For Each drd In dtDesgl.Rows
                cantDesglosada += drd("QFabricar")
            Next
        End If
        Dim drHijo As DataRow
        drHijo = dtOperacion.NewRow
        ' Copying ItemArray gives the child every parent column; the lines below reset the key,
        ' the produced quantities and the parent link.
        drHijo.ItemArray = dtOperacion.Rows(0).ItemArray
        drHijo("IDOrdenRuta") = AdminData.GetAutoNumeric
        drHijo("QBuena") = 0
        drHijo("QRechazada") = 0
        drHijo("QDudosa") = 0
        drHijo("QEnviada") = 0
        drHijo("IDOrdenRutaPadre") = IDOrdenRuta
        Dim QActividad As Double
        ' Machining progress is measured by quantity sent, any other type by good quantity.
        If dtOperacion.Rows(0)("TipoOperacion") = enumtrTipoOperacion.Mecanizado Then
            QActividad = dtOperacion.Rows(0)("QEnviada")
        Else
            QActividad = dtOperacion.Rows(0)("QBuena")
        End If
        If cantDesglosada < dtOperacion.Rows(0)("QFabricar") - QActividad Then
            drHijo("QFabricar") = dtOperacion.Rows(0)("QFabricar") - QActividad - cantDesglosada
        Else
            drHijo("QFabricar") = 0
        End If
        drHijo("Desglosado") = False
        Return drHijo
    End Function

    <Task()> Public Shared Function InventarioEnCurso(ByVal data As DataInventarioEnCurso, ByVal services As ServiceProvider) As DataTable
        ' Runs the stored procedure with the inventory date and the filter composed into a single
        ' argument; the result is returned as a DataTable.
        Return CType(AdminData.Execute("spOfsInventarioEnCursoAFecha", False, data.fechaInventario, AdminData.ComposeFilter(data.fInventario)), DataTable)
    End Function

  ''' <summary>
  ''' Each entry ties a column change to the handler that refreshes the columns depending on it.
  ''' </summary>
  Public Overrides Function GetBusinessRules() As Engine.BE.BusinessRules
    Dim businessRules As New BusinessRules
    businessRules.Add("IDOperacion", AddressOf CambioOperacion)
    businessRules.Add("IDCentro", AddressOf CambioCentro)
    businessRules.Add("IDRutaOp", AddressOf CambioRutaOp)
    Return businessRules
  End Function

  <Task()> Public Shared Sub CambioOperacion(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' Cleared first so that an emptied operation code leaves no stale description.
    data.Current("DescOperacion") = Nothing
    If Length(data.Value) > 0 Then
      Dim oOperacion As New Operacion
      Dim dr As DataRow = oOperacion.GetItemRow(data.Value)
      data.Current("DescOperacion") = dr("DescOperacion")
    End If
  End Sub


  <Task()> Public Shared Sub CambioCentro(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    If Length(data.Value) > 0 Then
      'Comprobamos que el centro exista
      Dim oCentro As New Centro
      oCentro.GetItemRow(data.Value)

      ' Nz turns a null route into 0, so defaults are copied only when an alternative route is
      ' already set.
      If Nz(data.Current("IDRutaOp"), 0) > 0 Then
        Dim IDRutaOp As Integer = data.Current("IDRutaOp")

        'Comprobamos que la ruta alternativa exista para ese centro y cogemos los datos por defecto
        Dim f As New Filter
        f.Add(New NumberFilterItem("IDRutaOp", IDRutaOp))
        f.Add(New StringFilterItem("IDCentro", data.Value))
        ' The view is queried by route and centre together; with no match the current values are
        ' left untouched.
        Dim dt As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vCentroRutayRutaAlternativo", f)
        If dt.Rows.Count > 0 Then
          data.Current("TipoOperacion") = dt.Rows(0)("TipoOperacion")
          data.Current("FactorHombre") = dt.Rows(0)("FactorHombre")
          data.Current("TiempoPrep") = dt.Rows(0)("TiempoPrep")
          data.Current("UDTiempoPrep") = dt.Rows(0)("UDTiempoPrep")
          data.Current("TiempoEjecUnit") = dt.Rows(0)("TiempoEjecUnit")
          data.Current("UDTiempoEjec") = dt.Rows(0)("UDTiempoEjec")
          data.Current("CantidadTiempo") = dt.Rows(0)("CantidadTiempo")
          data.Current("UDTiempo") = dt.Rows(0)("UdTiempo")
          data.Current("IDUdProduccion") = dt.Rows(0)("IDUdProduccion")

          If IDRutaOp > 0 Then
            ' The new centre must be written before reapplying the route rule, because
            ' CambioRutaOp filters suppliers by the current IDCentro. The rule's returned row then
            ' replaces data.Current.
            data.Current("IDCentro") = data.Value
            data.Current = New OrdenRuta().ApplyBusinessRule("IDRutaOp", IDRutaOp, data.Current, data.Context)
          End If

        End If
      End If
    End If
  End Sub

  <Task()> Public Shared Sub CambioRutaOp(ByVal data As BusinessRuleData, ByVal services As ServiceProvider)
    ' AndAlso keeps the numeric comparison from running on a non-numeric value.
    Dim bolUnaRutaAlternativa As Boolean = IsNumeric(data.Value) AndAlso data.Value > 0
    If bolUnaRutaAlternativa Then
      Dim f1 As New Filter
      If Length(data.Current("IDCentro")) > 0 Then
        f1.Add(New StringFilterItem("IDCentro", data.Current("IDCentro")))
        f1.Add(New NumberFilterItem("IDRutaOp", data.Value))

        Dim f As New Filter
        ' Nesting f1 and adding Principal restricts the match to the main supplier for this centre
        ' and route.
        f.Add(f1)
        f.Add(New BooleanFilterItem("Principal", True))

        Dim dt As DataTable = New RutaProveedor().Filter(f)
        If dt.Rows.Count > 0 Then
          data.Current("IDProveedor") = dt.Rows(0)("IdProveedor")
          data.Current("IDUDProduccion") = dt.Rows(0)("IDUDProduccion")
          data.Current("UdTiempoPlazo") = dt.Rows(0)("UdTiempoPlazo")
          data.Current("PlazoSub") = dt.Rows(0)("PlazoSub")
          data.Current("UdValoracion") = dt.Rows(0)("UdValoracion")

          Dim f2 As New Filter
          ' f2 reuses the centre and route items from f1 and adds the chosen supplier and the
          ' quantity tier.
          f2.Add(f1(0))
          f2.Add(f1(1))
          f2.Add(New StringFilterItem("IDProveedor", dt.Rows(0)("IdProveedor")))
          f2.Add(New NumberFilterItem("QDesde", FilterOperator.LessThanOrEqual, data.Current("QFabricar")))
          ' Only tiers with QDesde up to QFabricar qualify, sorted by PrecioA ascending. Example:
          ' QFabricar 250 with tiers from 0, 100 and 500 keeps the first two, and the cheaper
          ' one's prices are copied.
          Dim dtPrecios As DataTable = New RutaProveedorLinea().Filter(f2, "PrecioA asc")
          If dtPrecios.Rows.Count > 0 Then
            data.Current("CosteOperacionEA") = dtPrecios.Rows(0)("PrecioA")
            data.Current("CosteOperacionEB") = dtPrecios.Rows(0)("PrecioB")
            data.Current("CosteOperacionE") = dtPrecios.Rows(0)("Precio")
          End If
        End If
      End If
    End If
  End Sub

  Protected Overrides Sub RegisterValidateTasks(ByVal validateProcess As Engine.BE.BusinessProcesses.Process)
    MyBase.RegisterValidateTasks(validateProcess)
    ' Both checks run in order, and each raises an error when its column is empty.
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarOperacion)
    validateProcess.AddTask(Of DataRow)(AddressOf ValidarCentro)
  End Sub

  <Task()> Public Shared Sub ValidarOperacion(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDOperacion")) = 0 Then
      ApplicationService.GenerateError("El código de operación es obligatorio.")
    End If
  End Sub

  <Task()> Public Shared Sub ValidarCentro(ByVal data As DataRow, ByVal services As ServiceProvider)
    If Length(data("IDCentro")) = 0 Then
      ApplicationService.GenerateError("El centro de operación es obligatorio.")
    End If
  End Sub

  ''' <summary>
  ''' Parameters for InventarioEnCurso: an optional cut-off date and the filter to compose into the
  ''' procedure call.
  ''' </summary>
  <Serializable()> _
Public Class DataInventarioEnCurso

    Public fechaInventario As Date?
    Public fInventario As Filter

    Public Sub New(ByVal fechaInventario As Date?, ByVal fInventario As Filter)
      Me.fechaInventario = fechaInventario
      Me.fInventario = fInventario
    End Sub
  End Class

End Class
