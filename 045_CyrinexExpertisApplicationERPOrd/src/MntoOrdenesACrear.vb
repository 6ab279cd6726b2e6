' Shows proposed manufacturing orders built from sales order lines and, when the user runs the
' action, creates them through the PrcCrearOF process. The caller passes the rows and a
' priority-changed flag through Params, and LoadDatos places them in the grid before registering
' the Generar Ordenes action. Cell edits keep each row consistent: a new quantity recalculates
' lead time and dates, a new start date moves the end date, a reject percentage rebuilds the
' quantity, and a priority edit marks priorities for saving. AccionGenerarOrden then asks
' CrearDatatables for two tables linked by Enlace, confirms through TratarMensajes, writes changed
' priorities back to the order headers and runs the process.
Option Compare Text

#Region " Imports "

Imports Cyrinex.Expertis.Engine.UI.ExpertisApp
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.DataAccess
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Produccion
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.Albaran
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Engine.BE

#End Region

''' <summary>
''' Inherits CIMnto, whose Grid, Params, FormActions, ExecuteActions, UnCheckAllRecords and Execute
''' members this form relies on.
''' </summary>
Public Class MntoOrdenesACrear
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Result codes of CrearDatatables. Only Ok, CantidadVaciaOnegativa and RegNoSelec are returned
    ''' by it, and TratarMensajes turns each of those into a dialog.
    ''' </summary>
    Public Enum LeerGridMensajes

        Ok = 0
        CantidadVacia = -1
        CantidadNegativa = -2
        CantidadVaciaOnegativa = -3
        RegNoSelec = -4

    End Enum

