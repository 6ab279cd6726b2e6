' A search form for purchase VAT records that shows its results in one of two grids: one row per
' invoice on the invoice tab, and one row per tax base on the tax-base tab. The Load handler runs
' setup in a fixed order: actions, enum and code lists, counters and declaration lists, currency
' data, form settings, incoming parameters and default filter values. It then runs the query if
' the parameters asked for it. QueryExecuting builds the selection through FiltroSinSeleccionado,
' and QueryExecuted totals the grid on the active tab. Printing marks the invoice ids shown in the
' grid under a process Guid kept in miGuid; DesmarcarRegistro releases that Guid on activation, on
' closing or when printing fails.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers
Imports Cyrinex.Expertis.Business.SII
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Compatibility", "CA1011")> _
<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Compatibility", "CA1012")> _
Partial Public Class CIIVACompra
    Inherits CIMntoBase

#Region "Declaraciones"

    ''' <summary>
    ''' Filled by LoadERPData from the first row of the currency-A data and passed to the reports as
    ''' the NDecimales and DescMoneda formulas; they stay 0 and Nothing if that data has no rows.
    ''' </summary>
    Protected mintDecimalesA As Integer
    Protected mstrDescMonedaA As String

    ''' <summary>
    ''' Process id returned by MarcarRegistro when a report is printed; it is Guid.Empty until the
    ''' first print, and both the report filter and the later release use it.
    ''' </summary>
    Protected miGuid As Guid
    ''' <summary>
    ''' These captions double as the keys under which the grid actions are registered; the tax-base
    ''' variants use the same text but are added to a different grid.
    ''' </summary>
    Protected cnACCION_ABRIR_FACTURA As String = "Ver Factura"
    Protected cnACCION_ABRIR_PROVEEDOR As String = "Ver Proveedor"
    Protected cnACCION_ABRIR_FACTURA_RECTIFICADA As String = "Ver Factura Rectificada"

    ' Bases Imponibles
    Protected cnACCION_ABRIR_FACTURA_BI As String = "Ver Factura"
    Protected cnACCION_ABRIR_FACTURA_BI_RECTIFICADA As String = "Ver Factura Rectificada"
    Protected cnACCION_ABRIR_FACTURA_BI_IMPORTACION As String = "Ver Factura Importación"
    Protected cnACCION_ABRIR_PROVEEDOR_BI As String = "Ver Proveedor"

    Protected cnRENUMERACION_IVA As String = "Renumeración IVA"


#End Region

#Region "Constructores"

    Public Sub New()
        MyBase.New()
        InitializeComponent()

    End Sub

#End Region

