' Sales VAT inquiry form with two views of the same invoices, chosen by tab: one row per invoice
' in GridIVA, or one row per tax base in GridBasesImponibles. On Load it fills combos and grid
' drop-downs, reads the main currency and any incoming parameters, and runs the query at once if a
' parameter was applied. Before each query FiltroSinSeleccionado turns the filter controls into
' conditions, and afterwards CalcularTotales sums the visible grid. Printing marks the listed
' invoice IDs under the GUID kept in miGuid, and Activated and Closing release that mark. Option
' Compare Text makes string comparisons here case-insensitive, including the list-ID matches in
' LoadListasCodigos.
Option Compare Text

Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio

''' <summary>
''' Depends on the base form raising Load, QueryExecuting, QueryExecuted and FilterCleared, and on
''' designer controls such as TabIVA, both grids and the filter combos.
''' </summary>
Public Class CIIVAVenta
    Inherits Cyrinex.Expertis.Engine.UI.CIMntoBase

    'Form de Mantenimiento del Iva de la Venta 

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#Region "Declaración de variables"

    ''' <summary>
    ''' Decimal places of the main currency, set by LoadERPData and used to round every total and as
    ''' the report's NDecimales formula; stays 0 if no currency row comes back.
    ''' </summary>
    Public mintDecimalesA As Integer
    ''' <summary>
    ''' Main currency description, sent to the reports as the DescMoneda formula.
    ''' </summary>
    Public mstrDescMonedaA As String

    ''' <summary>
    ''' GUID of the last marking batch made by ImprimirInforme; while it is Guid.Empty
    ''' DesmarcarRegistros does nothing.
    ''' </summary>
    Protected miGuid As System.Guid
    ''' <summary>
    ''' Action captions; the _BI ones share their text with the invoice-grid captions but go into
    ''' GridBasesImponibles' own action collection, so they don't clash.
    ''' </summary>
    Protected cnACCION_ABRIR_FACTURA As String = "Ver Factura"
    Protected cnACCION_ABRIR_CLIENTE As String = "Ver Cliente"
    Protected cnACCION_ABRIR_FACTURA_RECTIFICADA As String = "Ver Factura Rectificada"
    Protected cnACCION_ABRIR_FACTURA_BI As String = "Ver Factura"
    Protected cnACCION_ABRIR_CLIENTE_BI As String = "Ver Cliente"
    Protected cnACCION_ABRIR_FACTURA_BI_RECTIFICADA As String = "Ver Factura Rectificada"
    ''' <summary>
    ''' Form aliases given to ExpertisApp to check, close and open the invoice and customer forms.
    ''' </summary>
    Protected cnALIAS_MNTO_FACTURA_VENTA As String = "MFACTV"
    Protected cnALIAS_MNTO_CLIENTE As String = "MCLIENTE"
    ''' <summary>
    ''' Initial filter values taken from Params by LoadParams; each stays Nothing when its parameter
    ''' is missing or holds its empty marker.
    ''' </summary>
    Protected mFechaDesdeInit As Nullable(Of Date)
    Protected mFechaHastaInit As Nullable(Of Date)
    Protected mNDeclaracionIVAInit As Nullable(Of Integer)
    Protected mAñoDeclaracionIVAInit As Nullable(Of Integer)
    Protected mCEE As Nullable(Of enumBoolean)
    Protected mExtranjero As Nullable(Of enumBoolean)
    Protected mDeclarado As Nullable(Of enumBoolean)
    ''' <summary>
    ''' Set only at the end of Load, so tab changes during setup do not fire a query.
    ''' </summary>
    Protected mblnLoaded As Boolean
    ''' <summary>
    ''' Set by LoadParams when any parameter was applied; Load then runs the query automatically.
    ''' </summary>
    Protected mblnExecute As Boolean

#End Region

    ' METODOS
