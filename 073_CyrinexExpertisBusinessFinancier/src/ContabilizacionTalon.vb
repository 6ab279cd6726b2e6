' Reverses the posting of cheque payments sent in a remittance, all inside one transaction.
' DescontabilizarEnviados picks payments either from an explicit list or by process ID. It asks
' ProcesoContabilizacion which payments are involved in unbalanced entries. Then, for each
' payment, it either deletes its journal lines and recomputes its posting state, or, when
' ProvocaDescuadre returns True, leaves the journal alone and resets the payment row from the
' earlier lookup. Both changed tables are then saved together before the commit.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.[Global]

''' -----------------------------------------------------------------------------
''' Project	 : Business.Financiero
''' Module	 : ContabilizacionTalon
''' -----------------------------------------------------------------------------
''' <summary>
''' Clase que contendrá la lógica para contabilizar los talones desde una remesa
''' </summary>
''' -----------------------------------------------------------------------------
Public Class ContabilizacionTalon

    #Region " Métodos compartidos "

    <Task()> Public Shared Sub DescontabilizarEnviados(ByVal data As DataDescontabilizacion, ByVal services As ServiceProvider)
        Dim oParam As ParametroContabilizacion = services.GetService(Of ParametroContabilizacion)()
        Dim dtClientePropio As DataTable
        Dim oPreContab As DiarioContable
        Dim oCacheEjercicio As EntityInfoCache(Of EjercicioContableInfo) = services.GetService(Of EntityInfoCache(Of EjercicioContableInfo))()
        Dim oDataEstado As Comunes.DataValidarEstado

        Dim Filtro As Filter
        Dim IDsdocumento() As Object
        Dim IDsApuntes() As Integer
        Dim oPago As Pago, m_oUp As UpdatePackage
        Dim oEjer As EjercicioContableInfo
        Dim IDEjerTrib As String
        Dim aEstadosAnterior As DataRow()
        Dim oProvocaDescuadre As ProcesoContabilizacion.DataProvocaDescuadre

        ' Recuperamos la informacion de proceso para ver si afecta al uso de situaciones
        Dim oInfoProcess As ProcessInfoContabilizacion = services.GetService(Of ProcessInfoContabilizacion)()
        ' The requested situation is stored in the shared process info, and the loop reads it from
        ' there. A missing or negative value leaves Situacion unchanged.
        oInfoProcess.NuevaSituacion = data.NuevaSituacion

        ' Siempre buscamos por menos que si tenemos los elementos para poder darle mejores resultados al usuario
        Filtro = New Filter
        ' The explicit list is used only when no process ID is given (Guid.Empty) and the list has
        ' rows. If both are supplied, the selection is by process ID.
        If data.IDProcess.Equals(Guid.Empty) AndAlso Not data.ElementosDescontabilizar Is Nothing AndAlso data.ElementosDescontabilizar.Rows.Count > 0 Then
            Dim aLista() As Object = {}

            For Each r As DataRow In data.ElementosDescontabilizar.Rows
                ' The array grows by one slot per row, so three rows give a three-element IN list
                ' of IDPago values.
                ReDim Preserve aLista(aLista.Length)
                aLista(aLista.Length - 1) = r("IDPago")
            Next
            Filtro.Add(New InListFilterItem("IDPago", aLista, FilterType.Numeric))
        Else
            Filtro.Add(New GuidFilterItem("IDProcess", data.IDProcess))
        End If

        ' Together with the process or ID filter, this keeps only payments whose cheque entry was
        ' generated while their Contabilizado column is 0.
        Filtro.Add(New NumberFilterItem("GeneradoAsientoTalon", FilterOperator.GreaterThan, 0))
        Filtro.Add(New NumberFilterItem("Contabilizado", 0)) ' <--- Siempre por menos con el fin de coger los que esten a "Generado" ó "Pendiente"

        ' Empezamos proceso de descontabilizacion
        ProcessServer.ExecuteTask(Of Object)(AddressOf Comunes.BeginTransaction, Nothing, services)

        Dim dtResult As DataTable = New DataEngine().Filter("vNegDescontabilizarEnviados", _
                                            Filtro)
        ' The result table gets the Pago type name before it is saved per row and again in the
        ' final package.
        dtResult.TableName = GetType(Pago).Name

        If dtResult.Rows.Count > 0 Then

            'Comprobamos que esten todos los apuntes en estado pendiente o generado
            IDsdocumento = New Object() {}
            For Each idocumento As DataRow In dtResult.Rows
                ReDim Preserve IDsdocumento(IDsdocumento.Length)
                IDsdocumento(IDsdocumento.Length - 1) = idocumento("IDPago")
            Next

            '01- Comprobamos que el asiento tenga un cuadre, sino provocamos un descuadre
            Filtro.Clear()
            ' The payment IDs are matched as text against IDDocumento in the journal, while the
            ' payment filters treat the same IDs as numeric.
            Filtro.Add(New InListFilterItem("IDDocumento", IDsdocumento, FilterType.Text))
            Filtro.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pagos))

            ' Returns integer IDs that are then used as IDPago values to load payment rows.
            IDsApuntes = ProcessServer.ExecuteTask(Of Filter, Integer())(AddressOf ProcesoContabilizacion.ComprobarDescuadreAsiento, Filtro, services)

            ' Sizing with Length - 1 turns an empty result into an empty array, and the payment
            ' lookup below is then skipped.
            Dim IDsApunteRes(IDsApuntes.Length - 1) As Object
            IDsApuntes.CopyTo(IDsApunteRes, 0)

            oPago = New Pago
            If IDsApunteRes.Length > 0 Then
                ' Loads the current payment rows for those IDs. ProvocaDescuadre receives this
                ' table, and the Else branch edits rows taken from it.
                dtClientePropio = oPago.Filter(New InListFilterItem("IDPago", IDsApunteRes, FilterType.Numeric))
            End If

            '02- Eliminamos diario contable, actualizamos las fechas de cobro de la factura, motivos impagados, y fecha de cobro y fecha de cobro definitivo
            oPreContab = New DiarioContable
            oProvocaDescuadre = New ProcesoContabilizacion.DataProvocaDescuadre(dtClientePropio, "IDPago")
            For Each dr As DataRow In dtResult.Rows

                ' One data object is reused for every row, and only IDDescuadra changes between
                ' iterations.
                oProvocaDescuadre.IDDescuadra = dr("IDPago")
                ' When ProvocaDescuadre returns False, the payment's journal lines are deleted and
                ' its state is recomputed. When it returns True, the journal is kept and the
                ' payment state is forced back to not posted.
                If Not ProcessServer.ExecuteTask(Of ProcesoContabilizacion.DataProvocaDescuadre, Boolean)(AddressOf ProcesoContabilizacion.ProvocaDescuadre, oProvocaDescuadre, services) Then
                    ' Eliminamos el asiento contable

                    Dim oFilDiario As New Filter
                    oFilDiario.Add(New NumberFilterItem("IDDocumento", dr("IDPago")))
                    oFilDiario.Add(New NumberFilterItem("IDTipoApunte", enumDiarioTipoApunte.Pagos))

                    ' The lines are deleted from the fiscal year stored on the payment row.
                    Dim odeleteData As New DiarioContable.DataDeleteWhereFilter(dr("IDEjercicio"), oFilDiario)
                    ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, odeleteData, services)

                    ' With multiple accounting, the same document lines are also deleted from the
                    ' tax year linked to that fiscal year, when one is set.
                    If oParam.ContabilidadMultiple Then
                        'Eliminamos los apuntes del ejercicio tributario tambien
                        oEjer = oCacheEjercicio.GetEntity(dr("IDEjercicio"))
                        IDEjerTrib = oEjer.IDEjercicioTributario

                        If Length(IDEjerTrib) > 0 Then
                            odeleteData = New DiarioContable.DataDeleteWhereFilter(IDEjerTrib, oFilDiario)
                            ProcessServer.ExecuteTask(Of DiarioContable.DataDeleteWhereFilter, Boolean)(AddressOf DiarioContable.DeleteWhereFilter, odeleteData, services)

                        End If
                    End If
                    ' Actualizamos estado de contabilización a Generado
                    oDataEstado = New Comunes.DataValidarEstado(dr("IDPago"), enumDiarioTipoApunte.Pagos)
                    oDataEstado.Descontabilizar = True
                    ' With Descontabilizar set, ValidarEstado computes the state the payment
                    ' returns to, and that value goes into Contabilizado.
                    dr("Contabilizado") = ProcessServer.ExecuteTask(Of Comunes.DataValidarEstado, Integer)(AddressOf Comunes.ValidarEstado, oDataEstado, services)
                    ' el campo Contabilizado y GeneradoAsientoTalon quedaran igualados siempre, ya que son los pagos 
                    'contabilizados mediante Talones
                    dr("FechaContabilizacion") = DBNull.Value
                    dr("GeneradoAsientoTalon") = dr("Contabilizado")
                    ' Guardamos la situacion a la que pasamos
                    If oInfoProcess.NuevaSituacion.HasValue AndAlso oInfoProcess.NuevaSituacion >= 0 Then dr("Situacion") = oInfoProcess.NuevaSituacion

                    'Actualizar la fecha de pago
                    dr("FechaPago") = DBNull.Value
                    ' With FechaPago cleared, these two calls recompute the invoice declaration
                    ' date and the collection date from the payment row.
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(dr), services)
                    ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(dr), services)

                    ' The whole result table is saved on each pass, not just the current row.
                    BusinessHelper.UpdatePackage(New UpdatePackage(dr.Table))
                Else

                    Dim oFiltro As New Filter

                    oFiltro.Add(New NumberFilterItem("IDPago", dr("IDPago")))

                    ' The ID filter is composed as an ADO expression so that DataTable.Select can
                    ' find the row in memory.
                    Dim strFilter As String = oFiltro.Compose(New AdoFilterComposer)

                    aEstadosAnterior = dtClientePropio.Select(strFilter)

                    If aEstadosAnterior.Length > 0 Then
                        If oInfoProcess.NuevaSituacion.HasValue AndAlso oInfoProcess.NuevaSituacion >= 0 Then aEstadosAnterior(0)("Situacion") = oInfoProcess.NuevaSituacion
                        ' Unlike the other branch, both state columns are set directly to not
                        ' posted rather than computed by ValidarEstado.
                        aEstadosAnterior(0)("Contabilizado") = enumContabilizado.sinContabilizar
                        aEstadosAnterior(0)("GeneradoAsientoTalon") = enumContabilizado.sinContabilizar
                        aEstadosAnterior(0)("FechaContabilizacion") = DBNull.Value
                        aEstadosAnterior(0)("FechaPago") = DBNull.Value

                        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Pago.ActualizarFechaParaDeclaracionFactura, New DataRowPropertyAccessor(aEstadosAnterior(0)), services)
                        ProcessServer.ExecuteTask(Of IPropertyAccessor)(AddressOf Cobro.ActualizarFechaCobroDesdePago, New DataRowPropertyAccessor(aEstadosAnterior(0)), services)
                    End If
                    ' The table is named after Pago before saving, like the result table.
                    aEstadosAnterior(0).Table.TableName = GetType(Pago).Name
                    BusinessHelper.UpdatePackage(New UpdatePackage(aEstadosAnterior(0).Table))
                End If
            Next

            ' After the loop, both tables are passed together to Pago.Update within the same
            ' transaction.
            m_oUp = New UpdatePackage
            If Not dtResult Is Nothing Then m_oUp.Add(dtResult)
            If Not dtClientePropio Is Nothing Then m_oUp.Add(dtClientePropio)

            oPago.Update(m_oUp, services)

        End If
        ' The commit runs whether or not any payments matched the filter.
        ProcessServer.ExecuteTask(Of Boolean)(AddressOf Comunes.CommitTransaction, True, services)

    End Sub
#End Region

End Class