#Region "Acciones"

    ''' <summary>
    ''' Form aliases opened by the grid actions: one for the purchase-invoice form and one for the
    ''' supplier form.
    ''' </summary>
    Protected cnALIAS_MNTO_FACTURA_COMPRA As String = "MFACC"
    Protected cnALIAS_MNTO_PROVEEDOR As String = "MPROV"

    ''' <summary>
    ''' Called first in Load, so the renumbering action exists before any query runs.
    ''' </summary>
    Protected Overridable Sub LoadFormActions()
        Me.FormActions.Add(cnRENUMERACION_IVA, AddressOf AccionRenumerarIVA)
    End Sub

    ''' <summary>
    ''' On OK the checked rows are cleared before the query is run again, so no check marks are left
    ''' on rows of the refreshed result; the dialog is disposed whatever the result.
    ''' </summary>
    Protected Overridable Sub AccionRenumerarIVA()
        Dim frm As New frmRenumNIVA()

        If frm.ShowDialog() = DialogResult.OK Then
            If Me.CheckedRecordsCount > 0 Then
                Me.UnCheckAllRecords()
            End If
            Me.ExecuteQuery.InvokeOnClick()
        End If
        frm.Dispose()
    End Sub


    ''' <summary>
    ''' Each grid gets its own set of handlers, because every handler reads the current row of one
    ''' specific grid.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        Me.GridIVA.Actions.Add(cnACCION_ABRIR_PROVEEDOR, AddressOf AccionGridVerProveedor)
        Me.GridIVA.Actions.Add(cnACCION_ABRIR_FACTURA, AddressOf AccionGridVerFactura)
        Me.GridIVA.Actions.Add(cnACCION_ABRIR_FACTURA_RECTIFICADA, AddressOf AccionGridVerFacturaRectificada)
        ' Bases Imponibles
        Me.GridBasesImponibles.Actions.Add(cnACCION_ABRIR_PROVEEDOR_BI, AddressOf AccionGridVerProveedorBI)
        Me.GridBasesImponibles.Actions.Add(cnACCION_ABRIR_FACTURA_BI, AddressOf AccionGridVerFacturaBI)
        Me.GridBasesImponibles.Actions.Add(cnACCION_ABRIR_FACTURA_BI_RECTIFICADA, AddressOf AccionGridVerFacturaBIRectificada)
        Me.GridBasesImponibles.Actions.Add(cnACCION_ABRIR_FACTURA_BI_IMPORTACION, AddressOf AccionGridVerFacturaBIImportacion)
    End Sub


    ''' <summary>
    ''' An empty supplier id does nothing; otherwise any open supplier form is closed and the form
    ''' is reopened filtered on this row's IDProveedor.
    ''' </summary>
    Protected Overridable Sub AccionGridVerProveedor()
        If Length(Me.GridIVA.GetValue("IDProveedor")) > 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_PROVEEDOR) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_PROVEEDOR)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_PROVEEDOR, New FilterItem("IDProveedor", Me.GridIVA.GetValue("IDProveedor")))
        End If
    End Sub

    ''' <summary>
    ''' Nz maps a null id to 0, so a row with no invoice id, or with id 0, opens nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFactura()
        If Nz(Me.GridIVA.GetValue("IDFactura"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_COMPRA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_COMPRA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_COMPRA, New FilterItem("IDFactura", Me.GridIVA.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' The rectified invoice is itself a purchase invoice, so its id is passed under the IDFactura
    ''' filter key of the same form, not under IDFacturaRectificada.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaRectificada()
        If Nz(Me.GridIVA.GetValue("IDFacturaRectificada"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_COMPRA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_COMPRA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_COMPRA, New FilterItem("IDFactura", Me.GridIVA.GetValue("IDFacturaRectificada")))
        End If
    End Sub

    ''' <summary>
    ''' Same as AccionGridVerProveedor, but it reads the current row of the tax-base grid.
    ''' </summary>
    Protected Overridable Sub AccionGridVerProveedorBI()
        If Length(Me.GridBasesImponibles.GetValue("IDProveedor")) > 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_PROVEEDOR) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_PROVEEDOR)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_PROVEEDOR, New FilterItem("IDProveedor", Me.GridBasesImponibles.GetValue("IDProveedor")))
        End If
    End Sub

    ''' <summary>
    ''' Same rule as AccionGridVerFactura: a null or zero IDFactura on the tax-base row opens
    ''' nothing.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaBI()
        If Nz(Me.GridBasesImponibles.GetValue("IDFactura"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_COMPRA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_COMPRA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_COMPRA, New FilterItem("IDFactura", Me.GridBasesImponibles.GetValue("IDFactura")))
        End If
    End Sub

    ''' <summary>
    ''' The rectified invoice id of the tax-base row is opened in the purchase-invoice form through
    ''' its IDFactura key.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaBIRectificada()
        If Nz(Me.GridBasesImponibles.GetValue("IDFacturaRectificada"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_COMPRA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_COMPRA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_COMPRA, New FilterItem("IDFactura", Me.GridBasesImponibles.GetValue("IDFacturaRectificada")))
        End If
    End Sub

    ''' <summary>
    ''' The import invoice is also opened in the purchase-invoice form; its id goes in as IDFactura.
    ''' </summary>
    Protected Overridable Sub AccionGridVerFacturaBIImportacion()
        If Nz(Me.GridBasesImponibles.GetValue("IDFacturaImportacion"), 0) <> 0 Then
            If ExpertisApp.IsFormOpen(cnALIAS_MNTO_FACTURA_COMPRA) Then
                ExpertisApp.CloseForm(cnALIAS_MNTO_FACTURA_COMPRA)
            End If
            ExpertisApp.OpenForm(cnALIAS_MNTO_FACTURA_COMPRA, New FilterItem("IDFactura", Me.GridBasesImponibles.GetValue("IDFacturaImportacion")))
        End If
    End Sub

#End Region

#Region "Métodos de la Entidad"

    ''' <summary>
    ''' Binds every filter combo to its enum data and fills the grid columns' value lists, so the
    ''' grids show enum text instead of stored codes.
    ''' </summary>
    Protected Overridable Sub LoadEnums()

        Me.cboContabilizado.DataSource = EnumData.EnumView("enumBoolean")
        Me.cboDeclarado.DataSource = EnumData.EnumView("enumBoolean")
        Me.cboCEE.DataSource = New EnumData("enumBoolean")
        Me.cboExtranjero.DataSource = New EnumData("enumBoolean")
        Me.cboFrasRectificativas.DataSource = New EnumData("enumBoolean")
        Me.cboFrasImportacion.DataSource = New EnumData("enumBoolean")
        Me.cboEnviarSII.DataSource = New EnumData("enumBoolean")
        Me.cboSituacion.DataSource = New EnumData("enumSIISituacion")
        Me.cboBaseImpMayor0.DataSource = New EnumData("enumBoolean")
        Me.cboBaseImpMenor0.DataSource = New EnumData("enumBoolean")
        Me.cboTipoIVA.DataSource = New EnumData("enumTipoIVA")
        Me.cboTaxCode.DataSource = New EnumData("enumTaxCode")

        EnumData.PopulateValueList("enumSIISituacion", Me.GridIVA.Columns("Situacion"))
        EnumData.PopulateValueList("enumTipoIVA", Me.GridBasesImponibles.Columns("Tipo"))
        EnumData.PopulateValueList("enumSIISituacion", Me.GridBasesImponibles.Columns("Situacion"))
        EnumData.PopulateValueList("enumTipoIVA", Me.GridBasesImponibles.Columns("Tipo"))
        EnumData.PopulateValueList("enumTaxCode", Me.GridBasesImponibles.Columns("TaxCode"))

    End Sub

    ''' <summary>
    ''' Reads all SII code lines once with an empty filter, then splits them by the list id that
    ''' SIIGeneral.GetIDLista returns for each list kind. If the read returns Nothing, both
    ''' dropdowns in both grids are left unbound.
    ''' </summary>
    Protected Overridable Sub LoadListasCodigos()
        Dim dt As DataTable = (New SIIListaCodigosLinea).Filter(New Filter())
        If dt Is Nothing Then
            Exit Sub
        End If

        Dim idTiposClaveRE As String
        idTiposClaveRE = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String) _
            (AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.ClaveRegimenEspecial)
        ' Option Compare Text makes this IDLista comparison case-insensitive. A list with no
        ' rows leaves its dropdown empty.
        Dim qryClaveRE As IEnumerable(Of DataRow) = From reg As DataRow In dt.AsEnumerable() _
                Where Not reg.IsNull("IDLista") AndAlso reg.Item("IDLista") = idTiposClaveRE _
                Select reg
        ' CopyToDataTable throws when the sequence has no rows, so Clone is used instead to give a
        ' table with the same columns and no rows; both grids then share that one table.
        Dim dtClaveRE As DataTable = If(qryClaveRE.Any(), qryClaveRE.CopyToDataTable, dt.Clone())
        Me.GridIVA.Columns("IDClaveRegimenEspecial").DropDown.SetDataBinding(dtClaveRE, Nothing)
        Me.GridBasesImponibles.Columns("IDClaveRegimenEspecial").DropDown.SetDataBinding(dtClaveRE, Nothing)

        Dim idTiposClaveTF As String
        idTiposClaveTF = ExpertisApp.ExecuteTask(Of enumSIIListaCodigos, String) _
            (AddressOf SIIGeneral.GetIDLista, enumSIIListaCodigos.ClaveTipoFactura)
        Dim qryClaveTF As IEnumerable(Of DataRow) = From reg As DataRow In dt.AsEnumerable() _
                Where Not reg.IsNull("IDLista") AndAlso reg.Item("IDLista") = idTiposClaveTF _
                Select reg
        ' Same split as above for the invoice-type keys; both grids' IDClaveTipoFactura dropdowns
        ' share dtClaveTF.
        Dim dtClaveTF As DataTable = If(qryClaveTF.Any(), qryClaveTF.CopyToDataTable, dt.Clone())
        Me.GridIVA.Columns("IDClaveTipoFactura").DropDown.SetDataBinding(dtClaveTF, Nothing)
        Me.GridBasesImponibles.Columns("IDClaveTipoFactura").DropDown.SetDataBinding(dtClaveTF, Nothing)

    End Sub

    ''' <summary>
    ''' Counters are restricted to those whose Entidad equals the type name of
    ''' FacturaCompraCabecera. Any error is shown in a message box and the Load sequence carries on.
    ''' </summary>
    Protected Overridable Sub CargarListas()

        Try

            Dim dtContadores As DataTable

            dtContadores = (New EntidadContador).Filter(New StringFilterItem("Entidad", GetType(FacturaCompraCabecera).Name))
            Me.cboContador.DataSource = dtContadores

            'Declaraciones
            ActualizarListasDecl()


        Catch ex As Exception

            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Both parameters default to -1 when no year or number has been chosen.
    ''' IvaCompraGeneral.ListasDeclaracion returns the year table and the declaration table through
    ''' its arguments. A table that comes back as Nothing leaves its combo as it was.
    ''' </summary>
    Protected Overridable Sub ActualizarListasDecl(Optional ByVal añoDeclaracion As Integer = -1, _
                                        Optional ByVal nDeclaracion As Integer = -1)

        'Declaraciones
        Dim dtMaestro, dtDecl As DataTable
        IvaCompraGeneral.ListasDeclaracion(añoDeclaracion, dtMaestro, nDeclaracion, dtDecl)

        If Not IsNothing(dtDecl) Then
            ' Sorting on the DefaultView orders the dropdown without reordering the table; the
            ' "Número" and "Año" columns must exist in the returned tables.
            dtDecl.DefaultView.Sort = "Número"
            Me.cboNDeclaracionIVA.DataSource = dtDecl.DefaultView
            Me.cboNDeclaracionIVA.DropDownList.RetrieveStructure()
        End If

        If Not IsNothing(dtMaestro) Then
            dtMaestro.DefaultView.Sort = "Año"
            Me.cboAñoDeclaracionIVA.DataSource = dtMaestro.DefaultView
            Me.cboAñoDeclaracionIVA.DropDownList.RetrieveStructure()
        End If

        ' Reapplied on every refresh of the declaration lists, so the first five columns of the
        ' invoice grid stay frozen.
        Me.GridIVA.FrozenColumns = 5

    End Sub

    Protected Overridable Sub LoadERPData()

        'obtenemos los decimales de Importe de la moneda A.
        Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Moneda.ObtenerMonedaA, Nothing)
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
            ' Only the first row is read; these values format amounts in the printed reports.
            mintDecimalesA = CInt(dt.Rows(0).Item("NDecimalesImp"))
            mstrDescMonedaA = CStr(dt.Rows(0).Item("DescMoneda"))
        End If

    End Sub

    ''' <summary>
    ''' Adds a "Listado IVA Compra" entry under the existing Print command and wires it to
    ''' ImprimirInforme. When accounting is off, the Contabilizado filter is relabelled and the
    ''' fiscal-year filter is hidden.
    ''' </summary>
    Protected Overridable Sub SettingForm()
        Dim cmdPrintItem As Janus.Windows.UI.CommandBars.UICommand
        Dim cmdInfPrint As Janus.Windows.UI.CommandBars.UICommand

        cmdPrintItem = UiCommandManager1.Commands("Print")
        cmdInfPrint = New Janus.Windows.UI.CommandBars.UICommand("Informe", "Listado IVA Compra")
        cmdPrintItem.Commands.Add(cmdInfPrint)

        ' Asignación del código asociado al botón que acabamos de añadir.
        AddHandler cmdInfPrint.Click, New Janus.Windows.UI.CommandBars.CommandEventHandler(AddressOf Me.ImprimirInforme)

        If Not (New Parametro).Contabilidad Then
            lblContabilizado.Text = ExpertisApp.Traslate("Validado")
            Me.cboEjercicio.Visible = False
            Me.lblEjercicio.Visible = False
        End If
    End Sub