#Region "Métodos para la carga de datos iniciales"

    ''' <summary>
    ''' Registers three row actions on each grid; each handler reads the current row of the grid it
    ''' was added to, so the invoice and tax-base views open forms independently.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()

        GridIVA.Actions.Add(cnACCION_ABRIR_CLIENTE, New ActionProcedure(AddressOf AccionGridVerCliente), ExpertisApp.GetIcon("xClientes.ico", Nothing))
        GridIVA.Actions.Add(cnACCION_ABRIR_FACTURA, New ActionProcedure(AddressOf AccionGridVerFactura), ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GridIVA.Actions.Add(cnACCION_ABRIR_FACTURA_RECTIFICADA, New ActionProcedure(AddressOf AccionGridVerFacturaRectificada), ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))

        GridBasesImponibles.Actions.Add(cnACCION_ABRIR_CLIENTE_BI, New ActionProcedure(AddressOf AccionGridVerClienteBI), ExpertisApp.GetIcon("xClientes.ico", Nothing))
        GridBasesImponibles.Actions.Add(cnACCION_ABRIR_FACTURA_BI, New ActionProcedure(AddressOf AccionGridVerFacturaBI), ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))
        GridBasesImponibles.Actions.Add(cnACCION_ABRIR_FACTURA_BI_RECTIFICADA, New ActionProcedure(AddressOf AccionGridVerFacturaBIRectificada), ExpertisApp.GetIcon("xFacturaVenta.ico", Nothing))

    End Sub

    ''' <summary>
    ''' The Contabilizado and Declarado combos use EnumView, the rest a new EnumData;
    ''' FiltroSinSeleccionado treats an empty value or 2 in the boolean combos as no condition.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        cboContabilizado.DataSource = EnumData.EnumView("enumBoolean")
        cboDeclarado.DataSource = EnumData.EnumView("enumBoolean")
        cboCEE.DataSource = New EnumData("enumBoolean")
        cboExtranjero.DataSource = New EnumData("enumBoolean")
        cboFrasRectificativas.DataSource = New EnumData("enumBoolean")
        cboEnviarSII.DataSource = New EnumData("enumBoolean")
        cboSituacion.DataSource = New EnumData("enumSIISituacion")
        cboBaseImpMayor0.DataSource = New EnumData("enumBoolean")
        cboBaseImpMenor0.DataSource = New EnumData("enumBoolean")
        cboTipoIVA.DataSource = New EnumData("enumTipoIVA")
        cboTaxCode.DataSource = New EnumData("enumTaxCode")

        ' Value lists turn the stored enum codes in these grid columns into their display texts.
        EnumData.PopulateValueList("enumSIISituacion", GridIVA.Columns("Situacion"))
        EnumData.PopulateValueList("enumTipoIVA", GridBasesImponibles.Columns("Tipo"))
        EnumData.PopulateValueList("enumSIISituacion", GridBasesImponibles.Columns("Situacion"))
        EnumData.PopulateValueList("enumTipoIVA", GridBasesImponibles.Columns("Tipo"))
        EnumData.PopulateValueList("enumTaxCode", GridBasesImponibles.Columns("TaxCode"))

    End Sub

    ''' <summary>
    ''' Loads every SII code-list line once with an empty filter, then splits it by list ID into the
    ''' special-regime keys and the invoice-type keys, binding each subset to the matching drop-down
    ''' in both grids.
    ''' </summary>
    Protected Overridable Sub LoadListasCodigos()
        Dim dtListas As DataTable

        dtListas = New Business.SII.SIIListaCodigosLinea().Filter(New Filter, Nothing, Nothing)

        If Not dtListas Is Nothing Then
            Dim strIdListaRE As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.enumLTC06_IDClaveRegimenEspecial)
            ' The IsNull check keeps rows without a list ID out of the comparison.
            Dim qryClaveRE As IEnumerable(Of DataRow) = From c In dtListas Where Not c.IsNull("IDLista") AndAlso c("IDLista") = strIdListaRE Select c
            ' CopyToDataTable throws on an empty sequence, so an empty clone with the same columns
            ' is bound instead.
            Dim dtClaveRE As DataTable = If(qryClaveRE.Any(), qryClaveRE.CopyToDataTable(), dtListas.Clone())
            GridIVA.Columns("IDClaveRegimenEspecial").DropDown.SetDataBinding(dtClaveRE, Nothing)
            GridBasesImponibles.Columns("IDClaveRegimenEspecial").DropDown.SetDataBinding(dtClaveRE, Nothing)

            Dim strIdListaTipoFra As String = ExpertisApp.ExecuteTask(Of Business.SII.enumSIIListaCodigos, String)(AddressOf Business.SII.SIIGeneral.GetIDLista, Business.SII.enumSIIListaCodigos.enumLTC02_IDClaveTipoFactura)
            Dim qryClaveTipoFra As IEnumerable(Of DataRow) = From c In dtListas Where Not c.IsNull("IDLista") AndAlso c("IDLista") = strIdListaTipoFra Select c
            Dim dtClaveTipoFra As DataTable = If(qryClaveTipoFra.Any(), qryClaveTipoFra.CopyToDataTable(), dtListas.Clone())
            GridIVA.Columns("IDClaveTipoFactura").DropDown.SetDataBinding(dtClaveTipoFra, Nothing)
            GridBasesImponibles.Columns("IDClaveTipoFactura").DropDown.SetDataBinding(dtClaveTipoFra, Nothing)
        End If

    End Sub

    ''' <summary>
    ''' Fills the counter combo with the counters of the sales-invoice header entity, then builds
    ''' the declaration year and number lists with no restriction (-1, -1); any error is shown and
    ''' Load goes on.
    ''' </summary>
    Protected Overridable Function CargarListas() As Long

        Try
            ' contador de IVA Venta
            Dim dtbContador As DataTable = New Business.Negocio.EntidadContador().Filter(New StringFilterItem("Entidad", "FacturaVentaCabecera"), Nothing, Nothing)
            Me.cboContador.DataSource = dtbContador

            ActualizarListasDecl(-1, -1)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Function