#Region " Variables privadas "
    ''' <summary>
    ''' Default Pec read at load. It is added to Plazo when an edit to the start date moves the end
    ''' date.
    ''' </summary>
    Private MLngPec As Long
    ''' <summary>
    ''' When True, AccionGenerarOrden copies each grid row's Prioridad to its sales order header
    ''' before creating orders. It is set from the CambioPrioridad parameter or by editing the
    ''' Prioridad column.
    ''' </summary>
    Private BlnCambioPrioridad As Boolean
#End Region

#Region " Funciones Privadas "

    ''' <summary>
    ''' Fills the two empty tables passed in, giving each its columns and then one row per grid line
    ''' whose QFabricar is positive. Dt holds the order data and DtOrigen the sales order line it
    ''' comes from. Both rows of a pair get the same Enlace, counting from 1 over included lines
    ''' only, so with grid quantities 5, 0, 3 the first and third lines get Enlace 1 and 2.
    ''' </summary>
    Private Function CrearDatatables(ByRef Dt As DataTable, ByRef DtOrigen As DataTable) As LeerGridMensajes

        Dim DtGrid As DataTable = Me.Grid.DataSource
        Dim row As DataRow
        Dim oRowOrigen As DataRow
        Dim lngIndex As Long

        ' These column types must accept the grid values copied below. The origin line id goes
        ' into an Int32 IDOrigen in Dt but into a String IDOrigen in DtOrigen.
        Dt.Columns.Add("IdArticulo", Type.GetType("System.String"))
        Dt.Columns.Add("IdAlmacen", Type.GetType("System.String"))
        Dt.Columns.Add("IDCentroGestion", Type.GetType("System.String"))
        Dt.Columns.Add("QAFabricar", Type.GetType("System.Double"))
        Dt.Columns.Add("FechaInicio", Type.GetType("System.DateTime"))
        Dt.Columns.Add("FechaFin", Type.GetType("System.DateTime"))
        Dt.Columns.Add("Prioridad", Type.GetType("System.Int32"))
        Dt.Columns.Add("IDPedido", Type.GetType("System.Int32"))
        Dt.Columns.Add("PlazoFabrica", Type.GetType("System.Int32"))
        Dt.Columns.Add("Origen", Type.GetType("System.Int32"))
        Dt.Columns.Add("IdOrigen", Type.GetType("System.Int32"))
        Dt.Columns.Add("NOrigen", Type.GetType("System.String"))
        Dt.Columns.Add("Enlace", Type.GetType("System.Int32"))
        Dt.Columns.Add("LoteMinimo", GetType(Double))
        Dt.Columns.Add("QDisponible", GetType(Double))


        DtOrigen.Columns.Add("IdArticulo", Type.GetType("System.String"))
        DtOrigen.Columns.Add("IdAlmacen", Type.GetType("System.String"))
        DtOrigen.Columns.Add("IDCentroGestion", Type.GetType("System.String"))
        DtOrigen.Columns.Add("Origen", Type.GetType("System.Int32"))
        DtOrigen.Columns.Add("IDLineaOrigen", Type.GetType("System.Int32"))
        DtOrigen.Columns.Add("IDOrigen", Type.GetType("System.String"))
        DtOrigen.Columns.Add("NOrigen", Type.GetType("System.String"))
        DtOrigen.Columns.Add("Enlace", Type.GetType("System.Int32"))
        DtOrigen.Columns.Add("QAFabricar", Type.GetType("System.Double"))

        'Compruebo que hay registros en El Grid.
        If DtGrid.Rows.Count > 0 Then

            lngIndex = 1
            ' Starts as Ok and is only downgraded inside the loop, so Ok is returned only when
            ' every line has a positive quantity.
            CrearDatatables = LeerGridMensajes.Ok

            For Each row In CType(Me.Grid.DataSource, DataTable).Select

                'Compruebo que las cantidades no estén Vacias si estan vacias las consideramos igual a cero, y que son mayores que cero
                If Nz(row("QFabricar"), Nothing) > 0 Then

                    Dim DtRow As DataRow = Dt.NewRow

                    ' DataTable column lookup falls back to a case-insensitive match, so IdPedido,
                    ' origen and IDOrigen write to the IDPedido, Origen and IdOrigen columns
                    ' declared above.
                    DtRow("Enlace") = lngIndex
                    DtRow("IdArticulo") = row("IdArticulo")
                    DtRow("IdAlmacen") = row("IdAlmacen")
                    DtRow("IDCentroGestion") = row("IDCentroGestion")
                    DtRow("QAFabricar") = row("QFabricar")
                    DtRow("FechaInicio") = row("FechaInicio")
                    DtRow("FechaFin") = row("FechaFin")
                    DtRow("Prioridad") = row("Prioridad")
                    DtRow("IdPedido") = row("IdPedido")
                    DtRow("PlazoFabrica") = row("Plazo")
                    ' Every row is tagged as coming from a sales order, with IdLineaPedido as its
                    ' origin id and NPedido as its origin number.
                    DtRow("origen") = Business.BusinessEnum.enumofoTipoOrigen.Pedido
                    DtRow("IDOrigen") = row("IdLineaPedido")
                    DtRow("NOrigen") = row("NPedido")
                    DtRow("LoteMinimo") = row("LoteMinimo")
                    DtRow("QDisponible") = row("QDisponible")

                    Dt.Rows.Add(DtRow)

                    oRowOrigen = DtOrigen.NewRow

                    oRowOrigen("IdArticulo") = row("IdArticulo")
                    oRowOrigen("IdAlmacen") = row("IdAlmacen")
                    oRowOrigen("IDCentroGestion") = row("IDCentroGestion")
                    oRowOrigen("origen") = Business.BusinessEnum.enumofoTipoOrigen.Pedido
                    oRowOrigen("IDLineaOrigen") = row("IdLineaPedido")
                    oRowOrigen("IDOrigen") = row("IdLineaPedido")
                    oRowOrigen("NOrigen") = row("NPedido")
                    oRowOrigen("QAFabricar") = row("QFabricar")
                    oRowOrigen("Enlace") = lngIndex

                    DtOrigen.Rows.Add(oRowOrigen)

                    lngIndex += 1
                Else

                    ' Once any line is excluded, the result stays CantidadVaciaOnegativa, because
                    ' later valid lines do not reset it. This also happens when every line is
                    ' excluded, and a confirmed run then stops without creating orders.
                    CrearDatatables = LeerGridMensajes.CantidadVaciaOnegativa

                End If

            Next

        Else

            ' Reached only with an empty grid. AccionGenerarOrden checks for rows before calling,
            ' so this branch is not taken from there.
            Return LeerGridMensajes.RegNoSelec

        End If

    End Function

    ''' <summary>
    ''' Turns a CrearDatatables result into a user decision, returning True only when the user
    ''' answers Yes to the confirmation shown for Ok or for excluded lines. RegNoSelec shows a
    ''' notice and returns False, and any other value also returns False, the default of a Boolean
    ''' function that reaches no Return.
    ''' </summary>
    Private Function TratarMensajes(ByVal Resultado As LeerGridMensajes) As Boolean

        If Resultado = LeerGridMensajes.Ok Then

            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Ordenes de Fabricación de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If

        ElseIf Resultado = LeerGridMensajes.CantidadVaciaOnegativa Then

            If ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                Return True
            Else
                Return False
            End If

        ElseIf Resultado = LeerGridMensajes.RegNoSelec Then

            ExpertisApp.GenerateMessage("No se han seleccionado líneas.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False

        End If

    End Function

#End Region

#Region " Acciones Específicas "

    ''' <summary>
    ''' Handler of the Generar Ordenes action. The order of steps matters: the tables are built and
    ''' confirmed first, priorities are saved next, and then the creation process runs. The form
    ''' closes after any attempt that had rows to send, whether or not a log came back.
    ''' </summary>
    Private Sub AccionGenerarOrden()

        Dim dtNuevos As New DataTable
        Dim dtNuevosOrigen As New DataTable

        'Chequea si hay registros para operar.
        Dim dtGrid As DataTable = Me.Grid.DataSource
        Dim iNumRw As Integer

        '-----------------------------
        '1-Chequea si hay registros para operar.
        If Not dtGrid Is Nothing AndAlso dtGrid.Rows.Count > 0 Then
            iNumRw = 1
        Else
            iNumRw = 0
        End If

        '2-Procesa las Ordenes
        If iNumRw <> 0 Then

            'Creo la nueva linea para añadir en las líneas de Pedido.
            Dim LeerResultado As LeerGridMensajes = Me.CrearDatatables(dtNuevos, dtNuevosOrigen)

            If Me.TratarMensajes(LeerResultado) Then

                'En el caso de que al final del proceso de síntesis no haya ningún registro salimos de todo el proceso de Síntesis.
                If dtNuevos.Rows.Count > 0 Then

                    Me.Cursor = Cursors.WaitCursor

                    If Me.BlnCambioPrioridad Then

                        Dim BDPED As New PedidoVentaCabecera
                        Dim DtModPriori As DataTable
                        Dim DtRowMod As DataRow
                        ' Walks every grid row, including lines left out for lack of quantity. It
                        ' updates a header only when its Prioridad differs, so unchanged orders
                        ' are not rewritten, and it assumes the header exists because Rows(0) is
                        ' read directly. These updates are saved before PrcCrearOF runs, and
                        ' nothing here reverts them afterwards.
                        For Each DtRowMod In dtGrid.Select()

                            DtModPriori = BDPED.SelOnPrimaryKey(DtRowMod("IdPedido"))
                            If DtModPriori.Rows(0)("Prioridad") <> DtRowMod("Prioridad") Then
                                DtModPriori.Rows(0)("Prioridad") = DtRowMod("Prioridad")
                                BDPED.Update(DtModPriori)
                            End If

                        Next

                    End If

                    ' The process receives both linked tables and, from ChkGenAgrup, whether to
                    ' group orders by article and warehouse.
                    Dim DatosCrear As New DataPrcCrearOF

                    DatosCrear.DtNuevaOF = dtNuevos
                    DatosCrear.DtNuevaOFOrigen = dtNuevosOrigen
                    DatosCrear.AgruparPorArticuloAlmacen = Me.ChkGenAgrup.Checked

                    Dim BE As New Engine.BE.DataEngine
                    ' Runs PrcCrearOF through the engine. A Nothing log is taken to mean that no
                    ' orders were created.
                    Dim Log As Business.General.LogProcess = BE.RunProcess(GetType(PrcCrearOF), DatosCrear)

                    Me.Cursor = Cursors.Default

                    'invalidar el stock y operaciones con las Ordenes de fabricación
                    If Not Log Is Nothing Then
                        ' Reports the created manufacturing orders from the log, then unchecks the
                        ' records and calls Execute before the form closes.
                        CommonClasses.CommonMembers.TratarLog(Log, enumTipoDocumentoCreado.OrdenFabricacion, True, True, Nothing)

                        Me.UnCheckAllRecords()
                        Me.Execute()

                    Else
                        ExpertisApp.GenerateMessage("No se han Generado Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If

                    Me.Close()
                Else
                    ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("No hay líneas para generar Ordenes de Fabricación.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

    End Sub

#End Region

#Region " Procesar forms"

    ''' <summary>
    ''' Reads its input from Params: DtDatosCrear must be a DataTable with the grid columns used in
    ''' this form, and CambioPrioridad a Boolean. A missing key yields Nothing, which leaves the
    ''' grid unset or the flag False. The action and the execute-actions toggle are enabled only
    ''' when rows arrive, so empty input leaves the form with nothing to run.
    ''' </summary>
    Private Sub LoadDatos()

        Dim Parametro As New Parametro
        MLngPec = Parametro.PecPredeterminado
        ' Fills the Prioridad column's value list from the enumpvcprioridad enum, so priority
        ' edits choose from its values.
        EnumData.PopulateValueList("enumpvcprioridad", Grid.Columns("Prioridad"))

        ' Pasar parametros
        Dim DtDatos As New DataTable
        Dim dicFiltro As New Hashtable

        If Not dicFiltro Is Nothing Then

            dicFiltro = Me.Params
            DtDatos = dicFiltro("DtDatosCrear")
            BlnCambioPrioridad = dicFiltro("CambioPrioridad")

        End If

        If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then

            Dim LoteMinimoPredeterminado As Boolean = Parametro.LoteMinimoPredeterminado
            ' QFabricar and QDisponible are read into Double variables, so each row needs numeric
            ' values in both columns or the conversion fails.
            For Each row As DataRow In DtDatos.Select
                Dim PorcentajeRechazo As Double = Nz(row("PorcentajeRechazo"), 0)
                Dim Cantidad As Double = row("QFabricar")
                Dim Formato As Double = row("QDisponible")

                'Se quita el calculo del loteminimo segun configuracion
                row("QFabricar") = Cantidad

            Next

            Me.Grid.DataSource = DtDatos
            Me.FormActions.Add("Generar Ordenes", AddressOf AccionGenerarOrden)
            Me.ExecuteActions.Enabled = Janus.Windows.UI.InheritableBoolean.True

        End If

    End Sub

#End Region

#Region " Eventos "

    Private Sub MntoOrdenesACrear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadDatos()

    End Sub

    ''' <summary>
    ''' Keeps dependent cells in step after an edit on the current grid row. The SetValue calls here
    ''' change other columns of that same row.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated

        With Me.Grid

            Select Case e.Column.Key

                Case "QFabricar"

                    Dim Parametro As New Parametro
                    ' Reads the default Pec again instead of using MLngPec, although both come
                    ' from PecPredeterminado.
                    Dim DescontarPec As Integer = Parametro.PecPredeterminado

                    Dim art As New Articulo
                    ' Lead time and dates are recalculated only when the article is found.
                    ' Otherwise Plazo and both dates keep their values.
                    Dim dtArt As DataTable = art.SelOnPrimaryKey(.GetValue("IDArticulo"))

                    If Not dtArt Is Nothing AndAlso dtArt.Rows.Count > 0 Then

                        Dim DatosArticulo As New Articulo.DatosArtCalculo
                        DatosArticulo.plazo = dtArt.Rows(0)("PlazoFabricacion")
                        DatosArticulo.LoteMRP = dtArt.Rows(0)("AplicarLoteMRP")
                        DatosArticulo.Lote = .GetValue("LoteMinimo")
                        DatosArticulo.Capacidad = dtArt.Rows(0)("CapacidadDiaria")
                        DatosArticulo.QFabricar = .GetValue("QFabricar")
                        ' The new Plazo comes from CalcularPlazoFabrica, using the article's
                        ' PlazoFabricacion, AplicarLoteMRP and CapacidadDiaria with the row's
                        ' LoteMinimo and new quantity. It is then read back from the cell to
                        ' compute the dates below.
                        .SetValue("Plazo", ExecuteTask(Of Articulo.DatosArtCalculo, Double)(AddressOf Articulo.CalcularPlazoFabrica, DatosArticulo))

                        'Calculamos las fechas
                        Dim DatosOperCalculoFechas As New Business.General.CalendarioEmpresa.DatosOperFechaCalen
                        ' The start is counted backwards from FechaEntrega by Pec plus Plazo on
                        ' the company calendar, and the end forwards from the start by the same
                        ' offset. With Pec 2 and Plazo 3 the offset is 5 in each direction.
                        DatosOperCalculoFechas.Fecha = .GetValue("FechaEntrega")
                        DatosOperCalculoFechas.Plazo = DescontarPec + .GetValue("Plazo")

                        Dim FechaAux As Date
                        FechaAux = ExpertisApp.ExecuteTask(Of Business.General.CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.RestarFechaCalendario, DatosOperCalculoFechas)

                        ' A start that falls in the past is moved to today, and the end is then
                        ' counted from today, so the end can fall after FechaEntrega.
                        If FechaAux < Date.Today Then
                            FechaAux = Date.Today
                        End If

                        .SetValue("FechaInicio", FechaAux)

                        Dim DatosOperCalculoFechas2 As New Business.General.CalendarioEmpresa.DatosOperFechaCalen
                        DatosOperCalculoFechas2.Fecha = FechaAux
                        DatosOperCalculoFechas2.Plazo = DescontarPec + .GetValue("Plazo")
                        .SetValue("FechaFin", ExpertisApp.ExecuteTask(Of Business.General.CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, DatosOperCalculoFechas2))

                    End If

                    Dim PorcentajeRechazo As Double = Nz(.GetValue("PorcentajeRechazo"), 0)
                    Dim Cantidad As Double = .GetValue("QFabricar")
                    Dim Formato As Double = .GetValue("QDisponible")

                    .SetValue("QFabricar", Cantidad)

                Case "FechaInicio"

                    ' Skips the recalculation when the start cell is empty. Otherwise the end
                    ' becomes the new start plus MLngPec plus Plazo on the company calendar.
                    If Length(.GetValue("FechaInicio") & String.Empty) > 0 Then
                        Dim DatosOperCalculoFechas As New Business.General.CalendarioEmpresa.DatosOperFechaCalen
                        DatosOperCalculoFechas.Fecha = .GetValue("FechaInicio")
                        DatosOperCalculoFechas.Plazo = MLngPec + .GetValue("Plazo")
                        .SetValue("FechaFin", ExpertisApp.ExecuteTask(Of Business.General.CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, DatosOperCalculoFechas))
                    End If

                Case "PorcentajeRechazo"
                    'Recálculo de la Cantidad
                    Dim DtGridAct As DataTable
                    DtGridAct = Me.Grid.DataSource
                    Dim DtRowModAct() As DataRow
                    DtRowModAct = DtGridAct.Select("IDLineaPedido = " & .GetValue("IDLineaPedido"))
                    Dim PorcentajeRechazo As Double = Nz(.GetValue("PorcentajeRechazo"), 0)
                    Dim Formato As Double = .GetValue("QDisponible")
                    ' The quantity is rebuilt from QDisponible, not from the current QFabricar.
                    ' For example, QDisponible 200 with 5 percent gives 200 + 200 * 5 / 100 = 210,
                    ' and an empty percentage counts as 0, which makes QFabricar equal to
                    ' QDisponible.
                    Dim Cantidad As Double = .GetValue("QDisponible") + ((.GetValue("QDisponible") * Nz(.GetValue("PorcentajeRechazo"), 0)) / 100)

                    .SetValue("QFabricar", Cantidad)

                    ' Modificar el porcentaje de rechazo del artículo si se desea
                    If ExpertisApp.GenerateMessage("¿Desea modificar el nuevo Porcentaje de Pérdida en la ficha del artículo?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                        Dim BajArticulo As New Articulo
                        Dim dtArticulo As DataTable
                        dtArticulo = BajArticulo.SelOnPrimaryKey(.Value(.Columns("IDArticulo").Index))
                        dtArticulo.Rows(0)("porcentajerechazo") = PorcentajeRechazo
                        BajArticulo.Update(dtArticulo)
                    End If

                Case "Prioridad"
                    ' Only flags the change. Priorities are written to the order headers when the
                    ' orders are generated.
                    BlnCambioPrioridad = True

            End Select

        End With

    End Sub

#End Region

End Class
