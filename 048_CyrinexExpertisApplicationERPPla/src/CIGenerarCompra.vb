' Builds a screen that turns incoming planning rows into proposed purchase lines and then creates
' purchase orders, purchase requests or purchase programs from the lines the user checks. On load,
' the parameters decide whether CargarGrid reads reorder-point rows or planning needs. Either way,
' it converts internal quantities to purchase units and prices each line for its supplier. Each
' action commits grid edits, drops lines without a positive quantity and asks for confirmation
' before calling the business layer. Unless the parent alias is PLAPUNTOP, it then reports the
' created documents to planning. Grid handlers keep supplier, price, quantity and dates consistent
' during editing.
Option Compare Text

Imports Cyrinex.Expertis.Business.General.CalendarioEmpresa
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Negocio.ArticuloUnidadAB
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.[Global]
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class CIGenerarCompra
    Inherits CIMnto

    ''' <summary>
    ''' Alias of the opening screen; the value PLAPUNTOP stops all three actions from sending the
    ''' created documents back to planning.
    ''' </summary>
    Private StrAliasParent As String
    ''' <summary>
    ''' Chooses the reorder-point branch of CargarGrid and hides the IdObra column, since that
    ''' branch never fills IDObra.
    ''' </summary>
    Private BlnPuntoPedido As Boolean
    ''' <summary>
    ''' Set by LeerGridSolicitud and read later by TratamientoMensajesLeerGrid, so the read must run
    ''' before the message handling.
    ''' </summary>
    Private BlnFechaTopeRespVacia As Boolean
    ''' <summary>
    ''' Set by LeerGridSolicitud when a checked line had no delivery date and was dropped; read by
    ''' TratamientoMensajesLeerGrid to ask whether to continue without those lines.
    ''' </summary>
    Private BlnFechaEntVacia As Boolean

    ''' <summary>
    ''' Codes start at 2000 because TratamientoMensajesLeerGrid subtracts GenerarPedidoCompra to get
    ''' a zero-based case: 2000 gives 0 (orders), 2001 gives 1 (requests).
    ''' </summary>
    Enum enumAccionGenerar
        GenerarPedidoCompra = 2000
        GenerarSolicitudCompra = 2001
        GenerarOFs = 2002
        GenerarProgramaCompra = 2003
    End Enum
    ''' <summary>
    ''' Result codes of the grid read: zero means every checked line is usable, and each negative
    ''' value names the first problem to report to the user.
    ''' </summary>
    Private Enum LeerGridMensajes
        Ok = 0
        CantidadVacia = -1
        CantidadNegativa = -2
        CantidadVaciaOnegativa = -3
        RegNoSelec = -4
        ErrorReg = -5
        Otros = -6
    End Enum

