' Runs the purchase order maintenance form: on load it reads company parameters into fields, then
' registers toolbar and line-grid actions, fills the line enum lists and sets fixed column
' defaults. LoadERPData must run first because LoadToolbarActions and SettingDobleUnidad read the
' flags it sets. After each save, LoadDefaultValues copies header values into the line grid's
' column defaults so new lines inherit them. The grid actions open related maintenance forms
' filtered by the selected line's ID. Option Compare Text makes string comparisons here, such as
' the purchase type check, ignore case.
Option Compare Text

Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GDProgramas
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports Cyrinex.Expertis.Business.Financiero

Partial Public Class MntoPedidoCompra

    Inherits Engine.UI.SimpleMnto

#Region " Declaraciones "

#End Region

    ''' <summary>
    ''' Al activar el formulario, actualizar el recordset, siempre y cuando este en
    ''' nuevo o editando y no se haya modificado, dado que un nuevo pedido puede añadir lineas de material
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub MntoPedidoCompra_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Only refreshes while browsing, so unsaved edits in new or edit mode are not overwritten;
        ' Rows(0).Table only supplies the table to refresh, so the current data must hold at least
        ' one row.
        If Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Browsing Then
            Me.GotoRecord(DataProviderActions.RefreshLast, Nothing, Me.CurrentData().Rows(0).Table)
        End If
    End Sub

    ''' <summary>
    ''' No debería haber mas cambios posteriores al guardado a excepción del cambio de estado
    ''' </summary>
    ''' <remarks>
    ''' </remarks>
    Private Sub MntoPedidoCompra_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ' Clears the supplier-validation flag and re-enables the discount field once the save has
        ' gone through.
        mblnValidatingProv = False
        fwiDto.Enabled = True

        ' Line defaults are taken from the header row, so they are rebuilt here to match the
        ' values just saved.
        Call LoadDefaultValues()

        ' Once saved, the order number can no longer be edited.
        Me.fwiNPedido.ReadOnly = True
    End Sub