#End Region

#Region "Parametros de Entrada"

    ''' <summary>
    ''' Values taken from the incoming parameters. Each stays null unless LoadParams finds a usable
    ''' value, and LoadValuesInit copies only the ones that have values.
    ''' </summary>
    Protected mFechaDesdeInit, mFechaHastaInit As Date?
    Protected mNDeclaracionIVAInit, mAñoDeclaracionIVAInit As Integer?
    Protected mCEE, mExtranjero, mDeclarado As enumBoolean?
    ''' <summary>
    ''' mblnLoaded is set at the end of Load, so tab changes before then do not run the query;
    ''' mblnExecute makes Load run the query once when any parameter was supplied.
    ''' </summary>
    Protected mblnLoaded As Boolean
    Protected mblnExecute As Boolean

    'Esta sub se llama cuando hay parámetros de entrada, y carga el contenido en variables internas
    Protected Overridable Sub LoadParams()

        ' Parameters are read only when Params is a Hashtable; any other type leaves every field
        ' null and mblnExecute False.
        If Not Me.Params Is Nothing AndAlso TypeOf (Me.Params) Is Hashtable Then
            Dim ht As Hashtable = CType(Me.Params, Hashtable)

            ' Each key has its own "absent" value: Date.MinValue for the dates, -1 for the three
            ' Boolean-like keys and 0 for the declaration year and number. For example, CEE = -1
            ' or a NDeclaracionIVA of 0 is skipped and does not trigger the query.
            If ht.ContainsKey("FechaDesde") AndAlso _
                Nz(ht("FechaDesde"), Date.MinValue) <> Date.MinValue Then
                mFechaDesdeInit = CDate(ht("FechaDesde"))
                mblnExecute = True
            End If
            If ht.ContainsKey("FechaHasta") AndAlso _
                Nz(ht("FechaHasta"), Date.MinValue) <> Date.MinValue Then
                mFechaHastaInit = CDate(ht("FechaHasta"))
                mblnExecute = True
            End If
            If ht.ContainsKey("CEE") AndAlso _
                Nz(ht("CEE"), -1) <> -1 Then
                mCEE = ht("CEE")
                mblnExecute = True
            End If
            If ht.ContainsKey("Extranjero") AndAlso _
                Nz(ht("Extranjero"), -1) <> -1 Then
                mExtranjero = ht("Extranjero")
                mblnExecute = True
            End If
            If ht.ContainsKey("Declarado") AndAlso _
                Nz(ht("Declarado"), -1) <> -1 Then
                mDeclarado = ht("Declarado")
                mblnExecute = True
            End If
            If ht.ContainsKey("NDeclaracionIVA") AndAlso _
                Nz(ht("NDeclaracionIVA"), 0) <> 0 Then
                mNDeclaracionIVAInit = ht("NDeclaracionIVA")
                mblnExecute = True
            End If
            If ht.ContainsKey("AñoDeclaracionIVA") AndAlso _
                Nz(ht("AñoDeclaracionIVA"), 0) <> 0 Then
                mAñoDeclaracionIVAInit = ht("AñoDeclaracionIVA")
                mblnExecute = True
            End If

        End If

    End Sub

    Protected Overridable Sub LoadValuesInit()
        Me.advFactDesde.Value = DBNull.Value
        Me.advFactHasta.Value = DBNull.Value
        Me.advIdProveedor.Value = DBNull.Value
        Me.clbFechaDesde.Value = DBNull.Value
        Me.clbFechaHasta.Value = DBNull.Value
        Me.cboNDeclaracionIVA.Value = DBNull.Value
        Me.cboAñoDeclaracionIVA.Value = DBNull.Value
        Me.cboEjercicio.Value = DBNull.Value
        Me.cboContador.Value = DBNull.Value
        Me.AdvIDTipoIVA.Value = DBNull.Value
        Me.cboTipoIVA.Value = DBNull.Value
        Me.cboTaxCode.Value = DBNull.Value

        Me.cboContabilizado.Value = enumBoolean.Cierto
        Me.cboDeclarado.Value = enumBoolean.Falso
        Me.cboCEE.Value = enumBoolean.Todos
        Me.cboExtranjero.Value = enumBoolean.Todos
        Me.cboFrasRectificativas.Value = enumBoolean.Todos
        Me.cboFrasImportacion.Value = enumBoolean.Todos
        Me.cboEnviarSII.Value = enumBoolean.Todos
        Me.cboBaseImpMayor0.Value = enumBoolean.Todos
        Me.cboBaseImpMenor0.Value = enumBoolean.Todos

        If mFechaDesdeInit.HasValue Then Me.clbFechaDesde.Value = mFechaDesdeInit
        If mFechaHastaInit.HasValue Then Me.clbFechaHasta.Value = mFechaHastaInit
        If mNDeclaracionIVAInit.HasValue Then Me.cboNDeclaracionIVA.Value = mNDeclaracionIVAInit
        If mAñoDeclaracionIVAInit.HasValue Then Me.cboAñoDeclaracionIVA.Value = mAñoDeclaracionIVAInit
        If mDeclarado.HasValue Then Me.cboDeclarado.Value = mDeclarado
        If mCEE.HasValue Then Me.cboCEE.Value = mCEE
        If mExtranjero.HasValue Then Me.cboExtranjero.Value = mExtranjero

    End Sub

    ''' <summary>
    ''' Lista builds report IVACTI and Libros builds IVACL. Both branches mark every IDFactura shown
    ''' in GridIVA under a new process Guid and filter the report on it. They then add the form's
    ''' current filter, and a NoPagadas subreport with its own filter for unpaid cash-basis
    ''' invoices.
    ''' </summary>
    Protected Overridable Sub ImprimirInforme _
    (ByVal sender As Object, ByVal e As Janus.Windows.UI.CommandBars.CommandEventArgs)

        Dim frm As frmInforme
        Dim drx As System.Windows.Forms.DialogResult
        Dim fGrid, fBase As Filter
        Dim f2 As CIMntoFilter
        Dim rpt As Cyrinex.Expertis.Engine.UI.Report
        Dim htParams As Hashtable
        Dim i As Integer
        Dim row As DataRow

        Try
            frm = New frmInforme
            frm.Lineas = False
            frm.Intracom = False
            frm.FormOrigen = frmInforme.FormularioOrigen.IVACompra

            drx = frm.ShowDialog()

            If drx = System.Windows.Forms.DialogResult.OK Then

                fGrid = New Filter
                If frm.TipoInfIVA = frmInforme.TipoInformeIVA.Lista Then

                    'lista de Facturas que salen en el Grid
                    htParams = New Hashtable
                    i = 0
                    ' Keys are numbered in row order, so three grid rows give IDEnlace0, IDEnlace1
                    ' and IDEnlace2.
                    For Each row In CType(Me.GridIVA.DataSource, DataTable).Rows
                        htParams("IDEnlace" & i) = row("IDFactura")
                        i += 1
                    Next
                    miGuid = MarcarRegistro(htParams)
                    fGrid.Add(New GuidFilterItem("IDProcess", miGuid))

                    rpt = New Cyrinex.Expertis.Engine.UI.Report("IVACTI")
                    rpt.Formulas("NDecimales").Text = CStr(mintDecimalesA)
                    rpt.Formulas("DescMoneda").Text = mstrDescMonedaA

                    rpt.Formulas("Resumen").Text = frm.Resumen * (-1)
                    If Length(Me.clbFechaDesde.Value) > 0 Then
                        rpt.Formulas("FechaDesde").Text = clbFechaDesde.Value
                    End If
                    If Length(Me.clbFechaHasta.Value) > 0 Then
                        rpt.Formulas("FechaHasta").Text = clbFechaHasta.Value
                    End If
                    ' The title is shown in upper case whatever the case of the caption chosen in
                    ' the dialog.
                    rpt.Formulas("Titulo").Text = UCase(frm.CaptionInforme)
                    rpt.Formulas("Resumen").Text = frm.Resumen
                    rpt.Subreports("NoPagadas").Formulas("Resumen").Text = frm.Resumen

                ElseIf frm.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then

                    If Not IsNothing(Me.GridIVA.DataSource) Then

                        '       lista de Facturas que salen en el Grid
                        htParams = New Hashtable
                        i = 0
                        For Each row In CType(Me.GridIVA.DataSource, DataTable).Rows
                            htParams("IDEnlace" & i) = row("IDFactura")
                            i += 1
                        Next
                        miGuid = MarcarRegistro(htParams)
                        fGrid.Add(New GuidFilterItem("IDProcess", miGuid))

                        rpt = New Cyrinex.Expertis.Engine.UI.Report("IVACL")
                        rpt.Formulas("NDecimales").Text = CStr(mintDecimalesA)
                        rpt.Formulas("DescMoneda").Text = mstrDescMonedaA

                        If Length(Me.clbFechaDesde.Value) > 0 Then
                            rpt.Formulas("FechaDesde").Text = clbFechaDesde.Value
                        End If
                        If Length(Me.clbFechaHasta.Value) > 0 Then
                            rpt.Formulas("FechaHasta").Text = clbFechaHasta.Value
                        End If
                        rpt.Formulas("Titulo").Text = UCase(frm.CaptionInforme)
                        rpt.Formulas("TipoInforme").Text = frm.TipoInforme

                    End If
                End If

                ' blnIVACaja is False here, so the main report also gets the declaration year,
                ' number and Declarado filters.
                f2 = New CIMntoFilter
                Me.FiltroSinSeleccionado(f2, False, False)
                fGrid.Add(f2.InnerFilter)

                'Filtro del Informe de Facturas No Pagadas
                Dim fPagada As New Filter(FilterUnionOperator.Or)
                fPagada.Add(New BooleanFilterItem("IVACaja", False))
                fPagada.Add(New BooleanFilterItem("NoPagada", False))
                fGrid.Add(fPagada)

                If frm.TipoInfIVA = frmInforme.TipoInformeIVA.Libros Then
                    fGrid.Add("IdProcess", FilterOperator.Equal, miGuid, FilterType.Guid)
                End If

                ' An empty VAT type from the dialog means no restriction on IdTipoIVA.
                If frm.TipoIVA <> String.Empty Then
                    fGrid.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, frm.TipoIVA))
                End If

                'Facturas No Pagadas a Mostrar
                fBase = New Filter

                ' If either the declaration year or the number is missing, the subreport takes
                ' every unpaid cash-basis invoice that matches the other filters. If both are set,
                ' it also requires a null AñoDeclaracionIVA, with AñoDeclaracion equal to the
                ' chosen year and MesDeclaracion equal to the chosen declaration number.
                If Length(Me.cboAñoDeclaracionIVA.Value) = 0 OrElse _
                    Length(Me.cboNDeclaracionIVA.Value) = 0 Then

                    Dim f3 As New CIMntoFilter
                    Me.FiltroSinSeleccionado(f3, True, False)
                    fBase.Add(f3.InnerFilter)
                    fBase.Add(New BooleanFilterItem("IVACaja", True))
                    fBase.Add(New BooleanFilterItem("NoPagada", True))
                    If frm.TipoIVA <> String.Empty Then
                        fBase.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, frm.TipoIVA))
                    End If

                Else

                    Dim f3 As New CIMntoFilter
                    Me.FiltroSinSeleccionado(f3, True, False)
                    fBase.Add(f3.InnerFilter)
                    fBase.Add(New BooleanFilterItem("IVACaja", True))
                    fBase.Add(New BooleanFilterItem("NoPagada", True))
                    fBase.Add(New IsNullFilterItem("AñoDeclaracionIVA", True))
                    fBase.Add(New NumberFilterItem("AñoDeclaracion", Me.cboAñoDeclaracionIVA.Value))
                    fBase.Add(New NumberFilterItem("MesDeclaracion", Me.cboNDeclaracionIVA.Value))
                    If frm.TipoIVA <> String.Empty Then
                        fBase.Add(New StringFilterItem("IdTipoIVA", FilterOperator.Equal, frm.TipoIVA))
                    End If

                End If

                ' The subreport and main filters are added to the report's filters only after
                ' every branch above has built them.
                rpt.Subreports("NoPagadas").Filter.Add(fBase)

                rpt.Filter.Add(fGrid)
                ExpertisApp.OpenReport(rpt)

            End If

            ' frmInforme is disposed in the Finally block, on every path.

        Catch ex As Exception
            'Acciones para liberar el guid si se produce un error.
            DesmarcarRegistro(miGuid)
            ' The marks under miGuid have just been released; if the failure came before
            ' MarcarRegistro, miGuid still holds the previous print's id or Guid.Empty.
            MessageBox.Show(ex.Message)
        Finally
            ' frm is checked before disposal because the exception may come from the dialog's
            ' constructor.
            If Not frm Is Nothing Then frm.Dispose()
        End Try

    End Sub

    ''' <summary>
    ''' Does nothing while no report has been printed. miGuid is not reset, so every later call
    ''' passes the same id again.
    ''' </summary>
    Protected Overridable Sub DesmarcarRegistros()
        If Not miGuid.Equals(Guid.Empty) Then
            DesmarcarRegistro(miGuid)
        End If
    End Sub