#Region " Código generado por el Diseñador de Windows Forms "

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#End Region

    ''' <summary>
    ''' Depends on LoadParams having set BlnPuntoPedido first. Grouping by supplier starts on, and
    ''' the generic OK and Cancel commands are hidden because documents are generated only through
    ''' the registered form actions.
    ''' </summary>
    Private Sub LoadDatos()
        Grid.Columns("IdObra").Visible = Not BlnPuntoPedido
        Me.ChkAgrupar.Checked = True

        'Comandos generador de documentos
        UiCommandManager1.Commands("OK").Visible = Janus.Windows.UI.InheritableBoolean.False
        UiCommandManager1.Commands("Cancel").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Reads the reorder-point flag and the parent alias from the parameter hashtable; with no
    ''' parameters both fields keep their defaults, False and Nothing.
    ''' </summary>
    Private Sub LoadParams()
        If Not Me.Params Is Nothing Then
            Dim tbParams As Hashtable = New Hashtable
            tbParams = Me.Params

            Me.BlnPuntoPedido = tbParams("BlnPuntoPed")
            Me.StrAliasParent = tbParams("AliasParent")

        End If
    End Sub

    ''' <summary>
    ''' Registers the three generation actions under their menu captions, each bound to the routine
    ''' that validates the checked lines and calls the business layer.
    ''' </summary>
    Private Sub LoadFormActions()
        Me.FormActions.Add("Generar Programas Compra", New ActionProcedure(AddressOf AccionEjecProcesoProgramaCompra))
        Me.FormActions.Add("Generar Solicitudes Compra", New ActionProcedure(AddressOf AccionEjecProcesoSolicitudCompra))
        Me.FormActions.Add("Generar Pedidos Compra", New ActionProcedure(AddressOf AccionEjecProcesoPedidoCompra))

    End Sub

    ''' <summary>
    ''' Fills the value list of the IDOrigen column so the origin codes written by CargarGrid show
    ''' as readable values.
    ''' </summary>
    Private Sub LoadEnums()
        EnumData.PopulateValueList("enumtipoorigenplanif", Grid.Columns("IDOrigen"))
    End Sub

    ''' <summary>
    ''' Builds the grid source table with a fixed column set and fills it one row per incoming row
    ''' from the DtGrid parameter, using one of two branches chosen by BlnPuntoPedido. Both branches
    ''' compute Cantidad as the internal quantity times the unit conversion factor and look up a
    ''' supplier price. The method ends by binding the table to the grid and running the default
    ''' action.
    ''' </summary>
    Private Sub CargarGrid()

        Dim DtPedCompra As New DataTable
        Dim Dif As Double
        Dim Factor As Double
        Dim DtGrid As DataTable
        Dim VStArtProv As New Planificacion.PlanificacionCompras.StArtProv

        ' Without parameters there is no source table, so the user is told and the grid stays
        ' empty.
        If Me.Params Is Nothing Then
            ExpertisApp.GenerateMessage("No se han podido leer los datos.")
            Exit Sub
        End If

        'generar tabla origen para realizar el proceso.
        DtGrid = CType(CType(Me.Params, Hashtable)("DtGrid"), DataTable)

        With DtPedCompra.Columns
            .Add("IDMarca", GetType(String))
            .Add("IdArticulo", GetType(String))
            .Add("IdAlmacen", GetType(String))
            .Add("DescArticulo", GetType(String))
            .Add("RefProveedor", GetType(String))
            .Add("IdProveedor", GetType(String))
            .Add("DescProveedor", GetType(String))
            .Add("CantidadTeorica", GetType(Double))
            .Add("Cantidad", GetType(Double))
            .Add("IDUdCompra", GetType(String))
            .Add("Factor", GetType(Double))
            .Add("QInternaTeorica", GetType(Double))
            .Add("QInterna", GetType(Double))
            .Add("IDUdInterna", GetType(String))
            .Add("Precio", GetType(Double))
            .Add("Plazo", GetType(Double))
            .Add("Fecha", GetType(Date))
            .Add("FechaEntrega", GetType(Date))
            .Add("FechaTopeResp", GetType(Date))
            .Add("IDobra", GetType(Integer))
            .Add("IDTrabajo", GetType(Integer))
            .Add("IDLineaMaterial", GetType(Integer))
            .Add("IDOrigen", GetType(String))
            .Add("IDOrdenLinea", GetType(Integer))
            .Add("IDCentroGestion", GetType(String))
        End With

        ' Reorder-point branch: the supplier comes from a reorder-point view rather than from the
        ' source row, and the quantity is raised to a lot size.
        If BlnPuntoPedido Then
            With DtGrid
                If .Rows.Count > 0 Then
                    Dim Eng As New Engine.BE.DataEngine
                    ' The view is read once and then searched in memory for each article, instead
                    ' of queried once per row.
                    Dim DtPuntoPed As DataTable = Eng.Filter("VCtlCIPuntoPedidoProveedores")
                    Dim Ldr As DataRow
                    Dim StrArt As String
                    Dim StrProveedor As String
                    Dim StrDescProv As String
                    Dim StrRef As String
                    Dim MinOptimo As Double
                    Dim Plazo As Double
                    Dim StrUdCompra As String
                    Dim DifL As Long

                    For Each Ldr In .Select()
                        StrArt = Ldr("IdArticulo") & String.Empty
                        StrProveedor = String.Empty
                        StrDescProv = String.Empty
                        StrRef = String.Empty
                        StrUdCompra = String.Empty
                        MinOptimo = 0
                        Plazo = 0

                        If Not DtPuntoPed Is Nothing Then
                            ' Single quotes in the article code are doubled so the DataTable
                            ' filter expression stays valid, e.g. A'1 becomes IDArticulo='A''1'.
                            Dim Rowset() As DataRow = DtPuntoPed.Select("IDArticulo='" & StrArt.Replace("'", "''") & "'")
                            If Rowset.Length > 0 Then
                                StrProveedor = CStr(Rowset(0)("IDProveedor"))
                                StrDescProv = Rowset(0)("DescProveedor") & String.Empty
                                StrRef = Rowset(0)("RefProveedor") & String.Empty
                                MinOptimo = CType(Rowset(0)("LoteOptimo"), Double)
                                Plazo = CType(Rowset(0)("Plazo"), Double)
                                StrUdCompra = CStr(Rowset(0)("IDUdCompra"))
                            End If
                        End If
                        ' Dif keeps the raw shortfall, or 0 when it is not numeric, and becomes
                        ' the theoretical quantity. DifL is a whole-number copy used for the lot
                        ' decision.
                        Dif = IIf(IsNumeric(Ldr("Diferencia")), Ldr("Diferencia"), 0)
                        DifL = Ldr("Diferencia")
                        ' The start date is written back into the source row so the calendar
                        ' calculation and the new line share the same date.
                        Ldr("FechaInicio") = Today.Date
                        ' When the supplier view gives no optimal lot (or none was found), the
                        ' row's minimum lot is used instead.
                        If MinOptimo = 0 Then MinOptimo = Ldr("LoteMinimo")
                        ' Worked cases with a lot of 50: a difference of -30 becomes 50, because
                        ' the lot is the smallest order. A difference of -80 becomes 80. A
                        ' difference of 80 is first set to 80 and then reset to 0 by the next
                        ' check.
                        If Math.Abs(DifL) <= MinOptimo Then
                            Ldr("Diferencia") = MinOptimo
                        ElseIf DifL > 0 And DifL < MinOptimo Then
                            Ldr("Diferencia") = MinOptimo
                        Else
                            Ldr("Diferencia") = Math.Abs(DifL)
                        End If
                        If DifL > 0 And DifL > MinOptimo Then Ldr("Diferencia") = 0
                        ' The supplier lead time from the view wins; the row's own Plazo is only
                        ' the fallback for the stored value.
                        If Plazo = 0 Then Plazo = Ldr("Plazo")

                        Dim VDatosOperFechaCalen As New DatosOperFechaCalen
                        VDatosOperFechaCalen.Fecha = Ldr("FechaInicio")
                        VDatosOperFechaCalen.Plazo = Ldr("Plazo")
                        ' The delivery date is the start date moved forward by the lead time on
                        ' the company calendar, so non-working days are taken into account by the
                        ' business task.
                        Ldr("FechaFin") = ExpertisApp.ExecuteTask(Of DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, VDatosOperFechaCalen)

                        Dim NewRow As DataRow = DtPedCompra.NewRow

                        NewRow("IDMarca") = Ldr("IDMarca")
                        NewRow("IDArticulo") = Ldr("IDArticulo")
                        NewRow("DescArticulo") = Ldr("DescArticulo")
                        NewRow("IDAlmacen") = Ldr("IDAlmacen")
                        NewRow("IDProveedor") = StrProveedor
                        NewRow("DescProveedor") = StrDescProv
                        NewRow("RefProveedor") = StrRef
                        NewRow("QInternaTeorica") = Dif
                        NewRow("QInterna") = Ldr("Diferencia")

                        ' The purchase unit from the supplier view takes precedence over the unit
                        ' on the source row.
                        If Length(StrUdCompra) > 0 Then
                            NewRow("IDUDCompra") = StrUdCompra
                        Else
                            NewRow("IDUdCompra") = Ldr("IDUdCompra")
                        End If
                        NewRow("IDUdInterna") = Ldr("IDUdInterna")

                        ' Converts from the internal unit to the purchase unit of this article;
                        ' the factor multiplies both quantities below.
                        Dim VDatosFactorConversion As New DatosFactorConversion(CStr(NewRow("IDArticulo")), CStr(NewRow("IDUdInterna")), CStr(NewRow("IDUDCompra")), True)
                        Factor = ExpertisApp.ExecuteTask(Of DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, VDatosFactorConversion)
                        ' The order line reference is copied only when the source row carries one,
                        ' leaving the column null otherwise.
                        If Length(Ldr("IDOrdenLinea")) > 0 Then NewRow("IDOrdenLinea") = Ldr("IDOrdenLinea")

                        NewRow("Factor") = Factor
                        NewRow("CantidadTeorica") = Dif * Factor
                        ' Worked example: a Diferencia of 50 with a factor of 0.1 gives Cantidad 5
                        ' in purchase units, while QInterna keeps 50.
                        NewRow("Cantidad") = Ldr("Diferencia") * Factor

                        ' In this branch the price is requested for the purchase-unit quantity, so
                        ' quantity-dependent tariffs see Cantidad.
                        Dim VDataObtenerArtProvPrecio As New Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio(StrArt, StrProveedor, CDbl(NewRow("Cantidad")))
                        VStArtProv = ExpertisApp.ExecuteTask(Of Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio, Planificacion.PlanificacionCompras.StArtProv)(AddressOf Planificacion.PlanificacionCompras.ObtenerArtProvPrecio, VDataObtenerArtProvPrecio)
                        NewRow("Precio") = VStArtProv.DblPrecio

                        NewRow("Fecha") = Ldr("FechaInicio")
                        NewRow("Plazo") = Plazo
                        NewRow("FechaEntrega") = Ldr("FechaFin")
                        ' Lines from this branch are marked with the database origin, since they
                        ' do not come from a planned document.
                        NewRow("IDOrigen") = enumTipoOrigenPlanif.tplBaseDatos

                        DtPedCompra.Rows.Add(NewRow)
                    Next
                End If
            End With

        Else
            ' Planning branch: each row already names its supplier, and the quantity comes from
            ' Comprar or Necesidad.
            Dim BlnForzarProveedor As Boolean

            ' When grouping was requested, IDMarca takes the row's group id; otherwise it takes
            ' the need id, so the mark keeps lines apart or together as the caller chose.
            BlnForzarProveedor = CBool(CType(Me.Params, Hashtable)("Agrupado"))

            With DtGrid
                If .Rows.Count > 0 Then
                    Dim Ldr As DataRow
                    Dim NewRow As DataRow
                    Dim StrArt As String
                    Dim StrProv As String
                    For Each Ldr In .Select()


                        StrArt = Ldr("IDArticulo") & String.Empty
                        StrProv = Ldr("IDProveedor") & String.Empty

                        Dim BDBase As New BusinessData(Ldr)
                        ' A Comprar column, when present, overrides the raw need; a non-numeric
                        ' Comprar value counts as zero and is later filtered out by the actions.
                        If BDBase.ContainsKey("Comprar") Then
                            If IsNumeric(Ldr("Comprar")) Then
                                Dif = Ldr("Comprar")
                            Else
                                Dif = 0
                            End If
                        Else
                            Dif = Ldr("Necesidad")
                        End If

                        NewRow = DtPedCompra.NewRow
                        NewRow("IDMarca") = Ldr(IIf(BlnForzarProveedor, "IDGrupo", "IDNecesidad"))
                        NewRow("IdArticulo") = StrArt
                        NewRow("DescArticulo") = Ldr("DescArticulo")
                        NewRow("IDProveedor") = StrProv
                        NewRow("QInternaTeorica") = Dif
                        NewRow("QInterna") = Dif
                        NewRow("IDUdCompra") = Ldr("IDUdCompra")
                        NewRow("IDUdInterna") = Ldr("IDUdInterna")

                        Dim VDatosFactorConversion As New DatosFactorConversion(CStr(NewRow("IDArticulo")), CStr(NewRow("IDUdInterna")), CStr(NewRow("IDUDCompra")), True)
                        Factor = ExpertisApp.ExecuteTask(Of DatosFactorConversion, Double)(AddressOf ArticuloUnidadAB.FactorDeConversion, VDatosFactorConversion)

                        NewRow("factor") = Factor
                        NewRow("CantidadTeorica") = Dif * Factor
                        ' Both quantities start equal here, because there is no lot rounding in
                        ' this branch: Dif 20 with factor 2 gives 40 for each.
                        NewRow("Cantidad") = Dif * Factor

                        ' This lookup gets the internal quantity Dif, not the converted Cantidad.
                        ' Nz turns missing price and reference into 0 and an empty string.
                        Dim VDataObtenerArtProvPrecio As New Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio(StrArt, StrProv, Dif)
                        VStArtProv = ExpertisApp.ExecuteTask(Of Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio, Planificacion.PlanificacionCompras.StArtProv)(AddressOf Planificacion.PlanificacionCompras.ObtenerArtProvPrecio, VDataObtenerArtProvPrecio)
                        NewRow("Precio") = Nz(VStArtProv.DblPrecio, 0)
                        NewRow("RefProveedor") = Nz(VStArtProv.StrRefProv, String.Empty)

                        ' The supplier description is read only for a non-empty supplier, and
                        ' stays empty when the supplier key is not found.
                        If Length(StrProv) > 0 Then
                            Dim BE As New Proveedor
                            Dim DtProv As DataTable = BE.SelOnPrimaryKey(StrProv)
                            If DtProv.Rows.Count > 0 Then
                                NewRow("DescProveedor") = DtProv.Rows(0)("DescProveedor")
                            End If
                        End If

                        ' A purchase date already in the past moves to today, and the delivery
                        ' date is recomputed from the lead time on the company calendar. Otherwise
                        ' the planned purchase and need dates are kept.
                        If Ldr("FechaCompra") < Today Then
                            NewRow("Fecha") = Today.Date

                            Dim VDatosOperFechaCalen As New DatosOperFechaCalen
                            VDatosOperFechaCalen.Fecha = Today.Date
                            VDatosOperFechaCalen.Plazo = Ldr("Plazo")
                            NewRow("FechaEntrega") = ExpertisApp.ExecuteTask(Of DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, VDatosOperFechaCalen)
                        Else
                            NewRow("Fecha") = Ldr("FechaCompra")
                            NewRow("FechaEntrega") = Ldr("FechaNecesidad")
                        End If

                        NewRow("Plazo") = Ldr("plazo")

                        ' Origin data is optional in the source table; without the IDOrigen column
                        ' no origin, job or management centre is set.
                        If (Not Ldr.Table.Columns("IDOrigen") Is Nothing) Then
                            ' Manufacturing origins link the line to its project through
                            ' IDDocumento, and to the work item through the material record keyed
                            ' by Identificador.
                            If Ldr("IDOrigen") = enumTipoOrigenPlanif.tprFabricacionEnCurso _
                                OrElse Ldr("IDOrigen") = enumTipoOrigenPlanif.tprFabricacionOF Then
                                NewRow("IDObra") = Ldr("IDDocumento")
                                Dim Dt As DataTable
                                Dim ObraMat As New Obra.ObraMaterial
                                Dt = ObraMat.SelOnPrimaryKey(Ldr("Identificador"))
                                If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then NewRow("IDTrabajo") = Dt.Rows(0)("IDTrabajo")
                                ' Only work in progress also keeps Identificador as the material
                                ' line reference.
                                If Ldr("IDOrigen") = enumTipoOrigenPlanif.tprFabricacionEnCurso Then NewRow("IDLineaMaterial") = Ldr("Identificador")
                            End If

                            NewRow("IDOrigen") = Ldr("IDOrigen")


                            ' For a customer sales order origin, the management centre is taken
                            ' from that order's header when the header exists.
                            If Ldr("IDOrigen") = enumTipoOrigenPlanif.tprPedidoCliente Then
                                Dim BEPVC As New PedidoVentaCabecera
                                Dim DtPedidoVta As DataTable = BEPVC.SelOnPrimaryKey(Ldr("IDDocumento"))

                                If Not DtPedidoVta Is Nothing AndAlso DtPedidoVta.Rows.Count > 0 Then
                                    NewRow("IDCentroGestion") = DtPedidoVta.Rows(0)("IDCentroGestion")
                                End If
                            End If
                        End If

                        DtPedCompra.Rows.Add(NewRow)
                    Next


                End If
            End With
        End If

        ' The table is bound for edit events and given the check column before it becomes the data
        ' source, so CheckedRecords can later return the lines the user ticked.
        Me.BindEditEvents(DtPedCompra)
        If Not DtPedCompra Is Nothing Then Me.Grid.AddCheckColumnToDataSource(DtPedCompra)
        Me.Grid.DataSource = DtPedCompra

        'Ejecuta automáticamente la accion por defecto(generacion documentos)
        Me.Execute()

    End Sub