#Region " Carga del Form "

    ''' <summary>
    ''' The DesignMode guard keeps parameter and business calls out of the designer. The order
    ''' matters: LoadERPData sets mblnSAAS, mblnComprasEmpresasGrupo and mblnStkDobleUnidad before
    ''' the steps that read them.
    ''' </summary>
    Protected Overridable Sub MntoPedidoCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If Not Me.DesignMode Then

            Call LoadERPData()
            Call LoadToolbarActions()
            Call LoadGridActions()
            Call LoadEnums()

            Call ValoresPorDefectoConstantes()

            Call SettingsControls()

            Call HabilitarTipoCompra()

            Call SettingDobleUnidad()

            Call LoadDecimalesControlesCambio()

        End If

    End Sub

    Private Sub SettingDobleUnidad()
        ' The Contains check lets grid layouts without this column skip the step; when present it
        ' is shown only under double-unit stock management and placed right after QInterna.
        If jngLineaPedido.Columns.Contains("QInterna2") Then
            jngLineaPedido.Columns("QInterna2").Visible = mblnStkDobleUnidad
            jngLineaPedido.Columns("QInterna2").Position = jngLineaPedido.Columns("QInterna").Position + 1
        End If
    End Sub

    Private Sub LoadERPData()
        Dim oParam As New Parametro

        'Modificación para que cargue datos en el load

        mCAnalitica = oParam.CAnaliticPredet
        ' Parameters are read once per form load into fields that the toolbar, grid layout and
        ' line defaults use later.
        mCompraNormal = oParam.TipoCompraNormal()
        mCompraSubcontr = oParam.TipoCompraSubcontratacion
        mActualizacionAutomatica = oParam.ActAutomaticaAlbCompra()
        mblnComprasEmpresasGrupo = oParam.ComprasEmpresasGrupo
        mblnStkDobleUnidad = oParam.GestionDobleUnidad

        mblnSAAS = oParam.ExpertisSAAS


        ' The second tracking tab is visible only when purchases between group companies are
        ' enabled.
        TabPageSeguimiento2.TabVisible = mblnComprasEmpresasGrupo

        If oParam.ExpertisSAAS Then
            CType(Me.jngLineaPedido.Columns("BotonGastos"), Janus.Windows.GridEX.GridEXColumn).Visible = False
        End If

        ' The currency info for A and B is loaded through ExecuteTask and only its text is shown
        ' in the header labels.
        mMonedaA = Engine.UI.ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA, Date.MinValue)
        fwiDescMonedaA.Text = mMonedaA.Texto

        mMonedaB = Engine.UI.ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB, Date.MinValue)
        fwiDescMonedaB.Text = mMonedaB.Texto

    End Sub

    Private Sub LoadToolbarActions()

        ' In SaaS mode no toolbar action is added at all; otherwise the sales order action also
        ' needs group-company purchasing.
        If Not mblnSAAS Then Me.FormActions.Add("Calcular Precio Optimo", New ActionProcedure(AddressOf AccionPrecioOptimo), ExpertisApp.GetIcon("calculator.ico"))
        'Solicitud 20520

        If Not mblnSAAS Then
            Me.AddSeparator()

            If mblnComprasEmpresasGrupo Then

                Me.FormActions.Add("Crear pedidos de venta", New ActionProcedure(AddressOf CrearPedidoVenta), ExpertisApp.GetIcon("xPedidosVenta.ico"))

            End If

            Me.AddSeparator()

            Me.FormActions.Add("Imprimir Documento", New ActionProcedure(AddressOf ImpresionDocumentos), ExpertisApp.GetIcon("printer.ico"))

        End If

    End Sub

    Private Sub LoadGridActions()

        With Me.jngLineaPedido
            ' Each action opens a related maintenance form for the line under the cursor; the
            ' handlers below do nothing when that line lacks the ID.
            .Actions.Add(cnABRIRARTICULO, New ActionProcedure(AddressOf CargarMantenimientoArticulo), ExpertisApp.GetIcon("xArticulos.ico"))
            .AddSeparator()
            .Actions.Add(cnABRIRPROGRAMACOMPRA, New ActionProcedure(AddressOf CargarMantenimientoProgramaCompra), ExpertisApp.GetIcon("xProgramasComer.ico"))
            .Actions.Add(cnABRIRCONTRATOCOMPRA, New ActionProcedure(AddressOf CargarMantenimientoContratoCompra), ExpertisApp.GetIcon("xEstadistica.ico"))
            .Actions.Add(cnABRIROFERTACOMPRA, New ActionProcedure(AddressOf CargarMantenimientoOfertaCompra), ExpertisApp.GetIcon("xConceptos.ico"))
            .Actions.Add(cnABRIROFERTACOMERCIAL, New ActionProcedure(AddressOf CargarMantenimientoOfertaComercial), ExpertisApp.GetIcon("xConceptos.ico"))
            .Actions.Add(cnABRIRSOLICITUDCOMPRA, New ActionProcedure(AddressOf CargarMantenimientoSolicitudCompra), ExpertisApp.GetIcon("xSolicitudes.ico"))
            .Actions.Add(cnABRIROBRA, New ActionProcedure(AddressOf CargarMantenimientoObra), ExpertisApp.GetIcon("xProyectos.ico"))
            .Actions.Add(cnABRIRORDENFABRICACION, New ActionProcedure(AddressOf CargarMantenimientoOrdenFabricacion), ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
            .Actions.Add(cnABRIRORDENTRABAJO, New ActionProcedure(AddressOf CargarMantenimientoOrdenTrabajo), ExpertisApp.GetIcon("xOrdenesFabricacion.ico"))
        End With

    End Sub

    Private Sub LoadEnums()

        ' The order line type column reuses the delivery-note line type enum for its value list.
        EnumData.PopulateValueList("enumaclTipoLineaAlbaran", jngLineaPedido.Columns("TipoLineaCompra"))
        EnumData.PopulateValueList("enumpclEstado", jngLineaPedido.Columns("Estado"))

    End Sub

    Private Sub ValoresPorDefectoConstantes()


        ' New lines start with zero quantities, price, amount and discounts, with Factor and
        ' UdValoracion at 1 and Estado at PdPdte; LoadDefaultValues later overwrites Dto and
        ' DtoProntoPago.
        Me.jngLineaPedido.Columns("QPedida").DefaultValue = 0
        Me.jngLineaPedido.Columns("Factor").DefaultValue = 1
        Me.jngLineaPedido.Columns("QInterna").DefaultValue = 0

        Me.jngLineaPedido.Columns("Precio").DefaultValue = 0
        Me.jngLineaPedido.Columns("Importe").DefaultValue = 0

        Me.jngLineaPedido.Columns("Dto1").DefaultValue = 0
        Me.jngLineaPedido.Columns("Dto2").DefaultValue = 0
        Me.jngLineaPedido.Columns("Dto3").DefaultValue = 0
        Me.jngLineaPedido.Columns("Dto").DefaultValue = 0

        Me.jngLineaPedido.Columns("DtoProntoPago").DefaultValue = 0
        Me.jngLineaPedido.Columns("UdValoracion").DefaultValue = 1

        Me.jngLineaPedido.Columns("Estado").DefaultValue = CInt(enumpclEstado.PdPdte)

        Me.jngLineaPedido.Columns("QServida").DefaultValue = 0

    End Sub

    Private Sub SettingsControls()

        ' At load there may be no current row yet, in which case the default decimal digits stay.
        If Not IsNothing(CurrentRow) Then
            ' A null exchange rate is read as 0 before NumeroDecimales computes how many digits to
            ' show.
            Me.fwiCambioA.DecimalDigits = CommonMembers.NumeroDecimales(Nz(CurrentRow("CambioA"), 0))
            Me.fwiCambioB.DecimalDigits = CommonMembers.NumeroDecimales(Nz(CurrentRow("CambioB"), 0))
        End If

    End Sub

    Private Sub HabilitarTipoCompra()
        ' The purchase type can be changed only while the order has no lines; this runs at load.
        Me.fwiTipoCompra.Enabled = (Me.jngLineaPedido.RowCount = 0)
    End Sub

    Private Sub LoadDecimalesControlesCambio()
        ' Thousands separators plus up to eight optional decimals, so 1234.5 shows as "1,234.5"
        ' and 0.12345678 keeps all eight digits.
        Dim Formato As String = "#,##0.########"

        Me.fwiCambioA.FormatString = Formato
        Me.fwiCambioB.FormatString = Formato

    End Sub

#End Region

#Region " Acciones "

    ''' <summary>
    ''' Gathers the article IDs of the grid lines, looks up the documents linked to those articles,
    ''' checks the files and prints them. With an empty grid nothing happens and no message is
    ''' shown.
    ''' </summary>
    Private Sub ImpresionDocumentos()

        Dim dt As DataTable

        dt = jngLineaPedido.DataSource

        Dim oDoc As New CISearchDocu
        Dim E As New Engine.BE.DataEngine

        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then

            Dim aID As String()
            Dim lstID As New System.Collections.Generic.List(Of String)

            Dim i As Integer
            For i = 0 To dt.Rows.Count - 1
                ' Rows deleted in the grid but not yet saved are skipped.
                If dt.Rows(i).RowState <> DataRowState.Deleted Then
                    ' Duplicate articles are added once per line; the list filter then matches
                    ' each article.
                    lstID.Add(CStr(dt.Rows(i)("IDArticulo")))
                End If
            Next
            aID = lstID.ToArray()

            Dim f As New Filter

            f.Add(New InListFilterItem("IDArticulo", aID, FilterType.External))

            Dim dtDocumentos As DataTable

            dtDocumentos = E.Filter("vfrmPedidoCompraDocumentosAsociadosArticulo", f, , , False, False)

            If Not dtDocumentos Is Nothing AndAlso dtDocumentos.Rows.Count > 0 Then

                Dim lstDocsNoExisten As String = String.Empty
                Dim intNoExisten As Integer = 0
                ' ComprobarColumnCorrecto fills lstDocsNoExisten and intNoExisten through its
                ' reference parameters; printing goes ahead only when intNoExisten comes back
                ' above zero.
                oDoc.ComprobarColumnCorrecto(dtDocumentos, CISearchDocu.EnumAccion.vfrmPedidoCompraDocumentosAsociadosArticulo, lstDocsNoExisten, intNoExisten)
                If intNoExisten > 0 Then

                    Dim bln As Boolean = True

                    ' A non-empty list makes the user confirm before printing; an empty list
                    ' prints without asking.
                    If Length(lstDocsNoExisten) > 0 Then
                        bln = (ExpertisApp.GenerateMessage("Algunos ficheros no existen, ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes)
                    End If

                    If bln Then
                        oDoc.ImprimirDocumentos(dtDocumentos)
                    End If

                Else
                    ExpertisApp.GenerateMessage("No se puede imprimir ningún Documento.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If
            Else
                ExpertisApp.GenerateMessage("No se han encontrado documentos asociados a los articulos de las lineas de Pedido de Compra.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If

        End If

    End Sub

    Private Sub AccionPrecioOptimo()

        ' Needs a saved order ID; otherwise the action does nothing.
        If Length(CurrentRow("IDPedido")) > 0 Then

            Me.Cursor = Cursors.WaitCursor

            ' The business task works on the stored order, so the form then reloads that order by
            ' filter and requeries the lines to show the new prices.
            ExpertisApp.ExecuteTask(Of Integer)(AddressOf PedidoCompraCabecera.PrecioOptimo, CType(CurrentRow("IDPedido"), Integer))

            Dim Filter As New Filter
            Filter.Add("IDPedido", CurrentRow("IDPedido"))

            Me.GotoRecord(DataProviderActions.gotoWithFilter, Filter)

            jngLineaPedido.ReQuery()

            Me.Cursor = Cursors.Default

        End If

    End Sub

    Private Sub CrearPedidoVenta()

        ' The task takes an array of order IDs, so the current order goes in a one-element array.
        Dim idPedido(0) As Integer

        idPedido(0) = CurrentRow("IDPedido")

        ' The result of creating sales orders in the secondary database is shown in a modal
        ' dialog, and tracking is refreshed only after the dialog closes.
        Dim dataResultadoMultiempresaPC As DataResultadoMultiempresaPC = ExpertisApp.ExecuteTask(Of Integer(), DataResultadoMultiempresaPC)(AddressOf Business.Negocio.Disponibilidad.CrearPedidoVentaEnBDSecundaria, idPedido)

        Dim frmPedidosVentaPC As New PedidosGeneradosInfo()
        frmPedidosVentaPC.Text = "Pedidos de venta generados"
        frmPedidosVentaPC.DataSource = dataResultadoMultiempresaPC
        frmPedidosVentaPC.ShowDialog()

        SeguimientoCompraVenta()
    End Sub

    Private Sub CargarMantenimientoArticulo()

        With Me.jngLineaPedido
            If Length(.Value("IDArticulo")) > 0 Then
                ' Text IDs use StringFilterItem and numeric IDs such as IDOT, IDOrden and IDObra
                ' use NumberFilterItem in the handlers below.
                ExpertisApp.OpenForm("MARTICULO", New StringFilterItem("IDArticulo", .Value("IDArticulo")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoProgramaCompra()

        With Me.jngLineaPedido
            If Length(.Value("IDPrograma")) > 0 Then
                ExpertisApp.OpenForm("MNTPROGCOMP", New StringFilterItem("IDPrograma", .Value("IDPrograma")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoOrdenTrabajo()

        With Me.jngLineaPedido
            If Length(.Value("IDOT")) > 0 Then
                ExpertisApp.OpenForm("MNTOOT", New NumberFilterItem("IDOT", .Value("IDOT")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoOfertaCompra()

        With Me.jngLineaPedido
            If Length(.Value("IDOferta")) > 0 Then
                ExpertisApp.OpenForm("MNTOOFCOMP", New StringFilterItem("IDOferta", .Value("IDOferta")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoOfertaComercial()

        With Me.jngLineaPedido
            If Length(.Value("IDOfertaComercial")) > 0 Then
                ExpertisApp.OpenForm("OFERCON", New StringFilterItem("IDOfertaComercial", .Value("IDOfertaComercial")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoOrdenFabricacion()

        With Me.jngLineaPedido
            If Length(.Value("IDOrden")) > 0 Then
                ExpertisApp.OpenForm("MORDFABR", New NumberFilterItem("IDOrden", .Value("IDOrden")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoSolicitudCompra()

        With Me.jngLineaPedido
            If Length(.Value("IDSolicitud")) > 0 Then
                ExpertisApp.OpenForm("MntoSolici", New StringFilterItem("IDSolicitud", .Value("IDSolicitud")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoObra()

        With Me.jngLineaPedido
            If Length(.Value("IDObra")) > 0 Then
                ExpertisApp.OpenForm("MGEO", New NumberFilterItem("IDObra", .Value("IDObra")))
            End If
        End With

    End Sub

    Private Sub CargarMantenimientoContratoCompra()

        With Me.jngLineaPedido
            If Length(.Value("IDContrato")) > 0 Then
                ExpertisApp.OpenForm("MCONTRATO", New StringFilterItem("IDContrato", .Value("IdContrato")))
            End If
        End With

    End Sub

#End Region

#Region " Valores por defecto en las nuevas lineas "

    ''' <summary>
    ''' Copies header fields into the grid column defaults so each new line inherits the warehouse,
    ''' delivery date, operator, management centre and discount of the order.
    ''' </summary>
    Private Sub LoadDefaultValues()

        'ponemos los valores por defecto
        If Not CurrentRow Is Nothing AndAlso CurrentRow.RowState <> DataRowState.Deleted Then

            jngLineaPedido.Columns("IDAlmacen").DefaultValue = Me.CurrentRow("IDAlmacen")
            jngLineaPedido.Columns("FechaEntrega").DefaultValue = CurrentRow("FechaEntrega")

            jngLineaPedido.Columns("IdOperario").DefaultValue = Me.CurrentRow("IDOperario")
            jngLineaPedido.Columns("IdCentroGestion").DefaultValue = Me.CurrentRow("IdCentroGestion")

            jngLineaPedido.Columns("Dto").DefaultValue = CurrentRow("Dto")

            ' Under Option Compare Text this comparison ignores case. An empty purchase type is
            ' treated like the normal type, so lines default to material; any other type defaults
            ' to "other".
            If Length(CurrentRow("IDTipoCompra")) = 0 OrElse CurrentRow("IDTipoCompra") = mCompraNormal Then
                jngLineaPedido.Columns("TipoLineaCompra").DefaultValue = enumaclTipoLineaAlbaran.aclTipoMateria
            Else
                jngLineaPedido.Columns("TipoLineaCompra").DefaultValue = enumaclTipoLineaAlbaran.aclTipoOtro
            End If

        Else

            ' With no usable header row the line defaults are cleared, while IdOperario,
            ' IdCentroGestion and TipoLineaCompra keep their previous defaults.
            jngLineaPedido.Columns("IDLineaMaterial").DefaultValue = DBNull.Value

            jngLineaPedido.Columns("IDAlmacen").DefaultValue = DBNull.Value
            jngLineaPedido.Columns("FechaEntrega").DefaultValue = DBNull.Value


            jngLineaPedido.Columns("Dto").DefaultValue = 0

        End If

        jngLineaPedido.Columns("DtoProntoPago").DefaultValue = 0

        If Not fwiCondPago.SelectedRow Is Nothing Then
            If Nz(fwiCondPago.SelectedRow("DtoProntoPago"), 0) <> 0 Then
                jngLineaPedido.Columns("DtoProntoPago").DefaultValue = fwiCondPago.SelectedRow("DtoProntoPago")
            End If
        End If

    End Sub

#End Region

#Region "Expresión de búsqueda Siempre"

    ''' <summary>
    ''' Se lanza cuando se busca un artículo siempre
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Protected Overridable Sub jngLineaPedido_AdvSearchNotInList(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchNotInListEventArgs) Handles jngLineaPedido.AdvSearchNotInList

        ' Only article keys are handled; other keys fall through untouched. Leaving Cancel and
        ' Handled false lets the engine carry on with its own processing.
        Select Case e.Key

            Case "IDArticulo"
                e.Cancel = False
                e.Handled = False

                ' The typed text is looked up through BuscarArticulo, the result is kept in
                ' MDatArt, and the found article ID replaces the typed value in the grid.
                Me.MDatArt = Engine.UI.ExpertisApp.ExecuteTask(Of String, AlbaranCompraLinea.DataBuscarArt)(AddressOf AlbaranCompraLinea.BuscarArticulo, CStr(e.Value))
                jngLineaPedido.SetValue("IDArticulo", MDatArt.IDArticulo)
        End Select

    End Sub

#End Region

End Class