#End Region

#Region "Eventos del Formulario"

#Region " Eventos Formulario "

    ''' <summary>
    ''' Runs whenever the form becomes active again, for example after the report window, so the
    ''' records marked for printing are released.
    ''' </summary>
    Protected Overridable Sub CIIVACompra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Activated
        DesmarcarRegistros()
    End Sub

    Protected Overridable Sub CIIVACompra_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles MyBase.Closing
        DesmarcarRegistros()
    End Sub

    ''' <summary>
    ''' The order matters: the combos must be bound before LoadValuesInit sets their values, and
    ''' LoadParams must fill the fields that LoadValuesInit reads. mblnLoaded is set before the
    ''' optional query, so the tab-change handler can requery from then on.
    ''' </summary>
    Protected Overridable Sub CIIVACompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        If Not Me.DesignMode Then
            Me.LoadFormActions()
            Me.LoadGridActions()
            Me.LoadEnums()
            Me.LoadListasCodigos()
            Me.CargarListas()
            Me.LoadERPData()
            Me.SettingForm()
            Me.LoadParams()
            Me.LoadValuesInit()
            mblnLoaded = True
            If mblnExecute Then Me.ExecuteQuery.InvokeOnClick()
        End If

    End Sub
#End Region

#Region " Eventos QUERY "

    'Personalizamos la selección de registros en el Query
    Protected Overridable Sub CIIVACompra_QueryExecuting(ByVal sender As Object, ByRef e As QueryExecutingEventArgs) _
    Handles MyBase.QueryExecuting

        Try

            ' Both dates must be present for the check. For example, a Desde later than the Hasta
            ' shows the error and cancels the query.
            If Not Me.clbFechaDesde.IsNullDate And Not Me.clbFechaHasta.IsNullDate AndAlso _
                Me.clbFechaDesde.Value > Me.clbFechaHasta.Value Then

                ExpertisApp.GenerateMessage("La Fecha Hasta no puede ser más pequeña que la Fecha Desde.", _
                System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                e.Cancel = True
                Exit Sub
            End If

            ' Uses the default blnIVACaja = False, so the on-screen query always includes the
            ' declaration filters.
            Me.FiltroSinSeleccionado(e.Filter)

        Catch ex As Exception

            e.Cancel = True
            MessageBox.Show(ex.Message)

        End Try


    End Sub

    Protected Overridable Sub FiltroSinSeleccionado _
    (ByVal f As CIMntoFilter, _
     Optional ByVal blnIVACaja As Boolean = False, _
     Optional ByVal blnInforme As Boolean = False)

        f.Add("NFactura", FilterOperator.GreaterThanOrEqual, Me.advFactDesde.Text, FilterType.String)
        f.Add("NFactura", FilterOperator.LessThanOrEqual, Me.advFactHasta.Text, FilterType.String)
        f.Add("IDProveedor", FilterOperator.Equal, Me.advIdProveedor.Text, FilterType.String)
        If Not blnIVACaja Then 'Filtros sólo aplicables para el Libro de IVA
            f.Add("AñoDeclaracionIVA", FilterOperator.Equal, Me.cboAñoDeclaracionIVA.Value, FilterType.Numeric)
            f.Add("NDeclaracionIVA", FilterOperator.Equal, Me.cboNDeclaracionIVA.Value, FilterType.Numeric)
        End If
        If Not Me.clbFechaDesde.IsNullDate Then
            f.Add("FechaFactura", FilterOperator.GreaterThanOrEqual, Me.clbFechaDesde.Value, FilterType.DateTime)
        End If
        If Not Me.clbFechaHasta.IsNullDate Then
            f.Add("FechaFactura", FilterOperator.LessThanOrEqual, Me.clbFechaHasta.Value, FilterType.DateTime)
        End If
        f.Add("IdEjercicio", FilterOperator.Equal, Me.cboEjercicio.Value, FilterType.String)
        f.Add("IdContador", FilterOperator.Equal, Me.cboContador.Value, FilterType.String)
        If Nz(Me.cboContabilizado.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            f.Add("Estado", FilterOperator.Equal, Me.cboContabilizado.Value, FilterType.Numeric)
        End If
        If Nz(Me.cboCEE.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            f.Add("CEE", FilterOperator.Equal, Me.cboCEE.Value, FilterType.Boolean)
        End If
        If Nz(Me.cboExtranjero.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            f.Add("Extranjero", FilterOperator.Equal, Me.cboExtranjero.Value, FilterType.Boolean)
        End If
        If Nz(Me.cboFrasRectificativas.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            ' The combo value converted to Boolean is negated before it is passed as the null
            ' test, so True and False ask for opposite null states of IDFacturaRectificada.
            f.Add(New IsNullFilterItem("IDFacturaRectificada", Not CType(Me.cboFrasRectificativas.Value, Boolean)))
        End If
        ' This combo is visible only on the tax-base tab, so the import-invoice filter never
        ' applies to the invoice grid's query.
        If Me.cboFrasImportacion.Visible AndAlso _
            Nz(Me.cboFrasImportacion.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            f.Add(New IsNullFilterItem("IDFacturaImportacion", Not CType(Me.cboFrasImportacion.Value, Boolean)))
        End If

        ' pnlIVA is shown only on the tax-base tab, so the VAT type, Tipo and TaxCode filters
        ' apply only to that grid's query.
        If Me.pnlIVA.Visible Then
            f.Add("IDTipoIVA", FilterOperator.Equal, Me.AdvIDTipoIVA.Value, FilterType.String)
            f.Add("Tipo", FilterOperator.Equal, Me.cboTipoIVA.Value, FilterType.Numeric)
            f.Add("TaxCode", FilterOperator.Equal, Me.cboTaxCode.Value, FilterType.Numeric)
        End If

        If Not blnIVACaja Then 'Filtros sólo aplicables para el Libro de IVA
            If cboDeclarado.Value = enumBoolean.Falso Then
                f.Add(New IsNullFilterItem("NDeclaracionIVA", True))
            ElseIf cboDeclarado.Value = enumBoolean.Cierto Then
                f.Add(New IsNullFilterItem("NDeclaracionIVA", False))
            End If
        End If

        'Filtro para Envio SII
        If Nz(Me.cboEnviarSII.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            f.Add("EnviarSII", FilterOperator.Equal, Me.cboEnviarSII.Value, FilterType.Boolean)
        End If


        'Filtro para Situación
        If Length(Trim(CStr(Me.cboSituacion.Value))) > 0 Then
            f.Add(New FilterItem("Situacion", Me.cboSituacion.Value))
        End If

        'Filtros por Base Imponible
        Dim f2 As New Filter(FilterUnionOperator.Or)

        If Nz(Me.cboBaseImpMayor0.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            If Me.cboBaseImpMayor0.Value = enumBoolean.Falso Then
                f2.Add("BaseImponibleA", FilterOperator.Equal, 0, FilterType.Numeric)
            ElseIf Me.cboBaseImpMayor0.Value = enumBoolean.Cierto Then
                f2.Add("BaseImponibleA", FilterOperator.GreaterThan, 0, FilterType.Numeric)
            End If
        End If
        If Nz(Me.cboBaseImpMenor0.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            If Me.cboBaseImpMenor0.Value = enumBoolean.Falso Then
                f2.Add("BaseImponibleA", FilterOperator.Equal, 0, FilterType.Numeric)
            ElseIf Me.cboBaseImpMenor0.Value = enumBoolean.Cierto Then
                f2.Add("BaseImponibleA", FilterOperator.LessThan, 0, FilterType.Numeric)
            End If
        End If

        If f2.Count > 0 Then f.Add(f2)

    End Sub

    ''' <summary>
    ''' Totals come from the grid of the active tab, because only that grid was filled by the query;
    ''' each box gets the sum of one column.
    ''' </summary>
    Protected Overridable Sub CIIVACompra_QueryExecuted(ByVal sender As Object, ByRef e As QueryExecutedEventArgs) _
    Handles MyBase.QueryExecuted

        Select Case TabIVA.SelectedTab.Key
            Case TabPageIVAFactura.Key
                Me.nbxTotalIVA.Value = Me.GridIVA.GetTotal(Me.GridIVA.Columns("ImpIvaA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.nbxTotalIVAISP.Value = Me.GridIVA.GetTotal(Me.GridIVA.Columns("ImpSinRepercutirA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.nbxTotalIVAIntrastat.Value = Me.GridIVA.GetTotal(Me.GridIVA.Columns("ImpIntrastatA"), Janus.Windows.GridEX.AggregateFunction.Sum)
            Case TabPageIVABasesImponibles.Key
                Me.nbxTotalIVA.Value = Me.GridBasesImponibles.GetTotal(Me.GridBasesImponibles.Columns("ImpIvaA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.nbxTotalIVAISP.Value = Me.GridBasesImponibles.GetTotal(Me.GridBasesImponibles.Columns("ImpSinRepercutirA"), Janus.Windows.GridEX.AggregateFunction.Sum)
                Me.nbxTotalIVAIntrastat.Value = Me.GridBasesImponibles.GetTotal(Me.GridBasesImponibles.Columns("ImpIntrastatA"), Janus.Windows.GridEX.AggregateFunction.Sum)
        End Select

    End Sub

    ''' <summary>
    ''' Clearing the filter restores the defaults and any parameter values instead of leaving every
    ''' control empty.
    ''' </summary>
    Protected Overridable Sub CIIVACompra_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.FilterCleared
        Me.LoadValuesInit()
    End Sub


#End Region

#Region " Eventos Grid "

    ''' <summary>
    ''' Option Compare Text makes the "Ivas" key comparison case-insensitive; the dialog is filtered
    ''' on the current row's IDFactura.
    ''' </summary>
    Protected Overridable Sub Grid_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) _
    Handles GridIVA.ColumnButtonClick
        If e.Column.Key = "Ivas" Then
            Dim frmShow As New frmIvas(True)
            frmShow.FilterCriteria = New NumberFilterItem("IDFactura", _
            FilterOperator.Equal, Me.GridIVA.GetValue("IDFactura"))
            frmShow.ShowDialog()
            frmShow.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Shared by both grids; sender supplies the FormatStyles of whichever grid raised the event.
    ''' Estado 0 gets image 0 and plain style, and any other value gets image 1 and bold.
    ''' </summary>
    Protected Overridable Sub Grid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) _
    Handles GridBasesImponibles.FormattingRow, GridIVA.FormattingRow
        Try

            If e.Row.Cells("Estado").Value = 0 Then
                e.Row.Cells("Estado").ImageIndex = 0
                e.Row.Cells("Estado").ToolTipText = "No contabilizado"
            Else
                e.Row.Cells("Estado").ImageIndex = 1
                e.Row.Cells("Estado").ToolTipText = "Contabilizado"
                e.Row.RowStyle = sender.FormatStyles("fmtNegrita")
            End If


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region " Eventos Controles "

    ''' <summary>
    ''' An empty value is allowed. Text not found in the list cancels validation, shows the message
    ''' and keeps the focus on that combo.
    ''' </summary>
    Protected Overridable Sub cbo_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles cboNDeclaracionIVA.Validating, cboAñoDeclaracionIVA.Validating, cboContador.Validating, _
            cboEjercicio.Validating, cboTipoIVA.Validating, cboTaxCode.Validating
        If Length(sender.Value) > 0 AndAlso sender.NotInList Then
            e.Cancel = True

            ExpertisApp.GenerateMessage("Sólo se permiten datos de la lista.", _
            MessageBoxButtons.OK, MessageBoxIcon.Information)
            sender.focus()
        End If
    End Sub

    ''' <summary>
    ''' Reloads the declaration lists restricted to the chosen year when one is set; the call may
    ''' also rebind the year combo.
    ''' </summary>
    Protected Overridable Sub fwiNDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboNDeclaracionIVA.Enter

        Try
            If IsNumeric(Me.cboAñoDeclaracionIVA.Value) Then
                Me.ActualizarListasDecl(añoDeclaracion:=Me.cboAñoDeclaracionIVA.Value)
            Else
                Me.ActualizarListasDecl()
            End If

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Protected Overridable Sub fwiAñoDecl_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboAñoDeclaracionIVA.Enter

        ' The reverse of the handler above: the lists are reloaded restricted to the chosen
        ' declaration number.
        If IsNumeric(Me.cboNDeclaracionIVA.Value) Then
            Me.ActualizarListasDecl(nDeclaracion:=Me.cboNDeclaracionIVA.Value)
        Else
            Me.ActualizarListasDecl()
        End If

    End Sub

#End Region

#End Region

#Region " Pasa a modificable Grid y Panel IVA "

    ''' <summary>
    ''' Clears the check marks, and shows or hides the tax-base filters so that
    ''' FiltroSinSeleccionado picks them up only on that tab. It also makes the selected grid the
    ''' primary object filled by the query. Print is hidden on the tax-base tab because the reports
    ''' read GridIVA. The query reruns only after Load has finished.
    ''' </summary>
    Private Sub TabIVA_SelectedTabChanged(ByVal sender As Object, ByVal e As Janus.Windows.UI.Tab.TabEventArgs) Handles TabIVA.SelectedTabChanged

        If Me.CheckedRecordsCount > 0 Then
            Me.UnCheckAllRecords()
        End If

        Select Case TabIVA.SelectedTab.Key
            Case TabPageIVAFactura.Key
                Me.pnlIVA.Visible = False
                Me.lblFrasImportacion.Visible = False
                Me.cboFrasImportacion.Visible = False
                Me.SetCIPrimaryObject(Me.GridIVA, False)
                UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.True
            Case TabPageIVABasesImponibles.Key
                Me.pnlIVA.Visible = True
                Me.lblFrasImportacion.Visible = True
                Me.cboFrasImportacion.Visible = True
                Me.SetCIPrimaryObject(Me.GridBasesImponibles, False)
                UiCommandManager1.Commands("Print").Visible = Janus.Windows.UI.InheritableBoolean.False
        End Select
        If mblnLoaded Then
            Me.ExecuteQuery.InvokeOnClick()
        End If
    End Sub

#End Region

End Class
