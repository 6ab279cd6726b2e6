' Backs the finca maintenance form: it creates and opens a parent project and a campaign project
' for the finca, shows their money totals, and keeps related grids and a project tree in step with
' the current record. New projects are copied from a template through the two picker forms and
' FrmCopiaObra, then run as a CopiarObra task. Budgeted, sales-budget, real and invoiced totals
' for both projects live in the mdblTotal* fields. RefreshTotales seeds those fields from each
' search control's selected row, and the recursive walkers then add every descendant project.
' Navigation, record updates and validation of the two search controls recompute these values and
' the project type labels. The tree is drawn only while its tab is selected.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Exceptions
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Microsoft.VisualBasic.PowerPacks.Vs
Imports System.Drawing.Drawing2D
Imports System.Drawing
Imports System.Data.SqlClient
Imports System.Data
Imports Cyrinex.Expertis.Engine.DataAccess
Imports Cyrinex.Expertis.Engine.DE
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports System.Collections
Partial Public Class BdgFinca
    Inherits SimpleMnto

#Region " Eventos del Formulario "

#Region " Form "

    ''' <summary>
    ''' Skips all wiring in design mode. The campaign combos (C suffix) are bound to the same enums
    ''' as the parent-project combos.
    ''' </summary>
    Private Sub BdgFinca_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        If DesignMode Then Return

        ' When a parent finca is picked, its DescFinca is shown in lblcFwIExplotacion.
        FwIDFincaPadre.ASSelectedFields.Add("DescFinca", lblcFwIExplotacion)

        LoadGridActions()

        ' Both Crear actions copy a template project. Both Abrir actions open the project held in
        ' advIDObra1 or advIDObraCampaña.
        FormActions.Add("Crear Obra", New Engine.UI.ActionProcedure(AddressOf CrearObraPadre))
        FormActions.Add("Crear Obra Finca", New Engine.UI.ActionProcedure(AddressOf CrearObraCampaña))
        FormActions.Add("Abrir Obra", New Engine.UI.ActionProcedure(AddressOf AbrirObraPadre))
        FormActions.Add("Abrir Obra Finca", New Engine.UI.ActionProcedure(AddressOf AbrirObraCampaña))

        cmbEstado.DataSource = New EnumData("enumocEstado")
        cmbEstadoFactura.DataSource = New EnumData("enumocEstadoFactura")
        cmbEstadoC.DataSource = New EnumData("enumocEstado")
        cmbEstadoFacturaC.DataSource = New EnumData("enumocEstadoFactura")

    End Sub

    ''' <summary>
    ''' Runs only while advIDObra1 is empty. The user picks a template in frmObraPatron, then
    ''' chooses copy settings in FrmCopiaObra. CopiarObra runs as a task, and the new ID goes into
    ''' advIDObra1. If a project is already set, the message names the finca's CFinca and IDObra
    ''' instead.
    ''' </summary>
    Private Sub CrearObraPadre()
        If Engine.Global.Length(advIDObra1.Value) = 0 Then
            Dim frmObra As frmObraPatron = New frmObraPatron()
            frmObra.ShowDialog()

            ' blnCancel set on the template form means the user backed out, so nothing is copied.
            If Not frmObra.blnCancel Then

                Dim frm As New CommonClasses.FrmCopiaObra

                If frm.ShowDialog() = DialogResult.OK Then
                    Dim data As New Business.Obra.dataCopiaObra(frmObra.mIDObra)
                    data.ConfiguracionCopia = frm.ConfiguracionCopia

                    ' An empty counter from the copy form falls back to the finca row's
                    ' IDContador. Appending String.Empty turns a DBNull there into "".
                    If Engine.Global.Length(data.ConfiguracionCopia.IDContador) = 0 Then
                        'Pasamos el contador de Proyecto de la obra de Origen porque el de la finca se debe "abrir"
                        data.ConfiguracionCopia.IDContador = CurrentRow("IDContador") & String.Empty
                    End If

                    ' Set after the copy form's settings are taken, so subprojects are never
                    ' copied, whatever the user chose.
                    data.ConfiguracionCopia.CopiarSubTrabajos = False

                    Dim resCopiaObra As Business.Obra.ResultadoCopiaObra = ExpertisApp.ExecuteTask(Of Business.Obra.dataCopiaObra, Business.Obra.ResultadoCopiaObra)(AddressOf Business.Obra.ObraCabecera.CopiarObra, data)

                    ' An IDObra of -1 means no project was created. In that case nothing is
                    ' assigned and no message is shown.
                    If resCopiaObra.IDObra <> -1 Then
                        advIDObra1.Value = resCopiaObra.IDObra

                        ' Only the parent ID is passed, so the optional campaign ID defaults to 0
                        ' and the campaign totals are zeroed here even if a campaign project is
                        ' shown.
                        RefreshTotales(resCopiaObra.IDObra)

                        ExpertisApp.GenerateMessage("Obra | generada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, resCopiaObra.NObra)
                    End If
                End If
            End If

        Else
            ExpertisApp.GenerateMessage("La Finca | ya tiene asignada la Obra |", MessageBoxButtons.OK, MessageBoxIcon.Information, CurrentRow("CFinca"), CurrentRow("IDObra"))
        End If

    End Sub

    ''' <summary>
    ''' Requires a parent project first. If a campaign project already exists, the user must confirm
    ''' replacing it. A template is picked in frmSelObraPatron and copied with campaign settings,
    ''' and the new project is stored on the finca record through asignarObraCampaña. The Requery
    ''' click at the end runs on every path, including cancelled dialogs and the missing-parent
    ''' message.
    ''' </summary>
    Private Sub CrearObraCampaña()

        Dim blEjecutarProceso As Boolean = False
        If Engine.Global.Length(advIDObra1.Value) > 0 Then
            If Engine.Global.Length(advIDObraCampaña.Value) > 0 Then
                If ExpertisApp.GenerateMessage("La Finca | ya tiene asignada una Obra Campaña | . ¿Desea continuar el proceso?", MessageBoxButtons.OKCancel, MessageBoxIcon.Information, CurrentRow("CFinca"), advIDObraCampaña.Text) = DialogResult.OK Then
                    blEjecutarProceso = True
                Else
                    blEjecutarProceso = False
                End If
            Else
                blEjecutarProceso = True
            End If

            'Continuar
            If blEjecutarProceso Then
                Dim frmSelObra As frmSelObraPatron = New frmSelObraPatron()
                If frmSelObra.ShowDialog() = DialogResult.OK Then
                    Dim fCopia As New CommonClasses.FrmCopiaObra
                    ' The copy form shows its counter and measurement options and is told the new
                    ' project's class is Campaña.
                    fCopia.VerContador = True
                    fCopia.VerMediciones = True
                    fCopia.ClaseObra = enumClaseObra.Campaña

                    If fCopia.ShowDialog() = DialogResult.OK Then
                        Dim data As New Business.Obra.dataCopiaObra(frmSelObra.ObraPatron)
                        data.ConfiguracionCopia = fCopia.ConfiguracionCopia

                        If Engine.Global.Length(data.ConfiguracionCopia.IDContador) = 0 Then
                            'Pasamos el contador de Proyecto de la obra de Origen porque el de la finca se debe "abrir"
                            data.ConfiguracionCopia.IDContador = CurrentRow("IDContador") & String.Empty
                        End If

                        data.ConfiguracionCopia.CopiarSubTrabajos = False

                        Dim resCopiaObra As Business.Obra.ResultadoCopiaObra = ExpertisApp.ExecuteTask(Of Business.Obra.dataCopiaObra, Business.Obra.ResultadoCopiaObra)(AddressOf Business.Obra.ObraCabecera.CopiarObra, data)

                        If resCopiaObra.IDObra <> -1 Then
                            ' Unlike the parent case, the new ID is written straight to the stored
                            ' finca row rather than into the search control.
                            asignarObraCampaña(resCopiaObra.IDObra)

                            ' The parent ID is passed as 0, so the parent totals read zero until
                            ' the next navigation or validation recomputes them.
                            RefreshTotales(0, resCopiaObra.IDObra)

                            ExpertisApp.GenerateMessage("Obra | generada correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information, resCopiaObra.NObra)
                        End If
                    End If
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("Para poder asignar una Obra Campaña a esta Finca, primero debe asignarle una Obra Padre", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If

        Requery.InvokeOnClick()
    End Sub

    ''' <summary>
    ''' Nz maps a missing IDObra or IDObraCampaña to 0, which makes RefreshTotales zero that set of
    ''' totals. The type labels, the tree (if its tab is active) and permissions are then reloaded
    ''' for the new record.
    ''' </summary>
    Private Sub BdgFinca_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        RefreshTotales(Engine.Global.Nz(CurrentRow("IDObra"), 0), Engine.Global.Nz(CurrentRow("IDObraCampaña"), 0))

        CargarDatosObra()
        CargarDatosObraCampaña()

        'Para ver si hay que pintar el arbol o no
        CheckPintarArboles()

        CheckPermisos()

    End Sub

    ''' <summary>
    ''' Each of the two total sets is handled the same way. If its ID is non-zero and its search
    ''' control has a selected row, the sums start from that row's amounts and then add all
    ''' descendants; otherwise they are zero. The amounts come from the control's selected row, and
    ''' the ID only roots the child walk. Example: parent ImpPrevA 100, children 30 and 20, and a
    ''' grandchild 5 under the 20, give txtTotalObraPresup 155.
    ''' </summary>
    Private Sub RefreshTotales(Optional ByVal lngIDObra As Integer = 0, Optional ByVal lngIDObraCampaña As Integer = 0)

        ' Both conditions must hold. A non-zero ID with no selected row in advIDObra1 still yields
        ' zeros.
        If lngIDObra <> 0 And Not advIDObra1.SelectedRow() Is Nothing Then
            mdblTotalPrev = Engine.Global.Nz(advIDObra1.SelectedRow()("ImpPrevA"), 0)
            mdblTotalPrevVenta = Engine.Global.Nz(advIDObra1.SelectedRow()("ImpPrevVentaA"), 0)

            mdblTotalReal = Engine.Global.Nz(advIDObra1.SelectedRow()("ImpRealA"), 0)
            mdblTotalFact = Engine.Global.Nz(advIDObra1.SelectedRow()("ImpFactA"), 0)

            'Ahora se calculan los presupuestos acumulados de los padres
            CalcularPresupAcumObra(lngIDObra)
        Else
            mdblTotalPrev = 0
            mdblTotalPrevVenta = 0
            mdblTotalReal = 0
            mdblTotalFact = 0
        End If

        If lngIDObraCampaña <> 0 And Not advIDObraCampaña.SelectedRow() Is Nothing Then
            mdblTotalPrevC = Engine.Global.Nz(advIDObraCampaña.SelectedRow()("ImpPrevA"), 0)
            mdblTotalPrevVentaC = Engine.Global.Nz(advIDObraCampaña.SelectedRow()("ImpPrevVentaA"), 0)
            mdblTotalRealC = Engine.Global.Nz(advIDObraCampaña.SelectedRow()("ImpRealA"), 0)
            mdblTotalFactC = Engine.Global.Nz(advIDObraCampaña.SelectedRow()("ImpFactA"), 0)

            'Ahora se calculan los presupuestos acumulados de los padres
            CalcularPresupAcumObraCampaña(lngIDObraCampaña)
        Else
            mdblTotalPrevC = 0
            mdblTotalPrevVentaC = 0
            mdblTotalRealC = 0
            mdblTotalFactC = 0
        End If

        ' The Double fields are converted implicitly to text for the eight boxes.
        txtTotalObraPresup.Text = mdblTotalPrev
        txtTotalObraPresupVta.Text = mdblTotalPrevVenta
        txtTotalObraFacturado.Text = mdblTotalFact
        txtTotalObraReal.Text = mdblTotalReal

        txtTotalObraPresupC.Text = mdblTotalPrevC
        txtTotalObraPresupVtaC.Text = mdblTotalPrevVentaC
        txtTotalObraFacturadoC.Text = mdblTotalFactC
        txtTotalObraRealC.Text = mdblTotalRealC
    End Sub

    ''' <summary>
    ''' Depth-first walk over ObraCabecera rows whose IDObraPadre equals the given ID. Each child's
    ''' four amounts are added into the parent totals before its own children are visited. It issues
    ''' one query per project and stops only at projects with no children.
    ''' </summary>
    Private Sub CalcularPresupAcumObra(lngIDObra As Integer)
        'Se obtienen sus hijos y se calculan
        Dim tbObras As DataTable = New Business.Obra.ObraCabecera().Filter(New StringFilterItem("IDObraPadre", FilterOperator.Equal, lngIDObra), Nothing, Nothing)

        ' An empty table would add nothing anyway; the count check only skips the loop.
        If tbObras.Rows.Count > 0 Then
            For Each rwObra As DataRow In tbObras.Rows
                mdblTotalPrev += rwObra("ImpPrevA")
                mdblTotalPrevVenta += rwObra("ImpPrevVentaA")
                mdblTotalReal += rwObra("ImpRealA")
                mdblTotalFact += rwObra("ImpFactA")

                'Recursividad
                CalcularPresupAcumObra(rwObra("IDObra"))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same walk as CalcularPresupAcumObra, but adds into the campaign-project totals.
    ''' </summary>
    Private Sub CalcularPresupAcumObraCampaña(lngIDObra As Integer)
        ' Adds into the C-suffixed fields, which RefreshTotales has already seeded with the
        ' campaign project's own amounts.
        Dim tbObras As DataTable = New Business.Obra.ObraCabecera().Filter(New StringFilterItem("IDObraPadre", FilterOperator.Equal, lngIDObra), Nothing, Nothing)

        For Each rwObra As DataRow In tbObras.Rows
            mdblTotalPrevC += rwObra("ImpPrevA")
            mdblTotalPrevVentaC += rwObra("ImpPrevVentaA")
            mdblTotalRealC += rwObra("ImpRealA")
            mdblTotalFactC += rwObra("ImpFactA")

            CalcularPresupAcumObraCampaña(rwObra("IDObra"))
        Next
    End Sub

#End Region

#Region " Actions "

    Private Sub AbrirObraPadre()
        ' Opens a form filtered to the project currently in advIDObra1.
        ExpertisApp.OpenForm("GESTFINCAS", New StringFilterItem("IDObra", FilterOperator.Equal, advIDObra1.Value), Nothing, Nothing)
    End Sub

    Private Sub AbrirObraCampaña()
        ' Opens a form filtered to the project currently in advIDObraCampaña.
        ExpertisApp.OpenForm(cn_obras, New StringFilterItem("IDObra", FilterOperator.Equal, advIDObraCampaña.Value), Nothing, Nothing)
    End Sub

#End Region

#Region " Controls "

#Region " Advanced Search "

    ''' <summary>
    ''' Recomputes both sets, passing the campaign ID or 0. If advIDObra1 is empty, the totals on
    ''' screen are left unchanged.
    ''' </summary>
    Private Sub advIDObra1_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDObra1.Validated
        If Engine.Global.Length(advIDObra1.Value) > 0 Then
            Dim lngIDObraCampaña As Integer
            If Engine.Global.Length(advIDObraCampaña.Value) > 0 Then
                lngIDObraCampaña = CInt(advIDObraCampaña.Value)
            Else
                lngIDObraCampaña = 0
            End If

            RefreshTotales(CInt(advIDObra1.Value), lngIDObraCampaña)
        End If

    End Sub

    ''' <summary>
    ''' Mirrors the parent handler. The parent ID, or 0, is passed so both sets are recomputed
    ''' together.
    ''' </summary>
    Private Sub advIDObraCampaña_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles advIDObraCampaña.Validated
        If Engine.Global.Length(advIDObraCampaña.Value) > 0 Then
            Dim lngIDObra As Integer
            If Engine.Global.Length(advIDObra1.Value) > 0 Then
                lngIDObra = CInt(advIDObra1.Value)
            Else
                lngIDObra = 0
            End If

            RefreshTotales(lngIDObra, CInt(advIDObraCampaña.Value))
        End If
    End Sub

    Private Sub advIDObraCampaña_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles advIDObraCampaña.SetPredefinedFilter
        ' The filter is rebuilt on each search. With a parent chosen, only its direct children are
        ' offered; with none, the search is unfiltered.
        e.Filter.Clear()

        If Engine.Global.Length(advIDObra1.Value) > 0 Then
            'Ahora me tiene que filtrar las Obras Campaña según el Obra Padre que tenga elegido
            e.Filter.Add(New StringFilterItem("IDObraPadre", FilterOperator.Equal, advIDObra1.Value))
        End If

    End Sub

    Private Sub advIDObra1_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDObra1.SelectionChanged
        ' Clearing the campaign project keeps it consistent with the filter above, which lists
        ' only children of the chosen parent.
        advIDObraCampaña.Value = Nothing

        CargarDatosObra()
    End Sub

    Private Sub advIDObraCampaña_SelectionChanged(ByVal sender As Object, ByVal e As AdvSearchSelectionChangedEventArgs) Handles advIDObraCampaña.SelectionChanged
        CargarDatosObraCampaña()
    End Sub

#End Region

#Region " Grid FinProv "

    Private Function TotalPorcentaje() As Double
        ' Sum of the Porcentaje column over the grid's rows.
        Return jngFinProv.GetTotal(jngFinProv.Columns("Porcentaje"), Janus.Windows.GridEX.AggregateFunction.Sum)
    End Function

    Private Sub jngFinProv_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngFinProv.AddingRecord
        ' Example: rows already summing 70 plus a new row of 40 give 110, so the add is cancelled
        ' with a warning.
        If TotalPorcentaje() + jngFinProv.Value("Porcentaje") > 100 Then
            ExpertisApp.GenerateMessage("El porcentaje supera el 100%", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If
    End Sub

    Private Sub jngFinProv_UpdatingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngFinProv.UpdatingRecord
        ' Compares the grid's current Porcentaje sum against 100.
        Dim percent As Double = TotalPorcentaje()

        If percent > 100 Then
            ExpertisApp.GenerateMessage("El porcentaje supera el 100%", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            e.Cancel = True
        End If

    End Sub

    Private Sub jngFinProv_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngFinProv.RecordAdded, jngFinProv.RecordsDeleted, jngFinProv.RecordUpdated
        ' After any add, delete or update, the default for the next row is the remaining share.
        ' Example: rows summing 70 give a default of 30.
        jngFinProv.Columns("Porcentaje").DefaultValue = 100 - TotalPorcentaje()
    End Sub

    Private Sub jngFinProv_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngFinProv.SelectionChanged
        ' When the grid's Row is -1, the remaining-share default is recomputed as well.
        If jngFinProv.Row = -1 Then
            jngFinProv.Columns("Porcentaje").DefaultValue = 100 - TotalPorcentaje()
        End If
    End Sub

#End Region

#Region " Grid Foto "

    ''' <summary>
    ''' Clicks with Row -1, or outside a cell or record preview, are ignored. A click in the Foto
    ''' column opens frmFoto with the row's IDFoto, IDFinca and DescFoto.
    ''' </summary>
    Private Sub grdFoto_Click(sender As Object, e As EventArgs) Handles grdFoto.Click
        With CType(sender, Grid)
            If .Row = -1 Then Exit Sub

            Dim area As Janus.Windows.GridEX.GridArea = .HitTest()

            If area = Janus.Windows.GridEX.GridArea.Cell Or area = Janus.Windows.GridEX.GridArea.RecordPreview Then
                Dim col As Janus.Windows.GridEX.GridEXColumn = .ColumnFromPoint()

                If Not IsNothing(col) Then

                    Select Case col.Key
                        Case "Foto"
                            Dim idFoto As Guid = .Value("IDFoto")
                            Dim idFinca As Guid = .Value("IDFinca")

                            Dim frm As New frmFoto(idFoto, idFinca, .Value("DescFoto"))

                            frm.ShowDialog()
                    End Select
                End If
            End If

        End With
    End Sub

#End Region

#End Region

#End Region

#Region " Methods "

    ''' <summary>
    ''' Looks up the project type by the selected row's IdTipoOBra. The label is blanked when
    ''' nothing is selected or the type is not found.
    ''' </summary>
    Private Sub CargarDatosObra()
        If advIDObra1.SelectedRow() Is Nothing Then
            ulbDescTipoObra.Text = ""
            Exit Sub
        End If
        Dim dttObraTipo As DataTable = New Business.Obra.ObraTipo().SelOnPrimaryKey(advIDObra1.SelectedRow()("IdTipoOBra"))

        If Not dttObraTipo Is Nothing AndAlso dttObraTipo.Rows.Count > 0 Then
            ulbDescTipoObra.Text = dttObraTipo.Rows(0)("DescTipoObra")
        Else
            ulbDescTipoObra.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Same lookup for the campaign project, writing to ulbDescTipoObra1.
    ''' </summary>
    Private Sub CargarDatosObraCampaña()
        If advIDObraCampaña.SelectedRow() Is Nothing Then
            ulbDescTipoObra1.Text = ""
            Exit Sub
        End If
        Dim dttObraTipo As DataTable = New Business.Obra.ObraTipo().SelOnPrimaryKey(advIDObraCampaña.SelectedRow()("IdTipoOBra"))

        If Not dttObraTipo Is Nothing AndAlso dttObraTipo.Rows.Count > 0 Then
            ulbDescTipoObra1.Text = dttObraTipo.Rows(0)("DescTipoObra")
        Else
            ulbDescTipoObra1.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' After the record is saved, both project type labels are reloaded from the search controls.
    ''' </summary>
    Private Sub BdgFinca_RecordUpdated(sender As Object, e As EventArgs) Handles Me.RecordUpdated

        CargarDatosObra()
        CargarDatosObraCampaña()

    End Sub

    ''' <summary>
    ''' Reloads the current finca by IDFinca, sets IDObraCampaña and saves it through the business
    ''' object. Rows(0) requires the finca to exist in storage; an empty result throws. The Integer
    ''' ID passed in arrives here as a String.
    ''' </summary>
    Private Sub asignarObraCampaña(lngIDObraNew As String)

        Dim objBdgFinca As New Business.Bodega.BdgFinca
        Dim dtBdgFinca As DataTable
        'Buscamos la finca
        dtBdgFinca = objBdgFinca.Filter(New FilterItem("IDFinca", FilterOperator.Equal, CurrentRow("IDFinca").ToString), Nothing, Nothing)
        dtBdgFinca.Rows(0)("IDObraCampaña") = lngIDObraNew

        objBdgFinca.Update(dtBdgFinca)

    End Sub

    Private Sub LoadGridActions()
        ' Each grid's Abrir Finca action reads that grid's finca GUID and seeks this form to it
        ' through AbrirFinca.
        grdFincaSigpac.Actions.Add("Abrir Finca", New Engine.UI.ActionProcedure(AddressOf ExecuteAbrirFincaSigpac))
        grdFincaTrabajo.Actions.Add("Abrir Finca", New Engine.UI.ActionProcedure(AddressOf ExecuteAbrirFincaTrabajo))
    End Sub

    Private Sub ExecuteAbrirFincaSigpac()
        AbrirFinca(grdFincaSigpac.GetValue("IDFincaSigpac"))
    End Sub

    Private Sub ExecuteAbrirFincaTrabajo()
        AbrirFinca(grdFincaTrabajo.GetValue("IDFincaTrabajo"))
    End Sub

    Private Sub AbrirFinca(guidIDFinca As Guid)
        ' Seeks this same form to the finca with the given GUID, rather than opening a new form.
        Dim flt As New Filter()
        flt.Add(New GuidFilterItem("IDFinca", guidIDFinca))
        Me.GotoRecord(DataProviderActions.Seek, flt, Nothing)
    End Sub

#Region "Funciones para pintar las obras que posee la finca"

    Private Sub tspLineas_SelectedTabChanged(sender As Object, e As Janus.Windows.UI.Tab.TabEventArgs) Handles tspLineas.SelectedTabChanged

        ' Switching tabs redraws the tree only when the project-tree tab becomes active.
        CheckPintarArboles()
    End Sub
    Private Sub CheckPintarArboles()

        ' On any other tab the tree is left as it was.
        If tspLineas.SelectedTab.Name = tbpFincasSigpacTrabajo.Name Then
            PintarArbolObras(tvwEstructura)
        End If
    End Sub

    ''' <summary>
    ''' The tree is hidden while it is rebuilt, its nodes are cleared and htElementos is reset. It
    ''' is drawn from the current finca's fields, and appending String.Empty turns nulls into "".
    ''' Without an IDFinca it stays hidden and empty.
    ''' </summary>
    Private Sub PintarArbolObras(ByVal tvwTreeViewObj As TreeView)
        If Not tvwTreeViewObj.Enabled Then tvwTreeViewObj.Enabled = True
        tvwTreeViewObj.Visible = False
        tvwTreeViewObj.ImageList = ImageList1
        tvwTreeViewObj.Nodes.Clear()
        htElementos = New Hashtable

        If Engine.Global.Length(CurrentRow("IDFinca")) > 0 Then
            PintarNodoEstructuraObra(tvwTreeViewObj, CurrentRow("IDFinca"), CurrentRow("CFinca"), CurrentRow("DescFinca"), CurrentRow("IDVariedad") & String.Empty, CurrentRow("SuperficieViñedo") & String.Empty, CurrentRow("IDObra") & String.Empty, Nothing)
            tvwTreeViewObj.Visible = True
            tvwTreeViewObj.ExpandAll()
            tvwTreeViewObj.Refresh()
        End If
    End Sub

#End Region

#End Region

End Class
