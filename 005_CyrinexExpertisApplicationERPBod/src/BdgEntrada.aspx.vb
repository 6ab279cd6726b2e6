' Drives the grape-intake entry form by wiring its toolbar and grid actions and loading winery
' parameters on open, then keeping the harvest (vendimia) panel, analysis lines and edit locks in
' step as records are navigated, added and saved. Load reads the parameters into form fields that
' the later RecordAdded, Navigated and BusinessCalling handlers depend on. BusinessCalling passes
' header values such as Neto, Vendimia, Declarado and Bruto to the business layer as context. The
' report handlers set export options and multiply the pallet ticket rows, and every grid action
' opens a related maintenance form filtered on the selected row's key. Option Compare Text makes
' all string comparisons here case-insensitive, including report aliases and control type names.
Option Compare Text

Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class BdgEntrada
    Inherits SimpleMnto

    Private Const cnABRIR_FACTURA As String = "Abrir Factura"
    Private Const cnVERMOVIMIENTOS As String = "Ver Movimientos"

    Private WithEvents sctCartillista As AdvancedSearch

    Private Const CN_CartMnto As String = "BdgCartillista"
    Private Const CN_ProvMnto As String = "MPROV"
    Private Const CN_ProvUvaMnto As String = "MPROVUVA"
    Private Const CN_FactMnto As String = "MFACC"

    Private Sub BdgEntrada_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not DesignMode Then

            ' Decimals and the billing grid are set up before any data loads, so the later steps
            ' work on grids that are already configured.
            ConfigurarDecimales()

            CheckGridFacturacion()

            ' LoadERPData must run before FwiEnvase.Value is assigned below, because it fills
            ' mintEnvase and the other parameter fields that this step and the record handlers
            ' read.
            LoadERPData()

            LoadToolbarActions()

            LoadGridActions()

            txtEstado.Text = String.Empty

            PrvtCV1.Enabled = False
            PrvtCV1.AddCartillistaVendimia = True

            FwiEnvase.DataSource = New EnumData("BdgEnvaseEntrada")
            FwiEnvase.Value = mintEnvase

            ' Shows or hides the cartillista controls as a block, following the
            ' cartillista-management parameter.
            TratarParametroCartillista()

            ' Runs last, so the status timer starts only after the form is fully built.
            ConfigCheckConnection()
        End If
    End Sub

    Private Sub LoadGridActions()
        jsgCartillista.Actions.Add("Abrir Cartillista", AddressOf AccionAbrirCartillista)
        jsgCartillista.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedorCartillista)
        jsgCartillista.Actions.Add("Abrir Proveedor Uva", AddressOf AccionAbrirProveedorUvaCartillista)

        GridFacturacion.Actions.Add("Abrir Proveedor", AddressOf AccionAbrirProveedorFacturacion)
        GridFacturacion.Actions.Add("Abrir Proveedor Uva", AddressOf AccionAbrirProveedorUvaFacturacion)
        GridFacturacion.Actions.Add(cnABRIR_FACTURA, AddressOf AccionAbrirFactura)

        jsgFincas.Actions.Add("Abrir Finca", AddressOf AccionAbrirFinca)
        jsgDepositos.Actions.Add("Abrir Depósito", AddressOf AccionAbrirDeposito)
        jsgDepositos.Actions.Add("Abrir Artículo", AddressOf AccionAbrirArticuloDeposito)
    End Sub

    ''' <summary>
    ''' Toolbar order: edit harvest and copy previous harvest, each followed by a separator, then
    ''' the traceability and movements entries.
    ''' </summary>
    Private Sub LoadToolbarActions()
        FormActions.Add(cnEDITARVENDIMIA, AddressOf AccionEditarVendimia, ExpertisApp.GetIcon("EDIT.ICO"))
        AddSeparator()
        FormActions.Add("Copiar Datos Vendimia Anterior", AddressOf AccionRecoverVendimia, ExpertisApp.GetIcon("copy.ico"))
        AddSeparator()
        FormActions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico"))
        FormActions.Add(cnVERMOVIMIENTOS, AddressOf AccionVerMovimientos)
    End Sub

    ''' <summary>
    '''   Carga la información del ERP y la almacena en campos locales al fomulario.
    ''' </summary>
    Private Sub LoadERPData()
        Dim objBdgParam As New BdgParametro

        mstrIDMercado = objBdgParam.Mercado
        mstrIDAnalisis = objBdgParam.AnalisisEntrada
        mintEnvase = objBdgParam.EnvasePredetEntrada
        mstrVariableGrado = objBdgParam.VariableGrado
        mblAvisoCupos = objBdgParam.ControlCuposEntradasUva
        mblComprobarDesglose = objBdgParam.ComprobarDesgloseEntradaUva
        ' mlngVendimia holds the latest harvest. RecordAdded uses it as the default for new
        ' records, and Navigated compares each record's harvest against it to decide whether to
        ' lock the record.
        mlngVendimia = ExpertisApp.ExecuteTask(Of Object, Integer)(AddressOf Business.Bodega.BdgVendimia.UltimaVendimia, New Object)

        ' The same TipoVariedad enum list fills both the cartillista grid and the billing grid, so
        ' the two grids show the same values.
        EnumData.PopulateValueList("BdgTipoVariedad", jsgCartillista.Columns("TipoVariedad"))
        EnumData.PopulateValueList("BdgTipoVariedad", GridFacturacion.Columns("TipoVariedad"))

        EnumData.PopulateValueList("enumTipoFacturacion", GridFacturacion.Columns("Tipo"))
    End Sub

    Private Sub TratarParametroCartillista()
        Dim blncartillas As Boolean = New BdgParametro().GestionCartillistas()

        PrvtCV1.Visible = blncartillas
        Me.lblFwiNCartilla.Visible = blncartillas
        Me.fwiNCartilla.Visible = blncartillas

    End Sub

    Private Sub ConfigCheckConnection()
        Dim objParam As BdgParametro = New BdgParametro
        ' When detection is on, image 0 marks the connection state as pending and the timer does
        ' the checking. When it is off, the tooltip and image 2 show that checking is inactive,
        ' and the timer stays stopped.
        If objParam.DetectarConexionEntUva Then
            mStrDirecIPCheckStatus = objParam.DireccionIPConexionEntUva
            Me.PicStatusConnection.Image = Me.ImgStatusConnection.Images(0)
            ' The parameter is in seconds and Interval is in milliseconds. A value of 3 gives 3000
            ' ms, and 5000 is the fallback that Nz supplies.
            Me.TimeCheck.Interval = Nz(objParam.SegundosComprobacionConexionEntUva * 1000, 5000)
            Me.TimeCheck.Enabled = True
        Else
            Me.ToolStatus.SetToolTip(Me.PicStatusConnection, "Comprobación de conexión no Activa.")
            Me.PicStatusConnection.Image = Me.ImgStatusConnection.Images(2)
            Me.TimeCheck.Enabled = False
        End If
    End Sub

    Private Sub BdgEntrada_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ' After a save, the harvest panel and the analysis filter are refreshed before the state
        ' is reset to ValidData. The breakdown check then runs on the refreshed data.
        RefreshVendimiaOnPk()

        SetAnalisisFilter()

        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ValidData

        ComprobarDesgloses()
    End Sub

    ''' -----------------------------------------------------------------
    ''' <summary>
    '''     Recupera los datos de la cartillista/vendimia
    ''' </summary>
    ''' <param name="sender">Origen de los datos</param>
    ''' <param name="e">Argumentos</param>
    ''' -----------------------------------------------------------------
    Protected Overridable Sub BdgEntrada_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' The harvest panel is locked and told whether to check quotas before any refresh, so the
        ' refresh runs under these settings.
        PrvtCV1.BloquearDatos = True
        PrvtCV1.ChequearCupos = mblAvisoCupos

        If Me.IsValidPrimaryRecordset Then

            ' The refresh runs only when both the cartillista and the harvest have text. CLng then
            ' converts the harvest, and a non-numeric value raises an error.
            If Len(fwiIDCartillista.Text) <> 0 AndAlso Len(FwiVendimia.Text) <> 0 Then
                PrvtCV1.Custom = False
                PrvtCV1.RefreshVendimia(fwiIDCartillista.Text & String.Empty, CLng(FwiVendimia.Text), False, False)

                Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.ValidData

                PrvtCV1.Enabled = True
                SetAnalisisFilter()
            End If

        End If

        ActiveExecuteActions()

        ' A record whose harvest differs from the latest one is locked. For example, a record on
        ' harvest 7 while mlngVendimia is 8 gives True, and EditarVendimia locks it.
        EditarVendimia(FwiVendimia.Text <> CStr(mlngVendimia))

        BloquearCampo()

        CheckGridFacturacion()

        ' These flags are cleared only after all navigation work is done, so the handlers above
        ' still see the values set during the move.
        mblnOnMovePrimary = False
        mblnNCartillaHasChanged = False

        RefreshEditLinesEnabled()
    End Sub

    ''' -----------------------------------------------------------------
    ''' <summary>
    '''     Coloca valores por defecto en el registro al añadirlo.
    ''' </summary>
    ''' <param name="sender">Origen de los datos</param>
    ''' <param name="e">Argumentos</param>
    ''' -----------------------------------------------------------------
    Private Sub BdgEntrada_RecordAdded(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordAdded
        'Coloco las líneas de analisis variable
        Dim drAV As DataRow
        Dim drLinea As DataRow
        Dim Columna As DataColumn
        ' The analysis-variable template is read once and cached in mdtAV. If no analysis is
        ' configured, mdtAV stays Nothing and the check repeats on every add.
        If mdtAV Is Nothing Then
            If Len(Me.mstrIDAnalisis) > 0 Then
                Dim oDE As New DataEngine
                mdtAV = oDE.Filter("frmBdgAnalisisVariable", New FilterItem("IDAnalisis", FilterOperator.Equal, mstrIDAnalisis, FilterType.String))

                ' The extra Valor column makes the copy loop below also fill Valor when the
                ' analysis grid table has a column of that name.
                Columna = New DataColumn("Valor", GetType(String))
                mdtAV.Columns.Add(Columna)
            End If
        End If

        If Not mdtAV Is Nothing Then
            For Each drAV In mdtAV.Rows
                ' Each template row becomes a new analysis line. Only the columns that also exist
                ' in the grid's table are copied, and the others are skipped.
                drLinea = CType(jsgAnalisis.DataSource, DataTable).NewRow
                CType(jsgAnalisis.DataSource, DataTable).Rows.Add(drLinea)

                For Each Columna In mdtAV.Columns
                    If CType(jsgAnalisis.DataSource, DataTable).Columns.Contains(Columna.ColumnName) Then
                        drLinea(Columna.ColumnName) = drAV(Columna)
                    End If
                Next
            Next
        End If

        Me.fwiIDAnalisis.Text = mstrIDAnalisis

        FwiEnvase.Value = mintEnvase
        FwiVendimia.Text = mlngVendimia

        ' Clearing the harvest panel keeps cartillista data from the previously shown record off
        ' the new one.
        Me.PrvtCV1.ClearVendimia()
    End Sub

    ''' <summary>
    ''' Coloca valores por defecto en el contexto de negocio
    ''' </summary>
    ''' <param name="sender">Formulario llamante al guardado</param>
    ''' <param name="e">Argumentos</param>
    ''' <remarks>
    ''' Aunque el contexto de Neto suele colocarse en BusinessCalling automáticamente
    ''' Lo repetimos debido a que en el momento en que se llama al neto no se lanza el evento LostFocus
    ''' de la pestaña de variedades donde se asigna el valor al campo Neto
    ''' </remarks>
    Private Sub BdgEntrada_BusinessCalling(ByVal sender As Object, ByVal e As BusinessCallingEventArgs) Handles Me.BusinessCalling
        Dim objContext As BusinessData
        Select Case e.EntityName
            ' Varieties, estates and billing all receive Neto, and billing also receives the
            ' harvest. The cartillista grid gets the declared amount and the harvest, and the
            ' header entity gets Bruto.
            Case jsgVariedades.EntityName, jsgFincas.EntityName, GridFacturacion.EntityName
                objContext = New BusinessData
                objContext.Item("Neto") = FwiNeto.Text
                If e.EntityName = GridFacturacion.EntityName Then
                    objContext.Item("Vendimia") = FwiVendimia.Text
                End If
                e.Data.Context = objContext

            Case jsgCartillista.EntityName
                objContext = New BusinessData
                objContext.Item("Declarado") = fwiDeclarado.Text
                objContext.Item("Vendimia") = FwiVendimia.Text
                e.Data.Context = objContext

            Case Me.EntityName
                objContext = New BusinessData
                objContext.Item("Bruto") = Me.FwiBruto.Value
                e.Data.Context = objContext

        End Select
    End Sub

#Region "ReportData"

    Private Sub BdgEntrada_SetReportExportOptions(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportExportOptionsEventArgs) Handles Me.SetReportExportOptions
        ' These three aliases are exported to an application object rather than through the
        ' default destination. Because of Option Compare Text, the alias matches regardless of
        ' letter case.
        If e.Alias = "ALBENTUVA" Or e.Alias = "BDG018" OrElse e.Alias = "BDGTICKAN" Then
            e.Options.ExportType = Cyrinex.Expertis.Engine.UI.ReportExportDestinationType.ApplicationObject
        End If

        If e.Alias = "BDGTKTCART" Then
            ' The cartillista ticket always prints two copies.
            e.Options.PrintSettings.Copies = 2
        End If
    End Sub

    Private Sub BdgEntrada_SetReportDataSource(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        ' The pallet ticket yields one row per pallet, numbered as "n/total". With 3 pallets, the
        ' first row becomes "1/3", and rows "2/3" and "3/3" are appended from a copy of it.
        If e.Alias = "BDGTKTPALET" Then

            Dim dtTickets As DataTable
            Dim oDa As New DataEngine
            dtTickets = oDa.Filter("vRptBdgTicketEntradaUvaPalet", New NumberFilterItem("IDEntrada", Me.CurrentRow("IDEntrada")))

            If Not dtTickets Is Nothing AndAlso dtTickets.Rows.Count > 0 Then
                ' With one pallet or fewer, or when the query returns no rows, the table passes
                ' through unchanged. Only the first row is numbered and duplicated.
                If ntbNumeroPalets.Value > 1 Then
                    Dim indice As Integer = 1
                    dtTickets.Rows(0)("Palet") = indice & "/" & ntbNumeroPalets.Value
                    ' The template row is taken from a copy of the table, so relabelling it does
                    ' not change row 0. Each Add stores a snapshot of its ItemArray.
                    Dim nuevaFila As DataRow = dtTickets.Copy.Rows(0)
                    For indice = 2 To CInt(ntbNumeroPalets.Value)
                        nuevaFila("Palet") = indice & "/" & ntbNumeroPalets.Value
                        dtTickets.Rows.Add(nuevaFila.ItemArray)
                    Next
                End If
            End If

            e.DataSource = dtTickets
        End If
    End Sub

#End Region

#Region "ActionProcedures"

    ''' <summary>
    ''' Each grid action opens its form only when the selected row has a key value. AccionAbrirMnto
    ''' then closes any open instance, so the new filter applies.
    ''' </summary>
    Private Sub AccionAbrirCartillista()
        Dim objMenu As Cyrinex.Expertis.Engine.UI.Grid = Me.jsgCartillista
        If Cyrinex.Expertis.Engine.Global.Length(objMenu.GetValue("IDCartillista")) > 0 Then
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDCartillista", objMenu.GetValue("IDCartillista")))
            Me.AccionAbrirMnto(CN_CartMnto, objFilter)
        End If
        objMenu = Nothing
    End Sub

    Private Sub AccionAbrirProveedorCartillista()
        Dim objMenu As Cyrinex.Expertis.Engine.UI.Grid = Me.jsgCartillista
        If Cyrinex.Expertis.Engine.Global.Length(objMenu.GetValue("IDProveedor")) > 0 Then
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDProveedor", objMenu.GetValue("IDProveedor")))
            Me.AccionAbrirMnto(CN_ProvMnto, objFilter)
        End If
        objMenu = Nothing
    End Sub

    Private Sub AccionAbrirProveedorUvaCartillista()
        Dim objMenu As Cyrinex.Expertis.Engine.UI.Grid = Me.jsgCartillista
        If Cyrinex.Expertis.Engine.Global.Length(objMenu.GetValue("IDProveedor")) > 0 Then
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDProveedor", objMenu.GetValue("IDProveedor")))
            Me.AccionAbrirMnto(CN_ProvUvaMnto, objFilter)
        End If

        objMenu = Nothing
    End Sub

    Private Sub AccionAbrirProveedorFacturacion()
        Dim objMenu As Cyrinex.Expertis.Engine.UI.Grid = Me.GridFacturacion
        If Cyrinex.Expertis.Engine.Global.Length(objMenu.GetValue("IDProveedor")) > 0 Then
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDProveedor", objMenu.GetValue("IDProveedor")))
            Me.AccionAbrirMnto(CN_ProvMnto, objFilter)
        End If

        objMenu = Nothing
    End Sub

    Private Sub AccionAbrirProveedorUvaFacturacion()
        Dim objMenu As Cyrinex.Expertis.Engine.UI.Grid = Me.GridFacturacion
        If Cyrinex.Expertis.Engine.Global.Length(objMenu.GetValue("IDProveedor")) > 0 Then
            Dim objFilter As New Filter
            objFilter.Add(New StringFilterItem("IDProveedor", objMenu.GetValue("IDProveedor")))
            Me.AccionAbrirMnto(CN_ProvUvaMnto, objFilter)
        End If

        objMenu = Nothing
    End Sub

    ''' <summary>
    ''' Estates are keyed by GUID, so this action uses a GuidFilterItem and its own close-and-reopen
    ''' rather than AccionAbrirMnto.
    ''' </summary>
    Private Sub AccionAbrirFinca()
        If Cyrinex.Expertis.Engine.Global.Length(jsgFincas.GetValue("IDFinca")) > 0 Then
            If ExpertisApp.IsFormOpen("MntoFinca") Then
                ExpertisApp.CloseForm("MntoFinca")
            End If
            ExpertisApp.OpenForm("MntoFinca", New GuidFilterItem("IDFinca", jsgFincas.GetValue("IDFinca")))

        End If
    End Sub

    Private Sub AccionAbrirDeposito()
        If Cyrinex.Expertis.Engine.Global.Length(jsgDepositos.GetValue("IDDeposito")) > 0 Then
            If ExpertisApp.IsFormOpen("MNTODEPT") Then
                ExpertisApp.CloseForm("MNTODEPT")
            End If
            ExpertisApp.OpenForm("MNTODEPT", New FilterItem("IDDeposito", FilterOperator.Equal, jsgDepositos.GetValue("IDDeposito")))

        End If
    End Sub

    Private Sub AccionAbrirArticuloDeposito()
        If Cyrinex.Expertis.Engine.Global.Length(jsgDepositos.GetValue("IDArticulo")) > 0 Then
            If ExpertisApp.IsFormOpen("MARTICULO") Then
                ExpertisApp.CloseForm("MARTICULO")
            End If
            ExpertisApp.OpenForm("MARTICULO", New FilterItem("IDArticulo", FilterOperator.Equal, jsgDepositos.GetValue("IDArticulo")))

        End If
    End Sub

    ''' <summary>
    ''' The billing grid holds invoice lines. The line is looked up by its primary key to get the
    ''' parent IDFactura, and the invoice form opens only if that lookup returns a row.
    ''' </summary>
    Private Sub AccionAbrirFactura()
        If Cyrinex.Expertis.Engine.Global.Length(GridFacturacion.GetValue("IDLineaFactura")) > 0 Then
            Dim clsLineaFactura As New FacturaCompraLinea
            Dim dt As DataTable = clsLineaFactura.SelOnPrimaryKey(GridFacturacion.GetValue("IDLineaFactura"))
            If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then
                Dim f As New Filter
                f.Add(New NumberFilterItem("IDFactura", dt.Rows(0)("IDFactura")))
                Me.AccionAbrirMnto(CN_FactMnto, f)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The form is closed first because reopening an already open form would not apply
    ''' optionFilter. A Nothing filter opens the form unfiltered.
    ''' </summary>
    Private Sub AccionAbrirMnto(ByVal FormCaption As String, Optional ByVal optionFilter As Filter = Nothing)
        If ExpertisApp.IsFormOpen(FormCaption) Then
            ExpertisApp.CloseForm(FormCaption)
        End If
        ExpertisApp.OpenForm(FormCaption, optionFilter)
    End Sub

    ''' <summary>
    ''' The toolbar action always unlocks the current record, even when it belongs to an earlier
    ''' harvest.
    ''' </summary>
    Private Sub AccionEditarVendimia()
        EditarVendimia(False)
    End Sub

    ''' <summary>
    ''' blnEnabled means "lock": True blocks the main panel, makes the tab grids read-only and
    ''' disables PrvtCV1, while False reverses all three. A record being added is always left
    ''' editable.
    ''' </summary>
    Private Sub EditarVendimia(ByVal blnEnabled As Boolean)
        If RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Adding Then
            blnEnabled = False
        End If

        CommonMembers.BloquearInformacion(MainPanel, blnEnabled, FwiVendimia, FwiNEntrada, FwiNeto, ntxtPeso)

        ' Only grids that sit directly on a tab page of tspEntrada are found, by comparing type
        ' names as text. Grids nested deeper are not changed.
        For Each oControl As Control In Me.tspEntrada.Controls
            If oControl.GetType.FullName = "Janus.Windows.UI.Tab.UITabPage" Then
                For Each oControl2 As Control In oControl.Controls
                    If oControl2.GetType.FullName = "Cyrinex.Expertis.Engine.UI.Grid" Then
                        ' The flag locks the grids as it locks the panel and PrvtCV1 below.
                        If Not blnEnabled Then
                            CType(oControl2, Cyrinex.Expertis.Engine.UI.Grid).AllowEdit = Janus.Windows.GridEX.InheritableBoolean.True
                        Else
                            CType(oControl2, Cyrinex.Expertis.Engine.UI.Grid).AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False
                        End If
                    End If
                Next
            End If
        Next

        PrvtCV1.Enabled = Not blnEnabled
    End Sub

#End Region

End Class