#End Region

    ''' <summary>
    ''' Rebuilds both declaration combos; -1 in either argument means that list is not restricted by
    ''' the other value. The tables come back fresh on each call and are bound through sorted
    ''' default views.
    ''' </summary>
    Protected Overridable Sub ActualizarListasDecl(ByVal añoDeclaracion As Integer, ByVal nDeclaracion As Integer)

        Dim dtAnyoDeclaracion As DataTable
        Dim dtNDeclaracion As DataTable

        ' Both tables are still Nothing here, so ListasDeclaracion creates them; passing an
        ' existing table that already has the column would make Columns.Add fail.
        ListasDeclaracion(añoDeclaracion, dtAnyoDeclaracion, nDeclaracion, dtNDeclaracion)

        If Not IsNothing(dtNDeclaracion) Then
            dtNDeclaracion.DefaultView.Sort = "Número"
            cboNDeclaracionIVA.DataSource = dtNDeclaracion.DefaultView
            ' RetrieveStructure regenerates the drop-down columns from the newly bound view.
            cboNDeclaracionIVA.DropDownList.RetrieveStructure() ' retrieve structure
        End If

        If Not IsNothing(dtAnyoDeclaracion) Then
            dtAnyoDeclaracion.DefaultView.Sort = "Año"
            cboAñoDeclaracionIVA.DataSource = dtAnyoDeclaracion.DefaultView
            cboAñoDeclaracionIVA.DropDownList.RetrieveStructure()   ' retrieve structure
        End If

        ' Keeps the first five GridIVA columns in place while scrolling sideways.
        GridIVA.FrozenColumns = 5
    End Sub

    ''' <summary>
    ''' Fetches all sales VAT rows and builds distinct lists of declaration numbers and years. The
    ''' primary keys let Rows.Contains drop duplicates. The number list keeps only rows of the given
    ''' year and the year list only rows of the given number. Example: rows (year 2023, number 1),
    ''' (2023, 2), (2024, 1) with AñoDeclaracion 2023 and NDeclaracion -1 give numbers 1 and 2 and
    ''' years 2023 and 2024.
    ''' </summary>
    Protected Overridable Sub ListasDeclaracion(ByVal AñoDeclaracion As Integer, ByRef dtAnioDeclaracion As DataTable, ByVal NDeclaracion As Integer, ByRef dtNDeclaracion As DataTable)

        Dim dtbCuerpos As DataTable
        Dim rowLista As DataRow
        ' 1 - recupero todos los cuerpos
        ' si es por años, la lista de años sera incondicioinal, pero la de num declaracion, estara en funcion del año dec.

        dtbCuerpos = ExpertisApp.ExecuteTask(Of Object, System.Data.DataTable)(AddressOf FacturaVentaCabecera.ObtenerDatosIVAVenta, Nothing)

        ' coleccion de los num de decl
        If IsNothing(dtNDeclaracion) Then
            dtNDeclaracion = New DataTable
        End If
        dtNDeclaracion.Columns.Add("Número", GetType(Integer))
        dtNDeclaracion.PrimaryKey = New DataColumn() {dtNDeclaracion.Columns(0)}
        ' coleccion para los años
        If IsNothing(dtAnioDeclaracion) Then
            dtAnioDeclaracion = New DataTable
        End If

        dtAnioDeclaracion.Columns.Add("Año", GetType(Integer))
        dtAnioDeclaracion.PrimaryKey = New DataColumn() {dtAnioDeclaracion.Columns(0)}

        For Each rowDeta As DataRow In dtbCuerpos.Rows
            ' Rows with no declaration number, such as undeclared invoices, add nothing to the
            ' number list.
            If Length(rowDeta("NDeclaracionIVA")) > 0 Then
                If Not dtNDeclaracion.Rows.Contains(rowDeta("NDeclaracionIVA")) Then
                    ' Or evaluates both sides, which is harmless here because AndAlso stops the
                    ' row value being compared when it is empty.
                    If (AñoDeclaracion = -1 Or (Length(rowDeta("AñoDeclaracionIVA")) > 0 AndAlso AñoDeclaracion = rowDeta("AñoDeclaracionIVA"))) Then
                        rowLista = dtNDeclaracion.NewRow
                        rowLista("Número") = rowDeta("NDeclaracionIVA")
                        dtNDeclaracion.Rows.Add(rowLista)
                    End If
                End If
            End If

            If Length(rowDeta("AñoDeclaracionIVA")) > 0 Then
                If Not dtAnioDeclaracion.Rows.Contains(rowDeta("AñoDeclaracionIVA")) Then
                    If (NDeclaracion = -1 Or (Length(rowDeta("NDeclaracionIVA")) > 0 AndAlso NDeclaracion = rowDeta("NDeclaracionIVA"))) Then
                        rowLista = dtAnioDeclaracion.NewRow
                        rowLista("Año") = rowDeta("AñoDeclaracionIVA")
                        dtAnioDeclaracion.Rows.Add(rowLista)
                    End If
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Reads the main currency; only the first row is used, and with no rows the decimals and
    ''' description keep their defaults.
    ''' </summary>
    Protected Overridable Sub LoadERPData()
        Dim tbl As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.General.Moneda.ObtenerMonedaA, Nothing)

        If Not tbl Is Nothing AndAlso tbl.Rows.Count > 0 Then
            mintDecimalesA = tbl.Rows(0).Item("NDecimalesImp")
            mstrDescMonedaA = tbl.Rows(0).Item("DescMoneda")
        End If
    End Sub

    ''' <summary>
    ''' Adds an Informe entry under the Print command that opens ImprimirInforme. When the
    ''' Contabilidad parameter is off, the posted label reads Validado and the exercise selector is
    ''' hidden.
    ''' </summary>
    Protected Overridable Sub SettingForm()
        Dim cmdToolButton As Janus.Windows.UI.CommandBars.UICommand
        cmdToolButton = New Janus.Windows.UI.CommandBars.UICommand("Informe", "Listado IVA Venta")
        Me.UiCommandManager1.Commands("Print").Commands.Add(cmdToolButton)
        AddHandler cmdToolButton.Click, AddressOf ImprimirInforme


        Dim prmConta As Business.General.Parametro = New Business.General.Parametro
        If Not prmConta.Contabilidad Then
            lblContabilizado.Text = ExpertisApp.Traslate("Validado")
            cboEjercicio.Visible = False
            lblEjercicio.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Applies Params only when it is a Hashtable. Each key counts only when present and not its
    ''' empty marker: dates not Date.MinValue, CEE, Extranjero and Declarado not -1, declaration
    ''' number and year not 0. Example: NDeclaracionIVA 3 with Declarado -1 sets only
    ''' mNDeclaracionIVAInit to 3, and mblnExecute turns True.
    ''' </summary>
    Protected Overridable Sub LoadParams()
        Dim hshParams As Hashtable
        If Not Me.Params Is Nothing AndAlso TypeOf Me.Params Is Hashtable Then
            hshParams = Me.Params
            If hshParams.ContainsKey("FechaDesde") AndAlso Nz(hshParams.Item("FechaDesde"), Date.MinValue) <> Date.MinValue Then
                mFechaDesdeInit = CDate(hshParams.Item("FechaDesde"))
                mblnExecute = True
            End If
            If hshParams.ContainsKey("FechaHasta") AndAlso Nz(hshParams.Item("FechaHasta"), Date.MinValue) <> Date.MinValue Then
                mFechaHastaInit = CDate(hshParams.Item("FechaHasta"))
                mblnExecute = True
            End If
            If hshParams.ContainsKey("CEE") AndAlso Nz(hshParams.Item("CEE"), -1) <> -1 Then
                mCEE = hshParams.Item("CEE")
                mblnExecute = True
            End If
            If hshParams.ContainsKey("Extranjero") AndAlso Nz(hshParams.Item("Extranjero"), -1) <> -1 Then
                mExtranjero = hshParams.Item("Extranjero")
                mblnExecute = True
            End If
            If hshParams.ContainsKey("Declarado") AndAlso Nz(hshParams.Item("Declarado"), -1) <> -1 Then
                mDeclarado = hshParams.Item("Declarado")
                mblnExecute = True
            End If
            If hshParams.ContainsKey("NDeclaracionIVA") AndAlso Nz(hshParams.Item("NDeclaracionIVA"), 0) <> 0 Then
                mNDeclaracionIVAInit = hshParams.Item("NDeclaracionIVA")
                mblnExecute = True
            End If
            If hshParams.ContainsKey("AñoDeclaracionIVA") AndAlso Nz(hshParams.Item("AñoDeclaracionIVA"), 0) <> 0 Then
                mAñoDeclaracionIVAInit = hshParams.Item("AñoDeclaracionIVA")
                mblnExecute = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums base, VAT and equivalence surcharge over the grid of the selected tab with GetTotal and
    ''' rounds each sum to mintDecimalesA. Example on the invoice tab: 100 base, 21 VAT, 5.2
    ''' surcharge and 1 financing surcharge give nbxTotal 126.2 and nbxTotalRecFinan 127.2.
    ''' </summary>
    Protected Overridable Sub CalcularTotales()
        Select Case TabIVA.SelectedTab.Key
            Case TabPageIVAFactura.Key
                nbxTotalBImp.Value = xRound(GridIVA.GetTotal(GridIVA.Columns("BaseImponibleA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                nbxTotalIVA.Value = xRound(GridIVA.GetTotal(GridIVA.Columns("ImpIvaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                nbxTotalRE.Value = xRound(GridIVA.GetTotal(GridIVA.Columns("ImpREA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                lblTotalRecFinan.Visible = True
                nbxTotalRecFinan.Visible = True
                ' The financing-surcharge total is the three rounded totals plus the rounded
                ' financing sum; the tax-base tab has no such column, so the box is hidden there.
                nbxTotalRecFinan.Value = nbxTotalBImp.Value + nbxTotalIVA.Value + nbxTotalRE.Value + xRound(GridIVA.GetTotal(GridIVA.Columns("ImpRecFinanA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
            Case TabPageIVABasesImponibles.Key
                nbxTotalBImp.Value = xRound(GridBasesImponibles.GetTotal(GridBasesImponibles.Columns("BaseImponibleA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                nbxTotalIVA.Value = xRound(GridBasesImponibles.GetTotal(GridBasesImponibles.Columns("ImpIvaA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                nbxTotalRE.Value = xRound(GridBasesImponibles.GetTotal(GridBasesImponibles.Columns("ImpREA"), Janus.Windows.GridEX.AggregateFunction.Sum), mintDecimalesA)
                lblTotalRecFinan.Visible = False
                nbxTotalRecFinan.Visible = False
        End Select

        ' The grand total never includes the financing surcharge.
        nbxTotal.Value = nbxTotalBImp.Value + nbxTotalIVA.Value + nbxTotalRE.Value
    End Sub

    ''' <summary>
    ''' Asks frmInforme for the report type. Lista opens IVAVT with a summary formula, and Libros
    ''' opens IVAVL when GridIVA has data. Both mark every IDFactura shown in GridIVA under a new
    ''' GUID and filter the report on that process ID plus the same conditions as the on-screen
    ''' query.
    ''' </summary>
    Protected Overridable Sub ImprimirInforme(ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)
        Dim frmInf As frmInforme
        Dim rptIVA As Report
        Try
            frmInf = New frmInforme
            If frmInf.ShowDialog = DialogResult.OK Then

                Dim filtro As Filter = New Filter
                If frmInf.TipoInfIVA = frmInforme.TipoInformeIVA.Lista Then
                    ' hashtable con las facturas a marcar, posteriormente desmarcaremos
                    Dim hshFacturas As Hashtable = New Hashtable
                    Dim i As Integer = 0
                    Dim r As DataRow
                    For Each r In CType(GridIVA.DataSource, DataTable).Rows
                        ' The marks go in as IDEnlace0, IDEnlace1, ... up to one key per grid row.
                        hshFacturas.Item("IDEnlace" & i) = r.Item("IDFactura")
                        i = i + 1
                    Next
                    miGuid = CommonMembers.MarcarRegistro(hshFacturas, FilterType.Numeric, False)
                    filtro.Add(New GuidFilterItem("IDProcess", miGuid))

                    rptIVA = New Report("IVAVT")
                    'formulas * cabecera 
                    rptIVA.Formulas.Item("NDecimales").Text = mintDecimalesA
                    rptIVA.Formulas.Item("DescMoneda").Text = mstrDescMonedaA
                    rptIVA.Formulas.Item("Resumen").Text = frmInf.Resumen
                    If Length(clbFechaDesde.Text) > 0 Then
                        rptIVA.Formulas.Item("FechaDesde").Text = clbFechaDesde.Text
                    End If
                    If Length(clbFechaHasta.Text) > 0 Then
                        rptIVA.Formulas.Item("FechaHasta").Text = clbFechaHasta.Text
                    End If
                    rptIVA.Formulas.Item("Titulo").Text = UCase(frmInf.CaptionInforme)

                ElseIf frmInf.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then
                    If Not IsNothing(GridIVA.DataSource) Then
                        Dim hshFacturas As Hashtable = New Hashtable
                        Dim i As Integer = 0

                        For Each r As DataRow In CType(GridIVA.DataSource, DataTable).Rows
                            hshFacturas.Item("IDEnlace" & i) = r.Item("IDFactura")
                            i = i + 1
                        Next
                        miGuid = CommonMembers.MarcarRegistro(hshFacturas, FilterType.Numeric, False)
                        filtro.Add(New GuidFilterItem("IDProcess", miGuid))

                        'formulas
                        rptIVA = New Report("IVAVL")
                        rptIVA.Formulas.Item("NDecimales").Text = mintDecimalesA
                        rptIVA.Formulas.Item("DescMoneda").Text = mstrDescMonedaA
                        If Length(clbFechaDesde.Text) > 0 Then
                            rptIVA.Formulas.Item("FechaDesde").Text = clbFechaDesde.Text
                        End If
                        If Length(clbFechaHasta.Text) > 0 Then
                            rptIVA.Formulas.Item("FechaHasta").Text = clbFechaHasta.Text
                        End If
                        rptIVA.Formulas.Item("Titulo").Text = UCase(frmInf.CaptionInforme)
                    End If
                End If

                ' filtro 
                Dim cif As CIMntoFilter = New CIMntoFilter
                ' Reusing FiltroSinSeleccionado on a fresh filter gives the report the same
                ' conditions as the current screen query.
                FiltroSinSeleccionado(cif)
                filtro.Add(cif.InnerFilter)
                If frmInf.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then
                    filtro.Add("IdProcess", FilterOperator.Equal, miGuid, FilterType.Guid)
                End If

                ' A VAT type picked in the dialog narrows the report to that type only.
                If frmInf.TipoIVA <> String.Empty Then
                    filtro.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, frmInf.TipoIVA))
                End If

                rptIVA.Filter.Add(filtro)
                ExpertisApp.OpenReport(rptIVA)
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
            ' A failure releases the marks at once instead of waiting for Activated or Closing.
            CommonMembers.DesmarcarRegistro(miGuid, FilterType.Numeric)
            Exit Sub
        Finally
            ' Finally also runs after Exit Sub in the Catch, so the dialog is always disposed.
            If Not frmInf Is Nothing Then frmInf.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Releases the marks of the last print batch; the GUID check skips the call before anything
    ''' has been printed.
    ''' </summary>
    Protected Overridable Sub DesmarcarRegistros()
        If Not miGuid.Equals(Guid.Empty) Then
            CommonMembers.DesmarcarRegistro(miGuid, FilterType.Numeric)
        End If

    End Sub

    ''' <summary>
    ''' Activated fires whenever the form regains focus, so the marks made for a report are released
    ''' once the user comes back from it.
    ''' </summary>
    Protected Overridable Sub CIIVAVenta_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        DesmarcarRegistros()
    End Sub

    Protected Overridable Sub CIIVAVenta_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        DesmarcarRegistros()
    End Sub

    ''' <summary>
    ''' The DesignMode guard keeps data calls out of the designer. The combos and their sources are
    ''' loaded before LoadParams and LoadValuesInit so initial values land in filled lists.
    ''' mblnLoaded is set before the automatic query so later tab changes may re-query.
    ''' </summary>
    Protected Overridable Sub CIIVAVenta_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadGridActions()

            LoadEnums()
            LoadListasCodigos()

            CargarListas()

            LoadERPData()

            SettingForm()
            LoadParams()
            LoadValuesInit()

            mblnLoaded = True
            If mblnExecute Then
                ' Clicking ExecuteQuery in code runs the normal query path, including
                ' QueryExecuting and QueryExecuted.
                ExecuteQuery.InvokeOnClick()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Cancels the query when the From date is after the To date; the conditions are still added to
    ''' e.Filter, and any exception also cancels the query.
    ''' </summary>
    Protected Overridable Sub CIIVAVenta_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        Try
            If Not clbFechaDesde.IsNullDate And Not clbFechaHasta.IsNullDate Then
                If clbFechaDesde.Value > clbFechaHasta.Value Then
                    ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    e.Cancel = True
                End If
            End If
            FiltroSinSeleccionado(e.Filter)
        Catch ex As Exception
            e.Cancel = True
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Turns every filter control into a condition on the query filter, and the report reuses it as
    ''' well. In the boolean combos Nothing or 2 adds nothing. For Declarado, 0 requires no
    ''' declaration number and 1 requires one.
    ''' </summary>
    Protected Overridable Sub FiltroSinSeleccionado(ByVal f As CIMntoFilter)

        f.Add("NFactura", FilterOperator.GreaterThanOrEqual, advFactDesde.Text, FilterType.String)
        f.Add("NFactura", FilterOperator.LessThanOrEqual, advFactHasta.Text, FilterType.String)
        f.Add("IDCliente", FilterOperator.Equal, advIdCliente.Text, FilterType.String)

        f.Add("IdEjercicio", FilterOperator.Equal, cboEjercicio.Value, FilterType.String)
        f.Add("AñoDeclaracionIVA", FilterOperator.Equal, cboAñoDeclaracionIVA.Value, FilterType.Numeric)
        f.Add("NDeclaracionIVA", FilterOperator.Equal, cboNDeclaracionIVA.Value, FilterType.Numeric)

        f.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, clbFechaDesde.Value, FilterType.Date)
        f.Add("FechaFactura", FilterOperator.LessThanOrEqual, clbFechaHasta.Value, FilterType.Date)

        f.Add("IdContador", FilterOperator.Equal, cboContador.Value, FilterType.String)

        If Nz(cboContabilizado.Value, 2) <> 2 Then
            f.Add("Estado", FilterOperator.Equal, cboContabilizado.Value, FilterType.Numeric)
        End If


        If Nz(cboCEE.Value, 2) <> 2 Then
            f.Add("CEE", FilterOperator.Equal, cboCEE.Value, FilterType.Boolean)
        End If

        If Nz(cboExtranjero.Value, 2) <> 2 Then
            f.Add("Extranjero", FilterOperator.Equal, cboExtranjero.Value, FilterType.Boolean)
        End If

        If Nz(cboFrasRectificativas.Value, 2) <> 2 Then
            ' Value 1 passes False and 0 passes True to the null test on the rectified-invoice ID,
            ' the same mapping Declarado uses below.
            f.Add(New IsNullFilterItem("IDFacturaRectificada", Not CBool(cboFrasRectificativas.Value)))
        End If

        ' pnlIVA is shown only on the tax-base tab, so the VAT code, type and tax-code conditions
        ' apply only there.
        If pnlIVA.Visible Then
            f.Add("IDTipoIVA", FilterOperator.Equal, AdvIDTipoIVA.Value, FilterType.String)
            f.Add("Tipo", FilterOperator.Equal, cboTipoIVA.Value, FilterType.Numeric)
            f.Add("TaxCode", FilterOperator.Equal, cboTaxCode.Value, FilterType.Numeric)
        End If

        ' declarado
        If Nz(cboDeclarado.Value, 2) = 0 Then
            f.Add(New IsNullFilterItem("NDeclaracionIVA", True))
        ElseIf Nz(cboDeclarado.Value, 2) = 1 Then
            f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
        End If

        If Nz(cboEnviarSII.Value, 2) <> 2 Then
            f.Add("EnviarSII", FilterOperator.Equal, cboEnviarSII.Value, FilterType.Boolean)
        End If

        ' Situacion is a text code, so a blank or whitespace-only value adds nothing.
        If Length(Trim(cboSituacion.Value)) > 0 Then
            f.Add(New FilterItem("Situacion", cboSituacion.Value))
        End If

        ' Both base-sign combos feed one OR group. Example: Mayor0 = 1 and Menor0 = 1 give base >
        ' 0 OR base < 0, which leaves out zero bases, while Mayor0 = 0 alone gives base = 0.
        Dim filtroBases As New Filter(FilterUnionOperator.Or)

        If Nz(cboBaseImpMayor0.Value, 2) <> 2 Then
            If cboBaseImpMayor0.Value = 0 Then
                filtroBases.Add("BaseImponibleA", FilterOperator.Equal, 0, FilterType.Numeric)
            ElseIf cboBaseImpMayor0.Value = 1 Then
                filtroBases.Add("BaseImponibleA", FilterOperator.GreaterThan, 0, FilterType.Numeric)
            End If
        End If

        If Nz(cboBaseImpMenor0.Value, 2) <> 2 Then
            If cboBaseImpMenor0.Value = 0 Then
                filtroBases.Add("BaseImponibleA", FilterOperator.Equal, 0, FilterType.Numeric)
            ElseIf cboBaseImpMenor0.Value = 1 Then
                filtroBases.Add("BaseImponibleA", FilterOperator.LessThan, 0, FilterType.Numeric)
            End If
        End If

        ' An empty OR group is not added, so no base condition applies when both combos are unset.
        If filtroBases.Count > 0 Then f.Add(filtroBases)
    End Sub

    ''' <summary>
    ''' Totals are recalculated from the grid after every query, for whichever tab is active.
    ''' </summary>
    Protected Overridable Sub CIIVAVenta_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) Handles MyBase.QueryExecuted
        CalcularTotales()
    End Sub

    ''' <summary>
    ''' Clearing the filter puts back the initial values that came in through Params.
    ''' </summary>
    Protected Overridable Sub CIIVAVenta_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.FilterCleared
        LoadValuesInit()
    End Sub

    ''' <summary>
    ''' Handles both grids: Estado 0 gets image 0 and the not-posted tooltip, and any other value
    ''' gets image 1, the posted tooltip and the bold style taken from GridIVA's format styles.
    ''' </summary>
    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridIVA.FormattingRow, GridBasesImponibles.FormattingRow
        Try
            If e.Row.Cells("Estado").Value = 0 Then
                e.Row.Cells("Estado").ImageIndex = 0
                e.Row.Cells("Estado").ToolTipText = "No contabilizado"
            Else
                e.Row.Cells("Estado").ImageIndex = 1
                e.Row.Cells("Estado").ToolTipText = "Contabilizado"
                e.Row.RowStyle = GridIVA.FormatStyles.Item("fmtNegrita")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' The Ivas button opens frmIvas modally, filtered on the current row's IDFactura, and disposes
    ''' it after it closes.
    ''' </summary>
    Protected Overridable Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridIVA.ColumnButtonClick

        Dim frmIvasCr As frmIvas
        If e.Column.Key = "Ivas" Then
            Dim criterioFiltro As IFilter
            frmIvasCr = New frmIvas
            criterioFiltro = New NumberFilterItem("IDFactura", FilterOperator.Equal, GridIVA.GetValue("IDFactura"))
            frmIvasCr.FilterCriteria = criterioFiltro
            frmIvasCr.ShowDialog()
            frmIvasCr.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shared, late-bound handler, so each sender must expose Value, NotInList and Focus; typed
    ''' text not in the list cancels validation and keeps focus on the combo.
    ''' </summary>
    Protected Overridable Sub cbo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboEjercicio.Validating, cboContador.Validating, cboAñoDeclaracionIVA.Validating, cboNDeclaracionIVA.Validating, cboTipoIVA.Validating, cboTaxCode.Validating
        If Length(sender.Value) > 0 AndAlso sender.NotInList Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the lists on entry so the number drop-down shows only numbers of the selected year;
    ''' a non-numeric year shows every number.
    ''' </summary>
    Protected Overridable Sub cboNDeclaracionIVA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboNDeclaracionIVA.Enter
        Try
            If IsNumeric(Me.cboAñoDeclaracionIVA.Value) Then
                ActualizarListasDecl(Me.cboAñoDeclaracionIVA.Value, -1)
            Else
                ActualizarListasDecl(-1, -1)
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Same in the other direction: the year drop-down shows only years holding the selected
    ''' declaration number.
    ''' </summary>
    Protected Overridable Sub cboAñoDeclaracionIVA_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboAñoDeclaracionIVA.Enter

        If IsNumeric(Me.cboNDeclaracionIVA.Value) Then
            ActualizarListasDecl(-1, Me.cboNDeclaracionIVA.Value)
        Else
            ActualizarListasDecl(-1, -1)
        End If

    End Sub

    ''' <summary>
    ''' Any open customer form is closed first so it reopens filtered on this row's customer; rows
    ''' without a customer do nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridVerCliente()
        If Length(GridIVA.GetValue("IDCliente")) > 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_CLIENTE) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_CLIENTE)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_CLIENTE, New FilterItem("IDCliente", GridIVA.GetValue("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' A null or 0 invoice ID does nothing; otherwise the invoice form is reopened on this row's
    ''' invoice.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFactura()
        If Nz(GridIVA.GetValue("IDFactura"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_VENTA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_VENTA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_VENTA, New FilterItem("IDFactura", GridIVA.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Opens the invoice form on IDFacturaRectificada, the invoice this row rectifies, and rows
    ''' without one do nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaRectificada()
        If Nz(GridIVA.GetValue("IDFacturaRectificada"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_VENTA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_VENTA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_VENTA, New FilterItem("IDFactura", GridIVA.GetValue("IDFacturaRectificada")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Tax-base grid version of the customer action, reading the current row of
    ''' GridBasesImponibles.
    ''' </summary>
    Protected Overridable Sub AccionGridVerClienteBI()
        If Length(GridBasesImponibles.GetValue("IDCliente")) > 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_CLIENTE) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_CLIENTE)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_CLIENTE, New FilterItem("IDCliente", GridBasesImponibles.GetValue("IDCliente")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Tax-base grid version of the invoice action.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaBI()
        If Nz(GridBasesImponibles.GetValue("IDFactura"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_VENTA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_VENTA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_VENTA, New FilterItem("IDFactura", GridBasesImponibles.GetValue("IDFactura")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Tax-base grid version of the rectified-invoice action.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaBIRectificada()
        If Nz(GridBasesImponibles.GetValue("IDFacturaRectificada"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_VENTA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_VENTA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_VENTA, New FilterItem("IDFactura", GridBasesImponibles.GetValue("IDFacturaRectificada")), Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Checked records are cleared because they belong to the grid being left. The tab then sets
    ''' which grid is the form's primary object and whether the VAT panel shows, and Print shows
    ''' only on the invoice tab because the reports read GridIVA.
    ''' </summary>
    Protected Overridable Sub TabIVA_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabIVA.SelectedTabChanged
        'lanzamos consulta despues de cambiar el filtro de grupo
        If CheckedRecordsCount > 0 Then UnCheckAllRecords()

        Select Case TabIVA.SelectedTab.Key
            Case TabPageIVAFactura.Key
                pnlIVA.Visible = False
                SetCIPrimaryObject(GridIVA, False)

                UiCommandManager1.Commands.Item("Print").Visible = Janus.Windows.UI.InheritableBoolean.True

            Case TabPageIVABasesImponibles.Key
                pnlIVA.Visible = True
                lblTipoIVA.Visible = True
                AdvIDTipoIVA.Visible = True
                SetCIPrimaryObject(GridBasesImponibles, False)

                UiCommandManager1.Commands.Item("Print").Visible = Janus.Windows.UI.InheritableBoolean.False

        End Select

        ' Re-querying only after Load stops a duplicate query while the form is still being set
        ' up.
        If mblnLoaded Then
            ExecuteQuery.InvokeOnClick()
        End If
    End Sub

End Class
