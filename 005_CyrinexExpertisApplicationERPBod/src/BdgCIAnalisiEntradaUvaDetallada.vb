' Runs a detailed grape-entry analysis query and shows the result in a grid whose columns are
' rebuilt from each result, then fills totals and variable-weighted averages below it. On load the
' toolbar, the grid row actions and the combos are prepared, with the default template analysis
' taken from a parameter; choosing a detail mode through CmbDetalle runs ConfigForm, which
' switches the entity and the total labels and empties the grid. QueryExecuting cancels the base
' query, runs BdgEntradaAnalisis.GetAnalisis as a task, adds the columns, filters by up to four
' variable ranges in a DataView, formats the grid through ConfiguracionGrid and then calls
' Totales. dtResult keeps the last result so its columns can be removed before the next query, and
' mVariables holds the variables of the chosen analysis. Option Compare Text makes string
' comparisons here case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Obra
Imports System.ComponentModel
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

<System.Diagnostics.CodeAnalysis.SuppressMessage("Microsoft.Naming", "CA1726")> _
Public Class BdgCIAnalisiEntradaUvaDetallada
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Last result returned by GetAnalisis, kept between queries so the grid columns it created can
    ''' be removed before the next result adds its own.
    ''' </summary>
    Private dtResult As DataTable
    ''' <summary>
    ''' Variable rows of the current template analysis, reloaded when the default analysis is set,
    ''' when cbxAnalisis is validated and in ConfiguracionGrid; Nothing after validating an empty
    ''' analysis.
    ''' </summary>
    Private mVariables As DataTable
    ''' <summary>
    ''' Set to True at construction and again whenever the template analysis changes.
    ''' </summary>
    Private Cargando As Boolean = True


    ''' <summary>
    ''' The eight range boxes start as DBNull, the same empty state that ClearCriteriosVariables
    ''' restores, so no variable bound is applied until the user types one.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()

        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' Picks the entity and the total labels for the chosen detail mode; there is no Case Else, so
    ''' any other value leaves EntityName and the labels as they were.
    ''' </summary>
    Private Sub ConfigForm()
        Select Case CType(CmbDetalle.Value, enumDetalleEntradaUva)
            Case enumDetalleEntradaUva.PorEntrada
                Me.EntityName = "BdgEntrada"
                PnlTotalesCartillista.Visible = False
                LblTotal.Text = "Total Neto"
                LblTotalNetoVar.Text = "T. (Neto x Variable)"
            Case enumDetalleEntradaUva.PartesCartillista
                Me.EntityName = "BdgEntradaCartillista"
                PnlTotalesCartillista.Visible = True
                LblTotal.Text = "Total Declarado"
                LblTotalNetoVar.Text = "T. (Declarado x Var)"
            Case enumDetalleEntradaUva.DeclaradoEnFinca
                Me.EntityName = "BdgEntradaFinca"
                PnlTotalesCartillista.Visible = True
                LblTotal.Text = "Total Declarado"
                LblTotalNetoVar.Text = "T. (Declarado x Var)"
        End Select

        ' Totals are zeroed because they belong to the previous mode's result.
        txtTotalNeto.Text = 0
        txtTotalNetoVar1.Text = 0
        txtTotalPonderadaVar1.Text = 0
        txtTotalNetoVar2.Text = 0
        txtTotalPonderadaVar2.Text = 0
        txtTotalNetoVar3.Text = 0
        txtTotalPonderadaVar3.Text = 0
        txtTotalNetoVar4.Text = 0
        txtTotalPonderadaVar4.Text = 0
        fwiDeclaradoBlanca.Text = 0
        fwiDeclaradoTinta.Text = 0

        'Inicializar el Grid
        Grid.DataSource = Nothing
        ' Columns are cleared because each mode returns a different column set, and QueryExecuting
        ' only adds columns the grid does not already contain.
        Grid.Columns.Clear()
    End Sub

    ''' <summary>
    ''' CargarComboBoxs sets CmbDetalle.Value, which raises ValueChanged and so runs ConfigForm when
    ''' the value changes.
    ''' </summary>
    Private Sub BdgCIAnalisiEntradaUvaDetallada_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Puesta a punto del formulario
        LoadConfigToolbar()
        CargarComboBoxs()
        Me.LoadGridActions()
    End Sub

    Private Sub LoadConfigToolbar()
        Me.Toolbar.Commands("Search").Visible = Janus.Windows.UI.InheritableBoolean.False
    End Sub

    ''' <summary>
    ''' Both actions read the IDEntrada of the grid's current row.
    ''' </summary>
    Private Sub LoadGridActions()
        Me.Grid.Actions.Add("Ver Entrada de Uva", AddressOf AccionVerEntrada)

        Me.Grid.Actions.Add("Abrir Trazabilidad", AddressOf AccionAbrirTrazabilidad)
    End Sub

    Private Sub AccionVerEntrada()
        With Grid
            ' Opens the entry form only when the current row gives an IdEntrada value, filtered to
            ' that single entry.
            If Not .GetValue("IdEntrada") Is Nothing Then
                ExpertisApp.OpenForm("BDGENTR", _
                    New NumberFilterItem("IdEntrada", FilterOperator.Equal, .GetValue("IdEntrada")))
            End If
        End With
    End Sub


    ''' <summary>
    ''' Opens the traceability query for the current row's entry, with the EntradaUva flag passed as
    ''' True in the same table.
    ''' </summary>
    Private Sub AccionAbrirTrazabilidad()
        Dim tbl As New Hashtable
        tbl.Add("IDEntradaUva", Grid.GetValue("IDEntrada"))
        tbl.Add("EntradaUva", True)
        General.AbrirConsultaTrazabilidad(tbl)
    End Sub

    ''' <summary>
    ''' Both analysis combos are bound to the same DataTable of every analysis; the default is
    ''' preselected only in cbxAnalisis. If no analyses come back, the combos stay unbound and no
    ''' message is shown, but the detail combo is still filled.
    ''' </summary>
    Private Sub CargarComboBoxs()
        Dim bus As New Business.Bodega.BdgAnalisis
        Dim dtAnalisis As DataTable = bus.Filter

        If Not dtAnalisis Is Nothing AndAlso dtAnalisis.Rows.Count > 0 Then
            Dim p As New Parametro
            Dim cadAnalisis As String = p.AnalisiPredeterminadoUVA

            Dim flt As New Filter
            flt.Add(New StringFilterItem("IDAnalisis", cadAnalisis))
            Dim drAnalisis() As DataRow
            ' The configured default is looked up in memory so the code can check that it exists
            ' among the loaded analyses before selecting it.
            drAnalisis = dtAnalisis.Select(flt.Compose(New AdoFilterComposer))

            Me.cbxAnalisis.DataSource = dtAnalisis
            Me.cbxAnalisis2.DataSource = dtAnalisis

            If Not drAnalisis Is Nothing AndAlso drAnalisis.Length > 0 Then
                Me.cbxAnalisis.Value = cadAnalisis
                Me.cbxAnalisis.Text = cadAnalisis

                ' The same IDAnalisis filter is reused to load the default analysis's variables.
                mVariables = New BdgAnalisisVariable().Filter(flt)
            Else
                ExpertisApp.GenerateMessage("El Analisis Predetermindo que esta definido en El Parametro (ANALISIUVA) no esta dado de alta en el Mantenimiento de Analisis")
            End If
        End If

        Me.CmbDetalle.DataSource = EnumData.EnumView("enumDetalleEntradaUva")
        ' Sets the starting detail mode and, through ValueChanged, the form's initial
        ' configuration.
        Me.CmbDetalle.Value = enumDetalleEntradaUva.PorEntrada
    End Sub

    ''' <summary>
    ''' Builds the filter from the criteria boxes, cancels the base query and fills the grid itself
    ''' from GetAnalisis. Without a template analysis in cbxAnalisis nothing runs and a message is
    ''' shown.
    ''' </summary>
    Private Sub BdgCIAnalisiEntradaUvaDetallada_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting
        If Length(cbxAnalisis.Text) = 0 Then
            e.Cancel = True
            ExpertisApp.GenerateMessage("Debe especificar un análisis de plantilla.", MessageBoxButtons.OK, _
                        MessageBoxIcon.Information)
            Exit Sub
        End If

        Me.Cursor = Cursors.WaitCursor

        e.Filter.Add("NEntrada", FilterOperator.GreaterThanOrEqual, Me.AdvNEntradaD.Text, FilterType.String)
        e.Filter.Add("NEntrada", FilterOperator.LessThanOrEqual, Me.AdvNEntradaH.Text, FilterType.String)
        ' The IdAnalisis criterion comes from cbxAnalisis2, while the template passed to
        ' GetAnalisis below comes from cbxAnalisis.
        e.Filter.Add("IdAnalisis", FilterOperator.Equal, Me.cbxAnalisis2.Text, FilterType.String)
        e.Filter.Add("IDVariedad", FilterOperator.Equal, Me.AdvIdVariedad.Text, FilterType.String)
        e.Filter.Add("Fecha", FilterOperator.GreaterThanOrEqual, Me.CldFechaD.Value, FilterType.DateTime)
        e.Filter.Add("Fecha", FilterOperator.LessThanOrEqual, Me.CldFechaH.Value, FilterType.DateTime)
        ' The Finca criterion is a Guid item and is added only when the finca box has text.
        If Len(advIDFinca.Text) > 0 Then
            e.Filter.Add(New GuidFilterItem("IDFinca", advIDFinca.Value))
        End If
        e.Filter.Add("IDMunicipio", FilterOperator.Equal, advIDMunicipio.Text, FilterType.String)
        e.Filter.Add("IDCartillista", FilterOperator.Equal, Me.AdvIDCartillista.Text)
        e.Filter.Add("IDProveedor", FilterOperator.Equal, Me.advIDProveedor.Text)
        e.Filter.Add("CodigoFossUva", FilterOperator.Equal, Me.txtCodigoFoxUva.Text)
        e.Filter.Add("IDTipoRecogida", FilterOperator.Equal, Me.advIDTipoRecogida.Text)
        e.Filter.Add("Talon", FilterOperator.Equal, Me.txtTalon.Text)

        ' Cancelling keeps the base form from running its own query over EntityName; the records
        ' are read-only because they are computed.
        e.Cancel = True
        RecordsState = Engine.UI.RecordsState.ReadOnly

        If Grid Is Nothing Then Grid.Refresh()

        Dim bus As New BdgEntradaAnalisis

        ' Obtener análisis
        If Length(cbxAnalisis.Text) > 0 Then

            ' Removes every grid column created from the previous result so that columns missing
            ' from the new result do not linger.
            If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 Then
                Dim col As DataColumn
                For Each col In dtResult.Columns
                    If Grid.Columns.Contains(col.ColumnName) Then
                        Grid.Columns.Remove(Grid.Columns(col.ColumnName))
                    End If
                Next
            End If

            ' GetAnalisis receives the template analysis, the inner filter built above and the
            ' detail mode, and returns one row per record with one column per field and variable.
            Dim StGetAnalisis As New BdgEntradaAnalisis.StGetAnalisis(cbxAnalisis.Text, e.Filter.InnerFilter, CType(Me.CmbDetalle.Value, enumDetalleEntradaUva))
            dtResult = ExpertisApp.ExecuteTask(Of BdgEntradaAnalisis.StGetAnalisis, DataTable)(AddressOf BdgEntradaAnalisis.GetAnalisis, StGetAnalisis)

            If Not dtResult Is Nothing AndAlso dtResult.Rows.Count > 0 _
                            AndAlso dtResult.Columns.Count > 0 Then

                Dim col As DataColumn

                For Each col In dtResult.Columns
                    ' New columns are added as non-editable text; IDFinca is hidden, and the
                    ' comparison matches any letter case because of Option Compare Text.
                    If Not Grid.Columns.Contains(col.ColumnName) Then
                        Grid.Columns.Add(col.ColumnName, Janus.Windows.GridEX.ColumnType.Text, Janus.Windows.GridEX.EditType.NoEdit)
                        If col.ColumnName = "IDFinca" Then Grid.Columns(col.ColumnName).Visible = False
                        Grid.Columns(col.ColumnName).Caption = ExpertisApp.Traslate(col.ColumnName)
                    End If
                Next

                ' The view wraps a copy, so its RowFilter, and the Table.Clear on an empty later
                ' query, act on the copy and leave dtResult and its columns intact for the removal
                ' step.
                Dim dvResult As DataView = New DataView(dtResult.Copy)
                Dim flt As New Filter

                ' Variable ranges filter on the "<IDVariable>_N" columns, and each bound is
                ' optional: for a variable V1 with Desde 10 and no Hasta, only rows with V1_N >=
                ' 10 remain. Bounds for all chosen variables combine into one filter.
                If Length(AdvIdVariable1.Value) > 0 Or _
                        Length(AdvIdVariable2.Value) > 0 Or _
                        Length(AdvIdVariable3.Value) > 0 Or _
                        Length(AdvIdVariable4.Value) > 0 Then
                    If Length(AdvIdVariable1.Value) > 0 Then
                        If Length(txtValorVariableDesde1.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde1.Value))
                        If Length(txtValorVariableHasta1.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable1.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta1.Value))
                    End If

                    If Length(AdvIdVariable2.Value) > 0 Then
                        If Length(txtValorVariableDesde2.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable2.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde2.Value))
                        If Length(txtValorVariableHasta2.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable2.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta2.Value))
                    End If

                    If Length(AdvIdVariable3.Value) > 0 Then
                        If Length(txtValorVariableDesde3.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable3.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde3.Value))
                        If Length(txtValorVariableHasta3.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable3.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta3.Value))
                    End If

                    If Length(AdvIdVariable4.Value) > 0 Then
                        If Length(txtValorVariableDesde4.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable4.Value) & "_N", FilterOperator.GreaterThanOrEqual, txtValorVariableDesde4.Value))
                        If Length(txtValorVariableHasta4.Value) > 0 Then _
                            flt.Add(New NumberFilterItem(CStr(AdvIdVariable4.Value) & "_N", FilterOperator.LessThanOrEqual, txtValorVariableHasta4.Value))
                    End If

                    ' The filter acts in memory on the view, so hidden rows are also left out of
                    ' the totals, which read the same view.
                    dvResult.RowFilter = flt.Compose(New AdoFilterComposer)
                End If

                Grid.DataSource = dvResult

                ' Gives TipoCartillista a value list from BdgTipoCartillista so codes display as
                ' enum text.
                EnumData.PopulateValueList("BdgTipoCartillista", Grid.Columns("TipoCartillista"))
                ConfiguracionGrid()
            Else
                ' With no rows, the old view's table is emptied so earlier results disappear; its
                ' columns were already removed above.
                If Not Grid.DataSource Is Nothing Then CType(Grid.DataSource, DataView).Table.Clear()
            End If

            ' Runs whether or not rows came back, so the totals always match what the grid shows.
            Totales()
        End If

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Hides technical columns, sets the per-mode visibility and captions, and finally hides the
    ''' "_N" column of every variable of the analysis, which exists for range filtering only.
    ''' Columns are looked up by name, so it relies on GetAnalisis returning them for the current
    ''' mode.
    ''' </summary>
    Private Sub ConfiguracionGrid()

        Grid.Columns("IDEntrada").Visible = False
        Grid.Columns("TipoCartillista").Visible = False
        Grid.Columns("IdProveedor").Visible = False
        Grid.Columns("DescProveedor").Visible = False
        Grid.Columns("IDAnalisis").Visible = False
        Grid.Columns("DescAnalisis").Visible = False
        Grid.Columns("CodigoFossUva").Visible = False
        Grid.Columns("IDCartillista").Visible = False
        Grid.Columns("IDTipoRecogida").Visible = True
        Grid.Columns("DescTipoRecogida").Visible = True
        Grid.Columns("Talon").Visible = True

        Select Case CType(CmbDetalle.Value, enumDetalleEntradaUva)
            Case enumDetalleEntradaUva.PorEntrada
                Grid.Columns("IDVariedad").Visible = False
                Grid.Columns("DescVariedad").Visible = False
                Grid.Columns("Neto").Width = 80
                Grid.Columns("Neto").HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far

            Case enumDetalleEntradaUva.PartesCartillista
                Grid.Columns("IDVariedad").Visible = True
                Grid.Columns("DescVariedad").Visible = True
                Grid.Columns("DeclaradoTinta").Visible = True
                Grid.Columns("DeclaradoBlanca").Visible = True
                Grid.Columns("CFinca").Visible = True
                Grid.Columns("DescFinca").Visible = True

                Grid.Columns("IDVariedad").Caption = ExpertisApp.Traslate("Variedad")
                Grid.Columns("DescVariedad").Caption = ExpertisApp.Traslate("Desc. Variedad")
                Grid.Columns("DeclaradoTinta").Caption = ExpertisApp.Traslate("Declarado Tinta")
                Grid.Columns("DeclaradoBlanca").Caption = ExpertisApp.Traslate("Declarado Blanca")

            Case enumDetalleEntradaUva.DeclaradoEnFinca
                Grid.Columns("IDVariedad").Visible = True
                Grid.Columns("DescVariedad").Visible = True
                Grid.Columns("DeclaradoTinta").Visible = True
                Grid.Columns("DeclaradoBlanca").Visible = True
                Grid.Columns("CFinca").Visible = True
                Grid.Columns("DescFinca").Visible = True

                Grid.Columns("IDVariedad").Caption = ExpertisApp.Traslate("Variedad")
                Grid.Columns("DescVariedad").Caption = ExpertisApp.Traslate("Desc. Variedad")
                Grid.Columns("DeclaradoTinta").Caption = ExpertisApp.Traslate("Declarado Tinta")
                Grid.Columns("DeclaradoBlanca").Caption = ExpertisApp.Traslate("Declarado Blanca")
        End Select

        Grid.Columns("NEntrada").Caption = ExpertisApp.Traslate("Entrada")
        Grid.Columns("NEntrada").Width = 60
        Grid.Columns("Fecha").Width = 70
        Grid.Columns("IDMunicipio").Caption = ExpertisApp.Traslate("Municipio")
        Grid.Columns("IDMunicipio").Width = 60
        Grid.Columns("DescMunicipio").Caption = ExpertisApp.Traslate("Desc. Municipio")
        Grid.Columns("DescCartillista").Caption = ExpertisApp.Traslate("Desc. Cartillista")
        Grid.Columns("CFinca").Caption = ExpertisApp.Traslate("Finca")
        Grid.Columns("CFinca").Width = 60
        Grid.Columns("DescFinca").Caption = ExpertisApp.Traslate("Desc. Finca")

        Grid.Columns("IDTipoRecogida").Caption = ExpertisApp.Traslate("Tipo Recogida")
        Grid.Columns("DescTipoRecogida").Caption = ExpertisApp.Traslate("Desc. Tipo Recogida")

        ' Reloads mVariables from cbxAnalisis.Value so the hidden "_N" columns match the analysis
        ' just queried.
        mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", cbxAnalisis.Value))
        Dim drVariable As DataRow
        For Each drVariable In mVariables.Rows
            Grid.Columns(drVariable("IDVariable") & "_N").Visible = False
        Next
    End Sub

    ''' <summary>
    ''' Computes the base total, then for each chosen variable the sum of weight times value and
    ''' that sum divided by the base total. Example with entries Neto 1000 at 12 and Neto 3000 at
    ''' 14: TotalVar1 = 12000 + 42000 = 54000, and the weighted value is 54000 / 4000 = 13.5.
    ''' </summary>
    Private Sub Totales()
        Dim TotalVar2 As Double
        Dim TotalVar1 As Double
        Dim TotalVar4 As Double
        Dim TotalVar3 As Double

        If Not (Grid Is Nothing OrElse Grid.RowCount <= 0) Then
            Select Case CType(CmbDetalle.Value, enumDetalleEntradaUva)
                Case enumDetalleEntradaUva.PorEntrada
                    ' In entry mode the base is the sum of Neto over the grid rows.
                    txtTotalNeto.Value = Grid.GetTotal(Grid.Columns("Neto"), Janus.Windows.GridEX.AggregateFunction.Sum)

                Case enumDetalleEntradaUva.PartesCartillista, enumDetalleEntradaUva.DeclaradoEnFinca
                    Dim iDeclaradoBlanca As Double
                    Dim iDeclaradoTinta As Double

                    ' In the declared modes the base is white plus red declared, and both parts
                    ' are also shown separately.
                    iDeclaradoBlanca = CType(Grid.GetTotal(Grid.Columns("DeclaradoBlanca"), Janus.Windows.GridEX.AggregateFunction.Sum), Double)
                    iDeclaradoTinta = CType(Grid.GetTotal(Grid.Columns("DeclaradoTinta"), Janus.Windows.GridEX.AggregateFunction.Sum), Double)
                    txtTotalNeto.Value = iDeclaradoBlanca + iDeclaradoTinta
                    fwiDeclaradoBlanca.Value = iDeclaradoBlanca
                    fwiDeclaradoTinta.Value = iDeclaradoTinta

            End Select
        Else
            txtTotalNeto.Value = 0
            fwiDeclaradoBlanca.Value = 0
            fwiDeclaradoTinta.Value = 0
        End If

        ' The division below is reached only when the base is above zero. If the base is positive
        ' but no variable is chosen, the variable totals keep their previous values.
        If txtTotalNeto.Value > 0 Then
            If Length(AdvIdVariable1.Value) > 0 Or _
                Length(AdvIdVariable2.Value) > 0 Or _
                Length(AdvIdVariable3.Value) > 0 Or _
                Length(AdvIdVariable4.Value) > 0 Then

                Dim oDvrEntradasSinSeleccion As DataView
                oDvrEntradasSinSeleccion = CType(Me.Grid.DataSource, DataView)
                If oDvrEntradasSinSeleccion.Count > 0 Then
                    ' Iterates the view, so only rows passing the variable RowFilter count; Nz
                    ' turns a missing variable value into 0, so such a row adds weight but no
                    ' value.
                    For Each oDrv As DataRowView In oDvrEntradasSinSeleccion
                        Select Case CType(Me.CmbDetalle.Value, enumDetalleEntradaUva)
                            Case enumDetalleEntradaUva.PorEntrada
                                ' The value is read from the column named by the variable ID
                                ' itself, not from its "_N" column.
                                If Length(AdvIdVariable1.Value) > 0 Then TotalVar1 += (oDrv("Neto") * Nz(oDrv(AdvIdVariable1.Value), 0))
                                If Length(AdvIdVariable2.Value) > 0 Then TotalVar2 += (oDrv("Neto") * Nz(oDrv(AdvIdVariable2.Value), 0))
                                If Length(AdvIdVariable3.Value) > 0 Then TotalVar3 += (oDrv("Neto") * Nz(oDrv(AdvIdVariable3.Value), 0))
                                If Length(AdvIdVariable4.Value) > 0 Then TotalVar4 += (oDrv("Neto") * Nz(oDrv(AdvIdVariable4.Value), 0))

                            Case enumDetalleEntradaUva.PartesCartillista
                                ' In the declared modes each row's weight is its white plus red
                                ' declared quantity instead of Neto.
                                If Length(AdvIdVariable1.Value) > 0 Then TotalVar1 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable1.Value), 0)
                                If Length(AdvIdVariable2.Value) > 0 Then TotalVar2 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable2.Value), 0)
                                If Length(AdvIdVariable3.Value) > 0 Then TotalVar3 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable3.Value), 0)
                                If Length(AdvIdVariable4.Value) > 0 Then TotalVar4 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable4.Value), 0)

                            Case enumDetalleEntradaUva.DeclaradoEnFinca
                                If Length(AdvIdVariable1.Value) > 0 Then TotalVar1 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable1.Value), 0)
                                If Length(AdvIdVariable2.Value) > 0 Then TotalVar2 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable2.Value), 0)
                                If Length(AdvIdVariable3.Value) > 0 Then TotalVar3 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable3.Value), 0)
                                If Length(AdvIdVariable4.Value) > 0 Then TotalVar4 += (oDrv("DeclaradoBlanca") + oDrv("DeclaradoTinta")) * Nz(oDrv(AdvIdVariable4.Value), 0)
                        End Select
                    Next

                    txtTotalNetoVar1.Value = TotalVar1
                    ' Unused variable slots keep a sum of 0, so their weighted value is 0 as well.
                    txtTotalPonderadaVar1.Value = TotalVar1 / txtTotalNeto.Value

                    txtTotalNetoVar2.Value = TotalVar2
                    txtTotalPonderadaVar2.Value = TotalVar2 / txtTotalNeto.Value

                    txtTotalNetoVar3.Value = TotalVar3
                    txtTotalPonderadaVar3.Value = TotalVar3 / txtTotalNeto.Value

                    txtTotalNetoVar4.Value = TotalVar4
                    txtTotalPonderadaVar4.Value = TotalVar4 / txtTotalNeto.Value
                End If
            End If

        Else
            txtTotalNetoVar1.Value = 0
            txtTotalPonderadaVar1.Value = 0
            txtTotalNetoVar2.Value = 0
            txtTotalPonderadaVar2.Value = 0
            txtTotalNetoVar3.Value = 0
            txtTotalPonderadaVar3.Value = 0
            txtTotalNetoVar4.Value = 0
            txtTotalPonderadaVar4.Value = 0
        End If

    End Sub

    ''' <summary>
    ''' Clears the dates through both Value and Text, then resets all four variable criteria.
    ''' </summary>
    Private Sub BdgCIAnalisiEntradaUvaDetallada_FilterClearing(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterClearing
        Me.CldFechaD.Value = Nothing
        Me.CldFechaD.Text = String.Empty
        Me.CldFechaH.Value = Nothing
        Me.CldFechaH.Text = String.Empty
        ClearCriteriosVariables()
    End Sub

    ''' <summary>
    ''' Resets each variable selector and its range to empty, matching the constructor's state.
    ''' </summary>
    Private Sub ClearCriteriosVariables()
        Me.AdvIdVariable1.TextBox.Clear()
        txtValorVariableDesde1.Value = DBNull.Value
        txtValorVariableHasta1.Value = DBNull.Value
        Me.AdvIdVariable2.TextBox.Clear()
        txtValorVariableDesde2.Value = DBNull.Value
        txtValorVariableHasta2.Value = DBNull.Value
        Me.AdvIdVariable3.TextBox.Clear()
        txtValorVariableDesde3.Value = DBNull.Value
        txtValorVariableHasta3.Value = DBNull.Value
        Me.AdvIdVariable4.TextBox.Clear()
        txtValorVariableDesde4.Value = DBNull.Value
        txtValorVariableHasta4.Value = DBNull.Value
    End Sub

    ''' <summary>
    ''' A new template analysis brings back the initial grid layout and drops the variable criteria,
    ''' which belong to the previous analysis.
    ''' </summary>
    Private Sub cbxAnalisis_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnalisis.ValueChanged
        Grid.mLayout.CurrentLayout = "Diseño Inicial"
        Grid.mLayout.DefaultLayout = "Diseño Inicial"
        Cargando = True
        ClearCriteriosVariables()
    End Sub

    ''' <summary>
    ''' The variable lookups offer only variables of the chosen analysis; with no analysis chosen,
    ''' NoRowsFilterItem makes them return nothing.
    ''' </summary>
    Private Sub AdvIdVariables_SetPredefinedFilter(ByVal sender As Object, ByVal e As AdvSearchFilterEventArgs) Handles AdvIdVariable1.SetPredefinedFilter, AdvIdVariable2.SetPredefinedFilter, AdvIdVariable3.SetPredefinedFilter, AdvIdVariable4.SetPredefinedFilter
        If Length(cbxAnalisis.Value) > 0 Then
            e.Filter.Add(New StringFilterItem("IDAnalisis", cbxAnalisis.Value))
        Else
            e.Filter.Add(New NoRowsFilterItem)
        End If
    End Sub

    ''' <summary>
    ''' Keeps mVariables in step with the analysis typed or picked in cbxAnalisis.
    ''' </summary>
    Private Sub cbxAnalisis_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAnalisis.Validating
        If Length(cbxAnalisis.Value) > 0 Then
            mVariables = New BdgAnalisisVariable().Filter(New StringFilterItem("IDAnalisis", cbxAnalisis.Value))
        Else
            mVariables = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Each mode change resets the entity, the labels, the totals and the grid through ConfigForm.
    ''' </summary>
    Private Sub CmbDetalle_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDetalle.ValueChanged
        ConfigForm()
    End Sub
End Class
