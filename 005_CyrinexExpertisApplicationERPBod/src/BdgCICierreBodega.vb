' Query form over warehouse closing records. On load it binds enum value lists to the filter
' combos, then registers the toolbar and grid-row actions. QueryExecuting turns each filter
' control into a condition on the grid query. Each cost action works on the checked grid rows: it
' passes them as a DataTable, together with values from a dialog, to a business-layer routine
' through ExpertisApp.ExecuteTask, then unchecks the rows. Deleting a closing and both
' initial-unit-cost actions re-run the query with Execute so the grid reflects the change.
Option Compare Text
Option Explicit On
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocios
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
''' <summary>
''' The filter controls, the Grid and the dialogs used below all come from the designer part of this
''' class; the handlers read their values directly and keep no state of their own between calls.
''' </summary>
Public Class BdgCICierreBodega

#Region "Declaraciones"

#End Region

#Region "GENERALES"

#End Region

#Region " CODIGO GENERADO POR EL DISEÑADOR DE WINDOWS FORMS "

    ''' <summary>
    ''' InitializeComponent must run here, before Load fires, because every handler below reads
    ''' designer controls such as Grid and the filter combos.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()
    End Sub

#End Region

#Region "Eventos de la Clase"

    ''' <summary>
    ''' Inicialización del formulario
    ''' </summary>
    Private Sub BdgCICierreBodega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Enums are loaded first so that cbxOcupacion already holds ConVino before any query runs,
        ' meaning the first search shows only rows with OcupacionUDArt above zero.
        LoasEnums()
        LoadToolbarActions()
        LoadGridActions()
    End Sub

    Private Sub LoasEnums()
        cbxTipoDeposito.DataSource = New EnumData(GetType(TipoDeposito))
        ' The same TipoDeposito enum feeds both the filter combo and the grid column's value list,
        ' so the numeric values stored in rows display with the same texts the user filters by.
        EnumData.PopulateValueList(GetType(TipoDeposito), Me.Grid.Columns("TipoDeposito"))
        cbxOcupacion.DataSource = New EnumData("enumConVino")
        cbxOcupacion.Value = EnumConVino.ConVino
        cbxActivo.DataSource = New EnumData("enumBoolean")
    End Sub

    'Eventos toolbar
    Private Sub LoadToolbarActions()
        ' Actions appear in the order they are added; the separators split them into three groups:
        ' closing deletion, elaboration cost and initial unit cost.
        Me.FormActions.Add("Borrar Cierre", AddressOf AccionBorrarCierre, ExpertisApp.GetIcon("disk_blue_error.ico"))
        Me.AddSeparator()
        'Eventos Coste Elaboracion
        Me.FormActions.Add("Lanzar Coste Elaboración", AddressOf CosteElaboracion, ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Elaboración", AddressOf BorrarCosteElaboracion, ExpertisApp.GetIcon("disk_blue_error.ico"))
        Me.AddSeparator()
        'Eventos Coste unitario inicial
        Me.FormActions.Add("Lanzar Coste Unitario Inicial", AddressOf CosteUnitarioInicial, ExpertisApp.GetIcon("disk_blue_ok.ico"))
        Me.FormActions.Add("Borrar Coste Unitario Inicial", AddressOf BorrarCosteUnitarioInicial, ExpertisApp.GetIcon("disk_blue_error.ico"))
    End Sub

    Private Sub LoadGridActions()
        'grid
        Me.Grid.Actions.Add("Abrir Operación", AddressOf AccionAbrirOperacion, ExpertisApp.GetIcon("data_replace.ico"))
        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad, ExpertisApp.GetIcon("xConsultaMovim.ico"))
        Me.Grid.AddSeparator()
        Me.Grid.Actions.Add("Ver Histórico de Coste Elaboración", AddressOf AccionAbrirHistoricoCosteElaboracion, ExpertisApp.GetIcon("data_replace.ico"))
        Me.Grid.Actions.Add("Ver Coste del Vino Detallado", AddressOf AccionAbrirDesglose, ExpertisApp.GetIcon("data_replace.ico"))
    End Sub

