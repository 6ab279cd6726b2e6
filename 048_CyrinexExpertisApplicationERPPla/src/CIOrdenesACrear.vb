' Shows a table of proposed manufacturing orders passed in by the caller, recalculates each row's
' quantity, lead time and end date, and lets the user generate manufacturing orders from the
' checked rows. On load, LoadParams must run before LoadDatos, because LoadDatos works on the
' table and flag it reads. LoadDatos keeps an untouched copy of the incoming rows so that later
' edits of the reject percentage can start again from the original shortfall. Cell edits recompute
' the dependent columns through the same article lead-time task and company-calendar date task
' used at load. GenerarOFS turns the checked rows, via LeerGrid, into two tables linked by a
' running Enlace number and passes them to the order-creation process.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Planificacion
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Obra
Imports Janus.Windows.GridEX

Public Class CIOrdenesACrear
    Inherits CIMnto


    '            ======================================
    '              Variables a nivel de Clase
    '            ======================================
    Private mdtOrdenesInicio As DataTable
    ''' <summary>
    ''' Table received under the "DtGrid" key; LoadDatos edits its rows in place and then binds it
    ''' to the grid.
    ''' </summary>
    Private DtOrdenes As DataTable
    ''' <summary>
    ''' Only when this is true does LoadDatos recalculate and bind the rows.
    ''' </summary>
    Private BlnPuntoPedido As Boolean
    ''' <summary>
    ''' Result codes for LeerGrid; TratamientoMensajesLeerGrid handles only Ok,
    ''' CantidadVaciaOnegativa and RegNoSelec.
    ''' </summary>
    Private Enum LeerGridMensajes As Integer
        Ok = 0
        CantidadVacia = -1
        CantidadNegativa = -2
        CantidadVaciaOnegativa = -3
        RegNoSelec = -4
        ErrorReg = -5
        Otros = -6
    End Enum



    Private Sub LoadDatos()
        If BlnPuntoPedido Then
            If DtOrdenes.Rows.Count > 0 Then
                ' The copy is taken before any row is changed, so it keeps the original negative
                ' shortfall that Grid_UpdatingCell reads back.
                mdtOrdenesInicio = DtOrdenes.Copy()
                Dim objArticulo As New Articulo()
                Dim objPlanCompra As New PlanificacionCompras
                Dim dblQFabri_Ajustada As Double
                For Each rowOrden As DataRow In DtOrdenes.Rows
                    'Recalculamos QAFabricar
                    If rowOrden("Diferencia") > 0 Then
                        rowOrden("Diferencia") = 0
                    End If

                    dblQFabri_Ajustada = Math.Abs(rowOrden("Diferencia"))


                    'Ajustamos si hay Porcentaje de rechazo
                    If 100 - Nz(rowOrden("PorcentajeRechazo"), 0) <> 0 Then
                        dblQFabri_Ajustada = dblQFabri_Ajustada * 100 / (100 - Nz(rowOrden("PorcentajeRechazo"), 0))
                    End If


                    rowOrden("FechaInicio") = Today.Date


                    ' Any quantity up to LoteMinimo, zero included, is raised to the lot. With a
                    ' lot of 60, a quantity of 50 becomes 60 and a quantity of 75 stays 75.
                    If dblQFabri_Ajustada <= rowOrden("LoteMinimo") Then
                        rowOrden("Diferencia") = rowOrden("LoteMinimo")
                    ElseIf dblQFabri_Ajustada > 0 AndAlso dblQFabri_Ajustada < rowOrden("LoteMinimo") Then
                        rowOrden("Diferencia") = rowOrden("LoteMinimo")
                    Else
                        rowOrden("Diferencia") = dblQFabri_Ajustada
                    End If

                    If dblQFabri_Ajustada > 0 And dblQFabri_Ajustada > rowOrden("LoteMinimo") Then
                        rowOrden("Diferencia") = dblQFabri_Ajustada
                    End If

                    ' Lead time comes from the article task, using the final quantity together
                    ' with the row's plan time, MRP lot flag, lot and daily capacity. The end date
                    ' is today plus that lead time in company-calendar days.
                    Dim DatosCalculo As New Articulo.DatosArtCalculo
                    DatosCalculo.plazo = rowOrden("PlazoFabricacion")
                    DatosCalculo.LoteMRP = rowOrden("AplicarLoteMRP")
                    DatosCalculo.Lote = rowOrden("LoteMinimo")
                    DatosCalculo.Capacidad = rowOrden("CapacidadDiaria")
                    DatosCalculo.QFabricar = rowOrden("Diferencia")

                    rowOrden("plazocalculado") = ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo, Double) _
                        (AddressOf Articulo.CalcularPlazoFabrica, DatosCalculo)

                    rowOrden("FechaFin") = SumarFechaCalendario(CDate(rowOrden("FechaInicio")), CDbl(rowOrden("plazocalculado")))


                    ' Each row's check column starts at 0; CheckAllRecords then checks every
                    ' record after the grid is refreshed.
                    rowOrden("Expertis.CheckValue") = 0
                Next

                BindEditEvents(DtOrdenes)
                Grid.DataSource = DtOrdenes

                Execute()

                CheckAllRecords()
            End If
        End If

        ' These commands are hidden whether or not rows were loaded.
        Me.ShowAllCheckedItems.Visible = Janus.Windows.UI.InheritableBoolean.False
        Me.UiCommandManager1.Commands("showfilterpanel").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Params is read as a Hashtable. With no Params, DtOrdenes stays Nothing and the flag stays
    ''' False, so LoadDatos skips the data and only hides the commands.
    ''' </summary>
    Private Sub LoadParams()
        If Not Params Is Nothing Then
            Dim par As New Hashtable
            par = Params
            DtOrdenes = par("DtGrid")
            BlnPuntoPedido = par("BlnPuntoPed")
        End If
    End Sub

    Private Sub LoadFormActions()
        ' Registers the form action that runs GenerarOFS.
        Me.FormActions.Add("Generar OF's", AddressOf GenerarOFS)
    End Sub

    Private Sub LoadGridActions()
        ' Grid action that opens the article of the current row.
        Grid.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
    End Sub

    Private Sub LoadEnums()
        ' Fills the AplicarLoteMRP column with the yes/no value list.
        EnumData.PopulateValueList("enumSiNo", Grid.Columns("AplicarLoteMRP"))
    End Sub

    Private Sub GenerarOFS()

        Dim Cancelar As Boolean = False
        ' Cancelar stays False only when the process was actually launched, so the form closes
        ' only after a run, whether or not it returned a log.
        If Grid.RecordCount > 0 Then
            Dim dt, DtOrigenes As DataTable
            Dim IntOk As Integer
            ' LeerGrid fills dt and DtOrigenes by reference. Its code decides which confirmation
            ' is shown, and a No answer cancels.
            IntOk = LeerGrid(dt, DtOrigenes)
            If Me.TratamientoMensajesLeerGrid(IntOk) Then
                If dt.Rows.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor

                    Dim Dp As New DataPrcCrearOF
                    Dp.DtNuevaOF = dt
                    Dp.DtNuevaOFOrigen = DtOrigenes
                    ' Without grouping, each checked row becomes its own order.
                    Dp.AgruparPorArticuloAlmacen = False

                    Dim dBE As New DataEngine
                    Dim objLog As LogProcess
                    objLog = dBE.RunProcess(GetType(PrcCrearOF), Dp)

                    Me.Cursor = Cursors.Default
                    ' When there is a log, the created documents are reported, the checks are
                    ' cleared and the grid is refreshed before the form closes.
                    If Not objLog Is Nothing Then
                        CommonMembers.TratarLog(objLog, enumTipoDocumentoCreado.OrdenFabricacion, True)
                        Me.UnCheckAllRecords()
                        Me.Execute()
                    Else
                        ExpertisApp.GenerateMessage("No se han Generado Ordenes de Fabricación.")
                    End If
                Else
                    Cancelar = True
                    ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.")
                End If
            Else
                Cancelar = True
            End If
        Else
            Cancelar = True
            ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.")
        End If

        If Not Cancelar Then
            Me.Close()
        End If

    End Sub


    Private Sub AccionAbrirArticulo()
        ' Concatenating String.Empty turns a DBNull article value into an empty string.
        GeneralPlanifCompra.AbrirArticulo(Grid.GetValue("IDArticulo") & String.Empty)
    End Sub


#Region " Funciones Auxiliares para la generación de Ordenes "


    'Tratamos los mensaje informativos:
    Private Function TratamientoMensajesLeerGrid(ByVal IntOk As Integer) As Boolean
        ' Returns True only when the user confirms. RegNoSelec and any unlisted code give False.
        Select Case IntOk
            Case LeerGridMensajes.Ok
                If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Ordenes de Fabricación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = MsgBoxResult.Yes Then
                    TratamientoMensajesLeerGrid = True
                Else
                    TratamientoMensajesLeerGrid = False

                End If
            Case LeerGridMensajes.CantidadVaciaOnegativa
                If ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Information) = MsgBoxResult.Yes Then
                    TratamientoMensajesLeerGrid = True
                Else
                    TratamientoMensajesLeerGrid = False

                End If
            Case LeerGridMensajes.RegNoSelec
                ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
                TratamientoMensajesLeerGrid = False
        End Select
    End Function

    ''' <summary>
    ''' Only checked rows with a positive Diferencia become orders. Each one gets an Enlace number
    ''' from 1 upward, shared by its order row and its origin row. A single skipped row switches the
    ''' result to CantidadVaciaOnegativa even when other rows are valid. For example, checked rows
    ''' of 50, 0 and 30 produce order rows with Enlace 1 and 2 and the CantidadVaciaOnegativa code.
    ''' If every checked row is skipped, Dt stays empty and GenerarOFS reports this after the
    ''' confirmation.
    ''' </summary>
    Private Function LeerGrid(ByRef Dt As DataTable, ByRef DtOrigen As DataTable) As Integer
        'Recorremos el Grid obteniendo los datos para generar las ordenes
        Dt = New DataTable
        Dt.Columns.Add("IdArticulo", GetType(String))
        Dt.Columns.Add("IdAlmacen", GetType(String))
        Dt.Columns.Add("QAFabricar", GetType(Double))
        Dt.Columns.Add("FechaInicio", GetType(Date))
        Dt.Columns.Add("FechaFin", GetType(Date))
        Dt.Columns.Add("Prioridad", GetType(Integer))
        Dt.Columns.Add("Plazo", GetType(Integer))
        Dt.Columns.Add("Origen", GetType(Integer))
        Dt.Columns.Add("Enlace", GetType(Integer))

        DtOrigen = New DataTable
        DtOrigen.Columns.Add("Origen", GetType(Integer))
        DtOrigen.Columns.Add("IDLineaOrigen", GetType(Integer))
        DtOrigen.Columns.Add("IDOrigen", GetType(String))
        DtOrigen.Columns.Add("NOrigen", GetType(String))
        DtOrigen.Columns.Add("Enlace", GetType(Integer))
        DtOrigen.Columns.Add("QAFabricar", GetType(Double))

        Dim rowDt, rowDtOrigen As DataRow
        Dim dtCheckedRecords As DataTable = Grid.CheckedRecords
        If dtCheckedRecords.Rows.Count > 0 Then
            LeerGrid = LeerGridMensajes.Ok
            Dim longEnlace As Long = 1
            For Each rowsel As DataRow In dtCheckedRecords.Select
                'Si la cantidad es menor de 0 no generamos la orden
                If Nz(rowsel("Diferencia"), 0) > 0 Then
                    rowDt = Dt.NewRow

                    rowDt.Item("IDArticulo") = rowsel("IDArticulo")
                    rowDt.Item("IDAlmacen") = rowsel("IDAlmacen")
                    rowDt.Item("QAFabricar") = rowsel("Diferencia")
                    rowDt.Item("FechaInicio") = rowsel("FechaInicio")
                    rowDt.Item("FechaFin") = rowsel("FechaFin")
                    rowDt.Item("Prioridad") = enumpvcPrioridad.PrioridadNormal
                    rowDt.Item("plazo") = rowsel("plazo")
                    rowDt.Item("Origen") = enumofoTipoOrigen.Planificador
                    rowDt.Item("Enlace") = longEnlace
                    Dt.Rows.Add(rowDt)

                    rowDtOrigen = DtOrigen.NewRow
                    rowDtOrigen.Item("Origen") = enumofoTipoOrigen.Planificador
                    ' The origin row records the warehouse as NOrigen and carries the same
                    ' quantity as its linked order row.
                    rowDtOrigen.Item("NOrigen") = rowsel("IDAlmacen")
                    rowDtOrigen.Item("QAFabricar") = rowsel("Diferencia")
                    rowDtOrigen.Item("Enlace") = longEnlace
                    DtOrigen.Rows.Add(rowDtOrigen)

                    longEnlace += 1
                Else
                    LeerGrid = LeerGridMensajes.CantidadVaciaOnegativa
                End If
            Next
        Else
            LeerGrid = LeerGridMensajes.RegNoSelec
        End If
    End Function

#End Region

    ''' <summary>
    ''' CInt rounds the lead time to whole days before the calendar task adds it; .NET rounds halves
    ''' to even, so 2.5 becomes 2.
    ''' </summary>
    Private Function SumarFechaCalendario(ByVal DteFecha As Date, ByVal DblPlazo As Double) As Date
        Dim Datos As New CalendarioEmpresa.DatosOperFechaCalen
        Datos.Fecha = DteFecha
        Datos.Plazo = CInt(DblPlazo)
        Return ExpertisApp.ExecuteTask(Of CalendarioEmpresa.DatosOperFechaCalen, Date) _
            (AddressOf CalendarioEmpresa.SumarFechaCalendario, Datos)
    End Function

#Region " Eventos del Control"

    Private Sub CIOrdenesACrear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Data must be loaded and bound before the actions and the value list are attached to the
        ' grid.
        LoadParams()
        LoadDatos()
        LoadFormActions()
        LoadGridActions()
        LoadEnums()
    End Sub

    ''' <summary>
    ''' The handler runs while the cell is being updated: e.Value holds the new value, while
    ''' Grid.GetValue reads the other columns of the current row.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim ObjArt As New Articulo
        Dim dblDiferencia As Double
        Select Case e.Column.Key
            Case "PorcentajeRechazo"
                ' The original row is found by article and warehouse in the snapshot. Only a
                ' negative original Diferencia gives a starting quantity; otherwise it starts from
                ' 0.
                If Not mdtOrdenesInicio Is Nothing AndAlso mdtOrdenesInicio.Rows.Count > 0 Then
                    Dim flt As New Filter
                    flt.Add(New StringFilterItem("IDArticulo", Grid.GetValue("IDArticulo")))
                    flt.Add(New StringFilterItem("IDAlmacen", Grid.GetValue("IDAlmacen")))
                    Dim strFilter As String = flt.Compose(New AdoFilterComposer)
                    Dim drDiferencia As DataRow() = mdtOrdenesInicio.Select(strFilter)

                    If Not drDiferencia Is Nothing AndAlso drDiferencia.Length > 0 Then
                        If Nz(drDiferencia(0)("Diferencia"), 0) < 0 Then dblDiferencia = Math.Abs(drDiferencia(0)("Diferencia"))
                    End If
                End If


                ' The original shortfall is rescaled by the new percentage and rounded: with a
                ' shortfall of -40 and 25%, 40 * 100 / 75 = 53.33 becomes 53. The lot minimum is
                ' not applied again here. At 100%, the current quantity is kept.
                If 100 - e.Value <> 0 Then
                    dblDiferencia = Math.Round(dblDiferencia * 100 / (100 - e.Value))
                Else
                    dblDiferencia = Grid.GetValue("Diferencia")
                End If
                Grid.SetValue("Diferencia", dblDiferencia)

                ' If the user agrees, the new percentage is also saved on the article record.
                If ExpertisApp.GenerateMessage("¿Desea modificar el nuevo Porcentaje de Pérdida en la ficha del artículo?.", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Information, ExpertisApp.Title) = MsgBoxResult.Yes Then
                    Dim dt As DataTable = ObjArt.SelOnPrimaryKey(Grid.GetValue("IDArticulo"))
                    dt.Rows(0)("PorcentajeRechazo") = e.Value
                    ObjArt.Update(dt)
                End If

            Case "Diferencia"
                'Recalculamos el plazo
                Dim DatosCalculo As New Articulo.DatosArtCalculo
                DatosCalculo.plazo = Grid.GetValue("PlazoFabricacion")
                DatosCalculo.LoteMRP = Grid.GetValue("AplicarLoteMRP")
                DatosCalculo.Lote = Grid.GetValue("LoteMinimo")
                DatosCalculo.Capacidad = Grid.GetValue("CapacidadDiaria")
                DatosCalculo.QFabricar = e.Value
                Grid.SetValue("PlazoCalculado", ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo, Double) _
                         (AddressOf Articulo.CalcularPlazoFabrica, DatosCalculo))
                Grid.SetValue("FechaFin", SumarFechaCalendario(Grid.GetValue("FechaInicio"), Grid.GetValue("PlazoCalculado")))

            Case "FechaInicio"
                ' A new start date moves the end date by the existing calculated lead time.
                Grid.SetValue("FechaFin", SumarFechaCalendario(e.Value, Grid.GetValue("PlazoCalculado")))

        End Select

    End Sub
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        If (e.Column.Key = "PorcentajeRechazo") OrElse _
            (e.Column.Key = "Diferencia") OrElse _
            (e.Column.Key = "FechaInicio") Then

            ' After any of these edits, unchecking and re-checking the current row leaves it
            ' checked, so LeerGrid includes it.
            Grid.UnCheckRecord()
            Grid.CheckRecord()
        End If
    End Sub

#End Region


End Class