#Region "Acciones"

    ''' <summary>
    ''' Generates purchase requests. Asks for operator and management centre, reads the checked
    ''' lines into a request table and confirms through the message handler. It then runs the
    ''' request process, reports the log, notifies planning and closes the form. Each refusal or
    ''' empty result ends with a message and the form stays open.
    ''' </summary>
    Private Sub AccionEjecProcesoSolicitudCompra()
        Dim Dt As DataTable
        Dim IntOk As Integer
        Dim VDataPrcCrearSolicitudCompraPlanif As Compra.DataPrcCrearSolicitudCompraPlanif
        Dim Frm As New FrmGeneraSolicitudCompra

        Dim VLogProcess As Cyrinex.Expertis.Business.General.LogProcess

        If Frm.ShowDialog() = DialogResult.OK Then
            ' Pending cell edits are committed first so the checked records reflect what the user
            ' typed.
            Me.Grid.UpdateData()
            Me.RecordsState = Engine.UI.RecordsState.ReadWrite
            Dt = New DataTable
            ' LeerGridSolicitud replaces Dt and also sets the date flags that the next call reads.
            IntOk = LeerGridSolicitud(Dt)

            If TratamientoMensajesLeerGrid(IntOk, enumAccionGenerar.GenerarSolicitudCompra) Then

                If (Not Dt Is Nothing AndAlso Dt.Rows.Count > 0) Then

                    Me.Cursor = Cursors.WaitCursor

                    VDataPrcCrearSolicitudCompraPlanif = New Compra.DataPrcCrearSolicitudCompraPlanif(Dt, String.Empty, Frm.StrIdOperario, Frm.StrIDCentroGestion)

                    Dim VEng As New Engine.BE.DataEngine
                    VLogProcess = VEng.RunProcess(GetType(Compra.PrcCrearSolicitudCompraPlanif), VDataPrcCrearSolicitudCompraPlanif)

                    Call CommonMembers.TratarLog(VLogProcess, Business.BusinessEnum.enumTipoDocumentoCreado.enumtdSolicitudCompra, True, True)

                    ' Each created request number is collected for the planning update, which is
                    ' skipped when the form was opened from PLAPUNTOP.
                    If Not StrAliasParent = "PLAPUNTOP" AndAlso VLogProcess.CreatedElements.Count > 0 Then
                        Dim StrIdSolicitudes() As String = {}
                        Dim ELt As Business.General.CreateElement
                        For Each ELt In VLogProcess.CreatedElements
                            ' Grows the array by one slot per element: from length 0, ReDim
                            ' Preserve to upper bound 0 gives length 1 and the number goes into
                            ' index 0.
                            ReDim Preserve StrIdSolicitudes(StrIdSolicitudes.Length)
                            StrIdSolicitudes(StrIdSolicitudes.Length - 1) = ELt.NElement
                        Next
                        Call ExpertisApp.ExecuteTask(Of String())(AddressOf Planificacion.PlanificacionCompras.ActualizarPlanificacionSolicitudCompra, StrIdSolicitudes)
                    End If

                    Me.Cursor = Cursors.Default
                    Me.Close()

                Else
                    ExpertisApp.GenerateMessage("No hay lineas a procesar.")
                End If

            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.")
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If

    End Sub

    ''' <summary>
    ''' Generates purchase programs from the checked lines. Every line must have a supplier. Lines
    ''' without a positive quantity are dropped after a warning, and the rest are enriched by
    ''' PrepararDtPrograma. A program is then created under the default counter, grouped by supplier
    ''' when ChkAgrupar is checked. The user may open the first program, and planning is notified
    ''' unless the parent is PLAPUNTOP.
    ''' </summary>
    Private Sub AccionEjecProcesoProgramaCompra()
        Dim Dt, DtCopy, DtProgramas As DataTable
        Dim StrIDCentroGestion As String
        Dim StrIdOperario As String
        Dim BlnContinuar As Boolean
        Dim QDescartadas As Double
        Dim StrIDContador As String
        Dim VDefaultCounter As Business.General.Contador.DefaultCounter
        Dim DatosProgramaCompra As Business.Negocio.ProgramaCompraCabecera.DatosProgCompra

        Dim Frm As New FrmGeneraSolicitudCompra
        If Frm.ShowDialog() = DialogResult.OK Then
            Me.Grid.UpdateData()
            Me.RecordsState = Engine.UI.RecordsState.ReadWrite
            Dt = Me.Grid.CheckedRecords
            If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then

                ' Any checked line whose supplier is an empty string stops the whole action, since
                ' a program needs a supplier.
                Dim DrArray() As DataRow = Dt.Select("IDProveedor = '' ")
                If DrArray.Length = 0 Then
                    BlnContinuar = True
                    ' CopiaDt deletes rows from the table it receives, so it works on a copy and
                    ' the grid's checked records are left untouched.
                    DtCopy = Dt.Copy()
                    Dt = CopiaDt(DtCopy, QDescartadas)
                    If QDescartadas > 0 Then
                        ' Shown only when some lines were discarded; answering No ends the action
                        ' without further message.
                        If ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo) = DialogResult.No Then BlnContinuar = False
                    End If
                    If BlnContinuar Then
                        If (Dt.Rows.Count > 0) Then
                            If ExpertisApp.GenerateMessage("Se va a proceder a la Generación de Programas de Compra de las líneas seleccionadas. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                                PrepararDtPrograma(Dt)

                                StrIDCentroGestion = Frm.StrIDCentroGestion
                                StrIdOperario = Frm.StrIdOperario

                                ' The program number comes from the default counter of the program
                                ' header entity, unlike orders, where the user may choose a
                                ' counter.
                                VDefaultCounter = ExpertisApp.ExecuteTask(Of String, Business.General.Contador.DefaultCounter)(AddressOf Business.General.Contador.GetDefaultCounterValue, "ProgramaCompraCabecera")
                                StrIDContador = VDefaultCounter.CounterID

                                DatosProgramaCompra = New Business.Negocio.ProgramaCompraCabecera.DatosProgCompra
                                DatosProgramaCompra.Data = Dt
                                DatosProgramaCompra.IDOperario = StrIdOperario
                                DatosProgramaCompra.IDCentroGestion = StrIDCentroGestion
                                DatosProgramaCompra.IDContador = StrIDContador
                                DatosProgramaCompra.AgruparProveedor = Me.ChkAgrupar.Checked

                                DtProgramas = ExpertisApp.ExecuteTask(Of Business.Negocio.ProgramaCompraCabecera.DatosProgCompra, DataTable)(AddressOf Business.Negocio.ProgramaCompraCabecera.CrearProgramaCompra, DatosProgramaCompra)

                                ' Sized from the returned rows; with zero rows the bound is -1,
                                ' which gives an empty array, and the check below reports that
                                ' nothing was generated.
                                Dim StrIdProgramas(DtProgramas.Rows.Count - 1) As String


                                For i As Integer = 0 To DtProgramas.Rows.Count - 1
                                    StrIdProgramas(i) = CStr(DtProgramas.Rows(i)("IDPrograma"))

                                Next

                                If StrIdProgramas.Length > 0 Then
                                    ' Singular or plural text is chosen by the number of programs;
                                    ' the id array is passed together with the text, which carries
                                    ' a | marker.
                                    Dim MsgProceso As String = IIf(StrIdProgramas.Length > 1, "Se han generado los Programas Nº |. ¿Desea cargar el mantenimiento?.", "Se ha generado el Programa Nº |. ¿Desea cargar el mantenimiento?.")
                                    If ExpertisApp.GenerateMessage(MsgProceso, MessageBoxButtons.YesNo, MessageBoxIcon.Information, StrIdProgramas) = DialogResult.Yes Then
                                        ' Only the first generated program is opened in the
                                        ' maintenance screen, even when several were created.
                                        ExpertisApp.OpenForm("MNTPROGCOMP", New Engine.FilterItem("IDPrograma", StrIdProgramas(0)))
                                    End If

                                    If Not StrAliasParent = "PLAPUNTOP" Then
                                        Me.Cursor = Cursors.WaitCursor
                                        Call ExpertisApp.ExecuteTask(Of String())(AddressOf Planificacion.PlanificacionCompras.ActualizarPlanificacionProgramaCompra, StrIdProgramas)
                                        Me.Cursor = Cursors.Default
                                    End If

                                    Me.Close()
                                Else
                                    ExpertisApp.GenerateMessage("No se ha generado ningún pedido.")
                                End If
                            Else
                                ExpertisApp.GenerateMessage("Proceso cancelado.")
                            End If
                        Else
                            ExpertisApp.GenerateMessage("No hay lineas a procesar.")
                        End If
                    End If
                Else
                    ExpertisApp.GenerateMessage("Hay pedidos para los que no se ha seleccionado un proveedor.")
                End If
            Else
                ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.")
        End If

    End Sub

    ''' <summary>
    ''' Generates purchase orders directly from the checked lines, with the same supplier and
    ''' quantity checks as programs. No operator dialog is shown here. The counter comes from the
    ''' AdvContadorPC field or, when that is empty, from the order header default. The process log
    ''' is reported and the form closes only when a log comes back.
    ''' </summary>
    Private Sub AccionEjecProcesoPedidoCompra()

        Me.Grid.UpdateData()
        Me.RecordsState = Engine.UI.RecordsState.ReadWrite
        Dim Dt As DataTable = Me.Grid.CheckedRecords

        If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then

            Dim DrArray() As DataRow = Dt.Select("IDProveedor = ''")
            If DrArray.Length = 0 Then
                Dim BlnContinuar As Boolean = True
                Dim MsgBoxB As MessageBoxButtons
                Dim QDescartadas As Double
                Dim DtCopy As DataTable

                DtCopy = Dt.Copy()
                Dt = CopiaDt(DtCopy, QDescartadas)
                If QDescartadas > 0 Then
                    If ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo) = DialogResult.No Then BlnContinuar = False
                    ' When the user has already confirmed the discard, the following notice is
                    ' shown with OK only; since OK is never No, the process then always continues.
                    MsgBoxB = MessageBoxButtons.OK
                Else
                    MsgBoxB = MessageBoxButtons.YesNo
                End If

                If BlnContinuar Then

                    If (Dt.Rows.Count > 0) Then
                        ' With no discarded lines the notice is a Yes/No question, and only No
                        ' cancels.
                        If ExpertisApp.GenerateMessage("Se van a generar los Pedidos de Compra solicitados con Fecha de Compra a día de hoy.", MsgBoxB) <> DialogResult.No Then

                            PrepararDtPedido(Dt)

                            Dim StrIDContador As String
                            ' A counter picked in AdvContadorPC wins; otherwise the default
                            ' counter of the order header entity is used.
                            If Length(AdvContadorPC.Value) > 0 Then
                                StrIDContador = AdvContadorPC.Value
                            Else

                                Dim VDefaultCounter As Business.General.Contador.DefaultCounter
                                VDefaultCounter = ExpertisApp.ExecuteTask(Of String, Business.General.Contador.DefaultCounter)(AddressOf Business.General.Contador.GetDefaultCounterValue, "PedidoCompraCabecera")
                                StrIDContador = VDefaultCounter.CounterID
                            End If

                            Me.Cursor = Cursors.WaitCursor

                            ' The grouping choice is passed to the process so it can merge lines
                            ' of the same supplier into one order.
                            Dim DataPrcCrearPedidoCompraPlanificacion As New Business.Negocio.DataPrcCrearPedidoCompraPlanificacion(Dt, StrIDContador, ChkAgrupar.Checked)

                            Dim Eng As New Engine.BE.DataEngine
                            Dim VLogProcess As Cyrinex.Expertis.Business.General.LogProcess
                            VLogProcess = Eng.RunProcess(GetType(Business.Negocio.PrcCrearPedidoCompraPlanificacion), DataPrcCrearPedidoCompraPlanificacion)

                            'Tratamiento de los pedidos  de compra generados

                            If Not VLogProcess Is Nothing AndAlso _
                                VLogProcess.CreatedElements.Length > 0 AndAlso _
                                Not StrAliasParent = "PLAPUNTOP" Then

                                Dim CreatedElements() As Cyrinex.Expertis.Business.General.CreateElement = VLogProcess.CreatedElements
                                Call ExpertisApp.ExecuteTask(Of Business.General.CreateElement())(AddressOf Planificacion.PlanificacionCompras.ActualizarPlanificacionPedidoCompra, CreatedElements)

                            End If
                            Me.Cursor = Cursors.Default

                            If Not VLogProcess Is Nothing Then
                                Call CommonMembers.TratarLog(VLogProcess, Business.BusinessEnum.enumTipoDocumentoCreado.enumtdPedidoCompra, True, True)

                                Me.Close()
                            End If
                        Else
                            ExpertisApp.GenerateMessage("Proceso cancelado.")
                        End If

                    Else
                        ExpertisApp.GenerateMessage("No hay lineas a procesar.")
                    End If

                End If
            Else
                ExpertisApp.GenerateMessage("Hay pedidos para los que no se ha seleccionado un proveedor.")
            End If
        Else
            ExpertisApp.GenerateMessage("Seleccione las filas sobre las que quiere ejecutar la Acción.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Adds the columns the program creation expects and fills them for each line in place.
    ''' Quantity and price are copied to CantidadMarca1 and PrecioPrevMatA, the VAT type comes from
    ''' the article and supplier, and discounts and valuation unit come from the supplier tariff for
    ''' that quantity.
    ''' </summary>
    Private Sub PrepararDtPrograma(ByRef DtProgram As DataTable)
        With DtProgram

            .Columns.Add("IDTipoIva", GetType(String))
            .Columns.Add("CantidadMarca1", GetType(Double))
            .Columns.Add("PrecioPrevMatA", GetType(Double))

            .Columns.Add("Dto1", GetType(Double))
            .Columns.Add("Dto2", GetType(Double))
            .Columns.Add("Dto3", GetType(Double))
            .Columns.Add("UDValoracion", GetType(Integer))
            .Columns.Add("IDUDMedida", GetType(String))

            Dim DataCalculoTarifaCompra As Business.Negocio.DataCalculoTarifaCompra
            For Each Ldr As DataRow In .Select()
                Ldr("CantidadMarca1") = Ldr("Cantidad")
                Ldr("PrecioPrevMatA") = Ldr("Precio")
                Dim VDataObtenerIvaCompra As New Business.Negocio.ProcesoCompra.DataObtenerIvaCompra(CStr(Ldr("IDArticulo")), CStr(Ldr("IDProveedor")))
                Ldr("IDTipoIva") = ExpertisApp.ExecuteTask(Of Business.Negocio.ProcesoCompra.DataObtenerIvaCompra, String)(AddressOf Business.Negocio.ProcesoCompra.ObtenerIvaCompra, VDataObtenerIvaCompra)

                DataCalculoTarifaCompra = New Business.Negocio.DataCalculoTarifaCompra
                DataCalculoTarifaCompra.IDArticulo = CStr(Ldr("IDArticulo"))
                DataCalculoTarifaCompra.IDProveedor = CStr(Ldr("IDProveedor"))
                DataCalculoTarifaCompra.Cantidad = CDbl(Ldr("Cantidad"))

                ' The task's return value is not used; the tariff is read back from DatosTarifa of
                ' the same object passed in.
                ExpertisApp.ExecuteTask(Of Business.Negocio.DataCalculoTarifaCompra, Business.Negocio.DataTarifaCompra)(AddressOf Business.Negocio.ProcesoCompra.TarifaCompra, DataCalculoTarifaCompra)

                ' Without tariff data the three discounts, valuation unit and unit stay null. With
                ' it, missing discounts become 0 and a missing valuation unit becomes 1.
                If Not DataCalculoTarifaCompra.DatosTarifa Is Nothing Then
                    Ldr("Dto1") = Nz(CType(DataCalculoTarifaCompra.DatosTarifa, Business.Negocio.DataTarifa).Dto1, 0)
                    Ldr("Dto2") = Nz(CType(DataCalculoTarifaCompra.DatosTarifa, Business.Negocio.DataTarifa).Dto2, 0)
                    Ldr("Dto3") = Nz(CType(DataCalculoTarifaCompra.DatosTarifa, Business.Negocio.DataTarifa).Dto3, 0)
                    Ldr("UdValoracion") = Nz(CType(DataCalculoTarifaCompra.DatosTarifa, Business.Negocio.DataTarifa).UDValoracion, 1)
                    Ldr("IDUDMedida") = Nz(DataCalculoTarifaCompra.DatosTarifa.IDUDCompra, Nothing)
                End If
            Next
        End With

    End Sub

    ''' <summary>
    ''' Orders only need the currency and payment columns to exist; they are added empty and left
    ''' for the order process to fill.
    ''' </summary>
    Private Sub PrepararDtPedido(ByRef DtPedido As DataTable)
        With DtPedido
            .Columns.Add("IDMoneda", GetType(String))
            .Columns.Add("IDFormaPago", GetType(String))
            .Columns.Add("IDCondicionPago", GetType(String))
        End With
    End Sub

    ''' <summary>
    ''' Copies the checked rows into the table expected by the request process. Rows whose Cantidad
    ''' is not above zero are left out, and then CantidadVaciaOnegativa is returned. Rows without a
    ''' delivery date are left out and deleted from the checked table. A missing FechaTopeResp only
    ''' sets a flag, and the row is still added.
    ''' </summary>
    Private Function LeerGridSolicitud(ByRef Dt As DataTable) As Integer
        Dim Ldr, Ldr2 As DataRow
        Dim BlnCantidadVacia As Boolean
        Dim Grd As Engine.UI.Grid = Me.Grid

        ' The flags are cleared on each call so a previous read cannot leave a stale warning.
        BlnFechaTopeRespVacia = False
        BlnFechaEntVacia = False

        Dt = New DataTable
        With Dt
            .Columns.Add("IDObra", GetType(Integer))
            .Columns.Add("IDTrabajo", GetType(Integer))
            .Columns.Add("IDArticulo", GetType(String))
            .Columns.Add("DescArticulo", GetType(String))
            .Columns.Add("IDProveedor", GetType(String))
            .Columns.Add("IDAlmacen", GetType(String))
            .Columns.Add("IDUDCompra", GetType(String))
            .Columns.Add("CantidadMarca1", GetType(Double))
            .Columns.Add("PrecioPrevMatA", GetType(Double))
            .Columns.Add("FechaTopeResp", GetType(Date))
            .Columns.Add("FechaEntrega", GetType(Date))
        End With

        Dim DtSelect As DataTable = Grd.CheckedRecords
        ' With no checked lines nothing is read and the caller gets the not-selected code.
        If DtSelect.Rows.Count <= 0 Then
            Return LeerGridMensajes.RegNoSelec
        Else
            Dim Drary As DataRow() = DtSelect.Select()
            Dim i As Integer

            For i = 0 To Drary.Length - 1
                Ldr = Drary(i)
                ' A null quantity counts as 0 and is excluded, along with zero and negative
                ' values.
                If Nz(Ldr("Cantidad"), 0) > 0 Then
                    Ldr2 = Dt.NewRow
                    Ldr2("IDObra") = Ldr("IDObra")
                    If Length(Ldr("IDProveedor")) > 0 Then Ldr2("IDProveedor") = Ldr("IDProveedor")
                    Ldr2("IdArticulo") = Ldr("IdArticulo")
                    Ldr2("DescArticulo") = Ldr("DescArticulo")
                    Ldr2("IdAlmacen") = Ldr("IdAlmacen")
                    Ldr2("IDUdCompra") = Ldr("IDUdCompra")
                    Ldr2("PrecioPrevMatA") = Ldr("Precio")
                    Ldr2("CantidadMarca1") = Ldr("Cantidad")
                    ' Values equal to 0:00:00 are treated as missing as well as empty ones.
                    If Length(Ldr("FechaTopeResp")) > 0 AndAlso Ldr("FechaTopeResp") <> "0:00:00" Then
                        Ldr2("FechaTopeResp") = Ldr("FechaTopeResp")
                    Else
                        BlnFechaTopeRespVacia = True
                    End If
                    If Length(Ldr("FechaEntrega")) > 0 AndAlso Ldr("FechaEntrega") <> "0:00:00" Then
                        Ldr2("FechaEntrega") = Ldr("FechaEntrega")
                        Dt.Rows.Add(Ldr2)
                    Else
                        BlnFechaEntVacia = True
                        ' The row is deleted from the checked-record table, not from the grid's
                        ' source table, so the grid itself keeps the line.
                        Ldr.Delete()
                    End If
                Else
                    BlnCantidadVacia = True
                End If
            Next

            Grd = Nothing
            ' The quantity code is checked first, so when quantities and dates both failed only
            ' the quantity question is asked and the date flags are not reported.
            If BlnCantidadVacia Then Return LeerGridMensajes.CantidadVaciaOnegativa
            If BlnFechaTopeRespVacia OrElse BlnFechaEntVacia Then Return LeerGridMensajes.Otros
        End If

        Return LeerGridMensajes.Ok
    End Function

    ''' <summary>
    ''' Turns a read code into a user decision and returns True only when processing may go on. Ok
    ''' asks a final confirmation for the action given as LngAccion. Quantity codes ask whether to
    ''' continue without the affected lines, and no selection or a record error stops. Any code
    ''' without a branch ends the function with the Boolean default, False.
    ''' </summary>
    Private Function TratamientoMensajesLeerGrid(ByVal IntOk As Integer, ByVal LngAccion As Integer) As Boolean
        Dim StrMsg As String
        Dim BlnOK As Boolean
        If IntOk = LeerGridMensajes.Ok Then
            ' Example: GenerarSolicitudCompra (2001) minus GenerarPedidoCompra (2000) gives 1,
            ' which selects the request question.
            Select Case LngAccion - enumAccionGenerar.GenerarPedidoCompra
                Case 0
                    StrMsg = "¿Desea generar los pedidos de compra?"
                Case 1
                    StrMsg = "¿Desea generar las solicitudes de compra?"

            End Select

            BlnOK = ExpertisApp.GenerateMessage(StrMsg, MessageBoxButtons.YesNo) = DialogResult.Yes
            If BlnOK Then
                Return True
            Else
                Return False
            End If
        Else

            Select Case IntOk
                Case LeerGridMensajes.CantidadVacia
                    BlnOK = ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad distinta de cero no se incluiran en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo) = DialogResult.Yes
                    If BlnOK Then Return True Else Return False
                Case LeerGridMensajes.CantidadNegativa
                    BlnOK = ExpertisApp.GenerateMessage("Tiene registros con cantidades negativas. ¿Es correcto?.", MessageBoxButtons.YesNo) = DialogResult.Yes
                    If BlnOK Then Return True Else Return False
                Case LeerGridMensajes.CantidadVaciaOnegativa
                    BlnOK = ExpertisApp.GenerateMessage("Los registros que no tengan una cantidad mayor de cero no seran incluidos en el proceso. ¿Desea continuar?", MessageBoxButtons.YesNo) = DialogResult.Yes
                    If BlnOK Then Return True Else Return False
                Case LeerGridMensajes.RegNoSelec
                    ExpertisApp.GenerateMessage("No se han seleccionado líneas.")
                    Return False
                Case LeerGridMensajes.ErrorReg
                    Return False
                ' A missing response deadline stops the process outright; it is checked before the
                ' delivery date, so when both are missing only the deadline message appears.
                Case LeerGridMensajes.Otros
                    If BlnFechaTopeRespVacia Then
                        ExpertisApp.GenerateMessage("Debe introducir una Fecha")
                        Return False
                    ElseIf BlnFechaEntVacia Then
                        BlnOK = ExpertisApp.GenerateMessage("Los registros seleccionados que no tengan Fecha de Entrega no entraran en el proceso de generación de Solicitudes de Compra. ¿Desea continuar.?", MessageBoxButtons.YesNo) = DialogResult.Yes
                        If BlnOK Then Return True Else Return False
                    End If

            End Select
        End If

    End Function

    ''' <summary>
    ''' Deletes every row whose Cantidad is zero or negative and counts them in QDescartadas.
    ''' AcceptChanges then removes the deleted rows physically, and the same table instance is
    ''' returned. Example: five rows with quantities 3, 0, -2, 4 and 1 leave three rows, and
    ''' QDescartadas is 2. The caller's table is changed, so callers pass a copy.
    ''' </summary>
    Private Function CopiaDt(ByVal DtSelec As DataTable, ByRef QDescartadas As Double) As DataTable
        Dim Drw As DataRow
        QDescartadas = 0
        Dim Drary As DataRow() = DtSelec.Select()
        Dim i As Integer
        For i = 0 To Drary.Length - 1
            Drw = Drary(i)
            If Drw("Cantidad") <= 0 Then
                Drw.Delete()
                QDescartadas += 1
            End If
        Next
        DtSelec.AcceptChanges()
        Return DtSelec
    End Function

#End Region

    ''' <summary>
    ''' The order matters: parameters must be loaded before LoadDatos and CargarGrid read the flags,
    ''' and the value list and actions must exist before the grid is filled and the default action
    ''' runs. Nothing runs in the designer.
    ''' </summary>
    Private Sub CIGenerarCompra_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then

            Me.LoadParams()

            Me.LoadDatos()

            Me.LoadEnums()

            'Acciones del formulario
            Me.LoadFormActions()

            Me.CargarGrid()

        End If
    End Sub

    ''' <summary>
    ''' When a line is checked, the article's principal supplier fills an empty supplier. The
    ''' supplier reference is always overwritten from that supplier record, even when the line
    ''' already had a supplier.
    ''' </summary>
    Private Sub CIGenerarCompra_RecordChecked(ByVal sender As Object, ByVal e As Engine.UI.CheckedEventArgs) Handles MyBase.RecordChecked
        If e.CheckState = Engine.UI.CheckStates.Checked Then
            With Me.Grid
                If Length(.GetValue("IDArticulo") & String.Empty) > 0 Then
                    Dim BEArt As New ArticuloProveedor
                    Dim Fil As New Engine.Filter
                    Fil.Add("IDArticulo", .GetValue("IDArticulo"))
                    ' Only links marked as principal (non-zero) are returned; the first one found
                    ' is used.
                    Fil.Add("Principal", Engine.FilterOperator.NotEqual, 0)
                    Dim Dt As DataTable = BEArt.Filter(Fil)

                    If Not Dt Is Nothing Then
                        If Dt.Rows.Count > 0 Then
                            If Length(.GetValue("IDProveedor")) = 0 Then _
                                .SetValue("IDProveedor", Dt.Rows(0)("IDProveedor"))
                            .SetValue("RefProveedor", Dt.Rows(0)("RefProveedor"))
                        End If
                    End If
                End If

                ' Marks the records as modified so the new values are treated as edits.
                Me.RecordsState = Engine.UI.RecordsState.ReadWrite
            End With
        End If
    End Sub

    ''' <summary>
    ''' Limits the counter search to counters of the purchase order header entity, the same entity
    ''' used for the default counter.
    ''' </summary>
    Private Sub AdvContadorPC_SetPredefinedFilter(ByVal sender As System.Object, ByVal e As Engine.UI.AdvSearchFilterEventArgs) Handles AdvContadorPC.SetPredefinedFilter
        e.Filter.Add("Entidad", Engine.FilterOperator.Equal, "PedidoCompraCabecera")
    End Sub

    ''' <summary>
    ''' After a supplier is picked from the search, reference, price and purchase unit come from
    ''' that supplier's article data, priced for the internal quantity QInterna. When the conversion
    ''' factor differs, both purchase quantities are recomputed: QInterna 10 with a new factor of
    ''' 0.5 gives Cantidad 5.
    ''' </summary>
    Private Sub Grid_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles Grid.AdvSearchSelectionChanged
        With Me.Grid
            Dim VDataObtenerArtProvPrecio As New Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio(Nz(.GetValue("IdArticulo"), Nothing), Nz(e.Selected.Rows(0)("IdProveedor"), Nothing), Nz(.GetValue("QInterna"), 0))
            Dim VArtProvPrecio As Planificacion.PlanificacionCompras.StArtProv = ExpertisApp.ExecuteTask(Of Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio, Planificacion.PlanificacionCompras.StArtProv)(AddressOf Planificacion.PlanificacionCompras.ObtenerArtProvPrecio, VDataObtenerArtProvPrecio)

            .SetValue("IdProveedor", e.Selected.Rows(0)("IDProveedor"))
            .SetValue("RefProveedor", VArtProvPrecio.StrRefProv & String.Empty)
            .SetValue("Precio", VArtProvPrecio.DblPrecio)
            .SetValue("IDUDCompra", VArtProvPrecio.IDUDCompra)
            If Nz(.Value("Factor"), 0) <> VArtProvPrecio.Factor Then
                .SetValue("Factor", VArtProvPrecio.Factor)
                .SetValue("CantidadTeorica", .Value("QInternaTeorica") * .Value("Factor"))
                .SetValue("Cantidad", .Value("QInterna") * .Value("Factor"))
            End If
        End With
    End Sub

    ''' <summary>
    ''' Applies only while Grid_Click has pointed the supplier search at article-supplier links; it
    ''' narrows the search to the current row's article.
    ''' </summary>
    Private Sub Grid_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles Grid.AdvSearchSetPredefinedFilter
        If Grid.AdvSearchColumns("IDProveedor").EntityName = "ArticuloProveedor" Then
            e.Filter.Add("IDArticulo", Grid.GetValue("IDArticulo"))
        End If
    End Sub

    ''' <summary>
    ''' Decides where the supplier search looks before it opens. If the current article has supplier
    ''' links, only those are offered. Otherwise the full supplier list is searched and
    ''' DescProveedor is shown.
    ''' </summary>
    Private Sub Grid_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.Click

        Dim HitArea As Janus.Windows.GridEX.GridArea = Me.Grid.HitTest()

        If HitArea = Janus.Windows.GridEX.GridArea.Cell OrElse HitArea = Janus.Windows.GridEX.GridArea.CellDropDown Then
            Dim GridExColumn As Janus.Windows.GridEX.GridEXColumn = Me.Grid.ColumnFromPoint()

            Dim BlnFiltrarArtProv As Boolean
            ' A click on the supplier cell, or on a drop-down with no column found under the
            ' pointer, switches the search source; other cells leave it unchanged.
            If Not IsNothing(GridExColumn) Then
                BlnFiltrarArtProv = IIf(GridExColumn.Key = "IDProveedor", True, False)
            ElseIf HitArea = Janus.Windows.GridEX.GridArea.CellDropDown Then
                BlnFiltrarArtProv = True
            End If

            If BlnFiltrarArtProv Then
                Dim BE As New Business.Negocio.ArticuloProveedor
                Dim Dt As DataTable = _
                    BE.Filter(New Engine.FilterItem("IDArticulo", Grid.GetValue("IDArticulo")))

                If Not Dt Is Nothing AndAlso Dt.Rows.Count > 0 Then
                    Grid.AdvSearchColumns("IDProveedor").EntityName = "ArticuloProveedor"
                    Grid.AdvSearchColumns("IDProveedor").ViewName = "tbArticuloProveedor"
                Else
                    Grid.AdvSearchColumns("IDProveedor").EntityName = "Proveedor"
                    Grid.AdvSearchColumns("IDProveedor").ViewName = "tbMaestroProveedor"
                    If Not Grid.AdvSearchColumns("IDProveedor").SelectedColumns Is Nothing AndAlso Grid.AdvSearchColumns("IDProveedor").SelectedColumns.Count > 0 Then _
                        Grid.AdvSearchColumns("IDProveedor").SelectedColumns(0).SelectedColumn = "DescProveedor"
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Validates and propagates an edit before it is committed; setting e.Cancel rejects the value
    ''' and keeps the old one.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        With Me.Grid
            Select Case e.Column.Key
                Case "Precio", "QInterna"
                    ' A non-numeric price or internal quantity is replaced with 1 before use.
                    If Not IsNumeric(e.Value) Then e.Value = 1
                    Dim DblCant As Double
                    If e.Column.Key = "QInterna" Then
                        Dim Fact As Double = 1
                        If IsNumeric(.GetValue("Factor")) Then Fact = .GetValue("Factor")
                        If IsNumeric(e.Value) Then DblCant = e.Value
                        ' An internal quantity edit recomputes Cantidad with the row factor, 1
                        ' when the factor is not numeric: QInterna 12 with factor 0.25 gives
                        ' Cantidad 3.
                        .SetValue("Cantidad", DblCant * Fact)
                    End If
                    ' DblCant is set only for QInterna edits and is 0 when Precio is edited; the
                    ' looked-up price then replaces Precio.
                    Dim VDataObtenerArtProvPrecio As New Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio(Nz(.GetValue("IdArticulo"), String.Empty), Nz(.GetValue("IdProveedor"), String.Empty), Nz(DblCant, 0))
                    Dim VArtProvPrecio As Planificacion.PlanificacionCompras.StArtProv = ExpertisApp.ExecuteTask(Of Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio, Planificacion.PlanificacionCompras.StArtProv)(AddressOf Planificacion.PlanificacionCompras.ObtenerArtProvPrecio, VDataObtenerArtProvPrecio)

                    .SetValue("Precio", VArtProvPrecio.DblPrecio)
                Case "IdProveedor"
                    If Length(e.Value & String.Empty) > 0 Then
                        Dim BEProv As New Business.Negocio.Proveedor
                        ' An unknown supplier code shows a message and cancels the edit.
                        Dim Dt As DataTable = BEProv.SelOnPrimaryKey(e.Value)
                        If Dt.Rows.Count = 0 Then
                            ExpertisApp.GenerateMessage("El Proveedor | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Information, .GetValue(e.Column.Key))
                            e.Cancel = True
                        Else
                            .SetValue("DescProveedor", Dt.Rows(0)("DescProveedor"))

                            Dim BEArtProv As New Business.Negocio.ArticuloProveedor
                            Dim FilArtProv As New Engine.Filter
                            Dim Plazo As Double
                            FilArtProv.Add("IDArticulo", .GetValue("IDArticulo"))
                            FilArtProv.Add("IDProveedor", Engine.FilterOperator.Equal, e.Value)
                            Dt = BEArtProv.Filter(FilArtProv)
                            If Not Dt Is Nothing Then
                                If Dt.Rows.Count > 0 Then
                                    ' The lead time comes from the first article-supplier link;
                                    ' when there is none, Plazo stays 0 and the delivery date is
                                    ' left unchanged.
                                    Plazo = CDbl(Dt.Rows(0)("plazo"))
                                End If
                            End If
                            If Plazo > 0 Then
                                .SetValue("Plazo", Plazo)

                                Dim FroDatosOperFechaCalen As New Business.General.CalendarioEmpresa.DatosOperFechaCalen()
                                ' The delivery date is the line's Fecha moved forward by the new
                                ' lead time on the company calendar.
                                FroDatosOperFechaCalen.Fecha = CDate(Me.Grid.GetValue("Fecha"))
                                FroDatosOperFechaCalen.Plazo = CType(Plazo, Integer)
                                Dim FechaEntrega As Date = ExpertisApp.ExecuteTask(Of Business.General.CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, FroDatosOperFechaCalen)
                                .SetValue("FechaEntrega", FechaEntrega)

                            End If

                        End If

                        ' The price is looked up for the new supplier and the row's internal
                        ' quantity.
                        Dim VDataObtenerArtProvPrecio As New Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio(Nz(.GetValue("IdArticulo"), String.Empty), Nz(e.Value, String.Empty), Nz(.GetValue("QInterna"), 0))
                        Dim VArtProvPrecio As Planificacion.PlanificacionCompras.StArtProv = ExpertisApp.ExecuteTask(Of Planificacion.PlanificacionCompras.DataObtenerArtProvPrecio, Planificacion.PlanificacionCompras.StArtProv)(AddressOf Planificacion.PlanificacionCompras.ObtenerArtProvPrecio, VDataObtenerArtProvPrecio)

                        .SetValue("Precio", VArtProvPrecio.DblPrecio)
                    Else
                        ExpertisApp.GenerateMessage("El Proveedor es un dato obligatorio.")
                        e.Cancel = True
                    End If
                ' Changing the purchase date recomputes the delivery date from the row's current
                ' Plazo; an empty date is rejected.
                Case "Fecha"
                    If Length(e.Value) > 0 Then

                        Dim FroDatosOperFechaCalen As New Business.General.CalendarioEmpresa.DatosOperFechaCalen()
                        FroDatosOperFechaCalen.Fecha = CType(e.Value, Date)
                        FroDatosOperFechaCalen.Plazo = CType(.GetValue("Plazo"), Integer)
                        Dim FechaEntrega As Date = ExpertisApp.ExecuteTask(Of Business.General.CalendarioEmpresa.DatosOperFechaCalen, Date)(AddressOf Business.General.CalendarioEmpresa.SumarFechaCalendario, FroDatosOperFechaCalen)
                        .SetValue("FechaEntrega", FechaEntrega)

                    Else
                        ExpertisApp.GenerateMessage("El Proveedor es un dato obligatorio.")
                        e.Cancel = True
                    End If
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Every committed cell edit unchecks all records, so the user has to check lines again before
    ''' running an action.
    ''' </summary>
    Private Sub Grid_CellUpdated(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles Grid.CellUpdated
        'Marca el gridfield como modificado.
        Me.Grid.UpdateData()
        Me.RecordsState = Engine.UI.RecordsState.ReadWrite
        Me.UnCheckAllRecords()
    End Sub

End Class