#Region "Eventos Toolbar"
    ''' <summary>
    ''' There are two chances to cancel: the date dialog, then a Yes/No confirmation that shows the
    ''' chosen date formatted dd/MM/yyyy in place of the "|" placeholder.
    ''' </summary>
    Private Sub AccionBorrarCierre()
        Dim frm As New frmFechaBorradoCierre
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Try
            If ExpertisApp.GenerateMessage("Se eliminará el Cierre para la fecha seleccionada (|). ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question, Format(frm.cbxFechaCierre.Value, "dd/MM/yyyy")) = Windows.Forms.DialogResult.Yes Then
                ' DeleteCierre receives only the date, so every closing record for that day is
                ' targeted, not just the checked grid rows.
                ExpertisApp.ExecuteTask(Of Date)(AddressOf BdgCierreBodegaCabecera.DeleteCierre, CDate(frm.cbxFechaCierre.Value))
                ' The cursor is reset before Execute re-runs the query, and again in Finally, so
                ' an exception from the task still leaves the normal cursor.
                Me.Cursor = Cursors.Default
                Execute()
                'Se diagnostica su fin
                ExpertisApp.GenerateMessage("Proceso finalizado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
            Finally
                Me.Cursor = Cursors.Default
            End Try
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Needs at least one checked row. ComprobarVolumen may stop the action when some checked tanks
    ''' are empty, and the dialog's Cancel property, not its DialogResult, decides whether to
    ''' proceed. The grid is unchecked but not re-queried afterwards.
    ''' </summary>
    Private Sub CosteElaboracion()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Grid.CheckedRecords 'obtenemos los depositos.
            If ComprobarVolumen(dt) Then
                Dim frm As New frmLanzarCosteVendimiaAgrup
                With frm
                    .ShowDialog()
                    If Not .Cancel Then
                        ' The parameter structure bundles the dialog's date, article, unit cost
                        ' and harvest (converted to String) with the checked rows, so the business
                        ' routine knows which tanks to charge.
                        Dim pars As New BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup(.Fecha, .IDArticulo, .CosteUnitario, CStr(.Vendimia), dt)
                        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StCrearCosteVendimiaVinoAgrup, Object)(AddressOf BdgVinoMaterial.CrearCosteVendimiaVinoAgrup, pars)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Grid.UnCheckAllRecords()
                    End If
                End With
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Unlike the launch action, this skips the empty-tank check and shows no message when nothing
    ''' is checked. Failures are caught and shown as an information box instead of propagating.
    ''' </summary>
    Private Sub BorrarCosteElaboracion()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Grid.CheckedRecords 'pasamos todos los depositos.
            Dim frm As New frmBorrarCosteVendimiaAgrup
            With frm
                If .ShowDialog = Windows.Forms.DialogResult.OK Then
                    Try
                        Dim pars As New BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup(CStr(.Vendimia), .IDArticulo, dt)
                        ' The single-type-argument ExecuteTask overload is used here because
                        ' BorrarCosteVendimiaVinoAgrup is invoked without a result being used.
                        ExpertisApp.ExecuteTask(Of BdgVinoMaterial.StBorrarCosteVendimiaVinoAgrup)(AddressOf BdgVinoMaterial.BorrarCosteVendimiaVinoAgrup, pars)
                        ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        Grid.UnCheckAllRecords()
                    Catch ex As Exception
                        ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End Try
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' The dialog signals cancellation through blnCancel. Its date and cost controls are converted
    ''' with CDate and CDbl, so an empty or non-numeric cost raises a conversion error here.
    ''' </summary>
    Private Sub CosteUnitarioInicial()
        If Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Grid.CheckedRecords
            Dim frm As New frmLanzarCosteUnitarioInicial
            With frm
                'llamamos al formulario.
                .ShowDialog()
                If Not .blnCancel Then
                    Dim pars As New BdgVino.StCrearCosteUnitarioInicial(CDate(.Fecha.Value), CDbl(.FwiCoste.Value), dt)
                    ExpertisApp.ExecuteTask(Of BdgVino.StCrearCosteUnitarioInicial, Object)(AddressOf BdgVino.CrearCosteUnitarioInicial, pars)
                    ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Grid.UnCheckAllRecords()
                    ' The query is re-run so the new initial costs show in the grid.
                    Me.Execute()
                End If
            End With
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' Needs no dialog: after an OK/Cancel confirmation the checked rows themselves are the whole
    ''' input to BorrarCosteUnitarioInicial.
    ''' </summary>
    Private Sub BorrarCosteUnitarioInicial()
        If Grid.CheckedRecordsCount > 0 Then
            If ExpertisApp.GenerateMessage("¿Desea borrar el Coste Unitario Inicial de los registros seleccionados?", MessageBoxButtons.OKCancel, MessageBoxIcon.Information) = Windows.Forms.DialogResult.OK Then
                Dim dt As DataTable = Grid.CheckedRecords
                ExpertisApp.ExecuteTask(Of DataTable, Object)(AddressOf BdgVino.BorrarCosteUnitarioInicial, dt)
                ExpertisApp.GenerateMessage("Operación realizada con éxito.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Grid.UnCheckAllRecords()
                Me.Execute()
            End If
        Else
            ExpertisApp.GenerateMessage("No hay registros seleccionados.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

#End Region

#Region "Eventos Acciones del Grid"

    ''' <summary>
    ''' Builds the parameter table for the traceability query from the current row's article and
    ''' lot, with Producto set to True.
    ''' </summary>
    Private Sub AccionAbrirTrazabilidad()
        Dim myParameters As New Hashtable
        myParameters.Add("IDArticulo", Me.Grid.GetValue("IDArticulo"))
        myParameters.Add("Lote", Me.Grid.GetValue("Lote"))
        myParameters.Add("Producto", True)
        ' IDVinos is added only when the row has a real wine id: not Nothing, not DBNull and not
        ' Guid.Empty. It is passed as a one-element Guid array.
        If Not (Me.Grid.GetValue("IDVino") Is Nothing) AndAlso Not IsDBNull(Me.Grid.GetValue("IDVino")) AndAlso Not Me.Grid.GetValue("IDVino").Equals(System.Guid.Empty) Then
            myParameters.Add("IDVinos", New Guid() {CType(Me.Grid.GetValue("IDVino"), Guid)})
        End If
        General.AbrirConsultaTrazabilidad(myParameters)
    End Sub

    ''' <summary>
    ''' Does nothing when the row has no operation number. Any open BDGOPERCN instance is closed
    ''' first, so the form is opened fresh, filtered on this row's NOperacion.
    ''' </summary>
    Private Sub AccionAbrirOperacion()
        If Length(Me.Grid.GetValue("NOperacion")) > 0 Then
            If ExpertisApp.IsFormOpen("BDGOPERCN") Then
                ExpertisApp.CloseForm("BDGOPERCN")
            End If
            ExpertisApp.OpenForm("BDGOPERCN", New StringFilterItem("NOperacion", Me.Grid.GetValue("NOperacion")))
        End If
    End Sub

    Private Sub AccionAbrirHistoricoCosteElaboracion()
        Dim frm As New frmCosteVendimiaHist
        ' A row without a wine id (DBNull) passes Guid.Empty to the history dialog instead of
        ' failing the cast.
        frm.IDVino = If(IsDBNull(Me.Grid.Value("IDVino")), Guid.Empty, CType(Me.Grid.Value("IDVino"), Guid))
        frm.ShowDialog()
    End Sub

    Private Sub AccionAbrirDesglose()
        ' DBNull.ToString returns an empty string, so rows without a wine id are skipped.
        ' Otherwise BDGCOSTE is reopened filtered on that IDVino.
        If Length(Me.Grid.GetValue("IDVino").ToString()) > 0 Then
            If ExpertisApp.IsFormOpen("BDGCOSTE") Then
                ExpertisApp.CloseForm("BDGCOSTE")
            End If
            ExpertisApp.OpenForm("BDGCOSTE", New GuidFilterItem("IDVino", FilterOperator.Equal, Me.Grid.GetValue("IDVino")))
        End If
    End Sub

#End Region

    ''' <summary>
    ''' After the base class clears the filters, the occupancy combo is put back to ConVino, so
    ''' clearing does not silently widen the search to empty tanks.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)
        Me.cbxOcupacion.Value = EnumConVino.ConVino
    End Sub

#End Region

#Region "Eventos del Entity"

    ''' <summary>
    ''' Each control adds one condition. The two IDDeposito conditions form an inclusive range, for
    ''' example from T01 to T05 keeps T01 and T05 as well.
    ''' </summary>
    Private Sub BdgCICierreBodega_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("FechaCierreBodega", FilterOperator.Equal, Me.cbxFechaCierreBodega.Value, FilterType.DateTime)
        e.Filter.Add("IDNave", FilterOperator.Equal, Me.cbxIDNave.Value, FilterType.String)
        e.Filter.Add("TipoDeposito", FilterOperator.Equal, Me.cbxTipoDeposito.Value, FilterType.Numeric)
        e.Filter.Add("NOperacion", FilterOperator.Equal, Me.advNOperacion.Text, FilterType.String)
        e.Filter.Add("IDDeposito", FilterOperator.GreaterThanOrEqual, Me.cbxIDDepositoDesde.Value, FilterType.String)
        e.Filter.Add("IDDeposito", FilterOperator.LessThanOrEqual, Me.cbxIDDepositoHasta.Value, FilterType.String)

        If cbxOcupacion.Value <> EnumConVino.Todos Then
            If cbxOcupacion.Value = EnumConVino.ConVino Then
                e.Filter.Add("OcupacionUDArt", FilterOperator.GreaterThan, 0, FilterType.Numeric)
            Else
                e.Filter.Add("OcupacionUDArt", FilterOperator.Equal, 0, FilterType.Numeric)
            End If
        End If
        e.Filter.Add("IDArticulo", FilterOperator.Equal, Me.AdvIDArticulo.Text, FilterType.String)
        e.Filter.Add("Lote", FilterOperator.Equal, Me.txtLote.Text, FilterType.String)
        e.Filter.Add("IDEstadoVino", FilterOperator.Equal, Me.advIDEstadoVino.Text, FilterType.String)
        e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advTipo.Text, FilterType.String)
        e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advFamilia.Text, FilterType.String)
        e.Filter.Add("IdSubFamilia", FilterOperator.Equal, Me.advSubfamilia.Text, FilterType.String)
        e.Filter.Add("IDEstado", FilterOperator.Equal, Me.cbxEstado.Value, FilterType.String)
        If Nz(Me.cbxActivo.Value, enumBoolean.Todos) <> enumBoolean.Todos Then
            e.Filter.Add("Activo", FilterOperator.Equal, Me.cbxActivo.Value, FilterType.Boolean)
        End If
        e.Filter.Add("IDAnada", FilterOperator.Equal, Me.advAnada.Text, FilterType.String)
        e.Filter.Add("IDColorVino", FilterOperator.Equal, Me.advColor.Text, FilterType.String)
        e.Filter.Add("IDMarcaComercial", FilterOperator.Equal, Me.advMarca.Text, FilterType.String)
        e.Filter.Add("IDCategoriaVino", FilterOperator.Equal, Me.advCategoria.Text, FilterType.String)
        e.Filter.Add("IDFormato", FilterOperator.Equal, Me.advFormato.Text, FilterType.String)
        e.Filter.Add("IDEmpresa", FilterOperator.Equal, Me.advEmpresa.Text, FilterType.String)
    End Sub

#End Region

#Region "Clases Privadas"
    ''' <summary>
    ''' Narrows the family lookup to the selected type, if one is typed in advTipo.
    ''' </summary>
    Private Sub AdvFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs)
        If Length(Me.advTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advTipo.Text)
        End If
    End Sub

    ''' <summary>
    ''' Narrows the subfamily lookup by type and by family, each only when its box is non-empty.
    ''' </summary>
    Private Sub AdvSubFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs)
        If Length(Me.advTipo.Text) > 0 Then
            e.Filter.Add("IdTipo", FilterOperator.Equal, Me.advTipo.Text)
        End If
        If Length(Me.advFamilia.Text) > 0 Then
            e.Filter.Add("IdFamilia", FilterOperator.Equal, Me.advFamilia.Text)
        End If
    End Sub

    Private Function ComprobarVolumen(ByVal dt As DataTable) As Boolean
        'comprobamos que el cierre no contenga ningún deposito vacío. ValidacionBA0858
        Dim _blnOk As Boolean = False
        ' Collects distinct IDDeposito values of rows whose OcupacionUdArt is null or 0. For
        ' example, rows D1(0), D1(null), D2(50) and D3(0) give D1 and D3, which are shown as "D1 -
        ' D3".
        Dim listDepositosVacios As List(Of Object) = (From r As DataRow In dt Where (r.IsNull("OcupacionUdArt") OrElse r("OcupacionUdArt") = 0) Select r("IDDeposito")).Distinct.ToList

        ' With no empty tanks it returns True without asking. Otherwise the user's OK returns True
        ' and Cancel returns False, which stops CosteElaboracion.
        If listDepositosVacios Is Nothing OrElse listDepositosVacios.Count = 0 Then
            _blnOk = True
        Else
            Dim depositoVacios As String = Join(listDepositosVacios.ToArray(), " - ")
            If ExpertisApp.GenerateMessage("Los depósitos {0} están vacíos. ¿Desea continuar?", MessageBoxButtons.OKCancel, MessageBoxIcon.Warning, depositoVacios) = Windows.Forms.DialogResult.OK Then
                _blnOk = True
            Else
                _blnOk = False
            End If
        End If

        Return _blnOk
    End Function


#End Region

End Class
