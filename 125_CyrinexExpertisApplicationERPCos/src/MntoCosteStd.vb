' A maintenance form for an article's standard and last costs. On navigation it binds the
' retrieved record to the user group control and reloads its material, operation and miscellaneous
' cost grids. For reports it chooses views and a calculation date from the report alias, and fills
' the main report and its subreports. Toolbar actions open the graphic structure form, run the
' last-cost calculation, copy last cost to standard cost and open the deviation analysis. Option
' Compare Text makes string comparisons here ignore case, including the Select Case matching on
' report aliases.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI

Public Class MntoCosteStd
    Inherits SimpleMnto

    ''' <summary>
    ''' These four report aliases pair first-level or multi-level with standard or last cost. Both
    ''' report handlers compare e.Alias against them to pick the query level and which date combo to
    ''' read.
    ''' </summary>
    Dim primernivelUlt As String = "CULTPN"
    Dim multinivelUlt As String = "CULTMN"
    Dim primernivelStd As String = "CSTDPN"
    Dim multinivelStd As String = "CSTDMN"
    ''' <summary>
    ''' These are subreport names used in SetReportDesignObjects. The first-level reports use
    ''' materiales, operaciones and varios; the multi-level reports bind one operations table to
    ''' both opeMulti and opeMultiFor.
    ''' </summary>
    Dim materiales As String = "CosteMatPrimerNivel"
    Dim operaciones As String = "CosteOpePrimerNivel"
    Dim opeMulti As String = "CosteOpeMultiNivel2"
    Dim opeMultiFor As String = "CosteOpeMultiNivelFormulas2"
    Dim varios As String = "CosteVarPrimerNivel"

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

    ''' <summary>
    ''' Supplies the main report table. "Std" aliases take the date from cbxFechaCalculoStd and
    ''' "Ult" aliases from cbxFechaCalculoUlt. First-level aliases then query vRptCosteStd and
    ''' multi-level aliases query vRptCosteStdMateriales.
    ''' </summary>
    Private Sub MntoCosteStd_SetReportDataSource(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDataSourceEventArgs) Handles Me.SetReportDataSource
        Dim strIDView As String
        Dim dtReportData As DataTable
        Dim flFilter As New Filter
        Dim daReportData As New Engine.BE.DataEngine
        ' Today stays the calculation date when the chosen combo is empty, because each branch
        ' overwrites it only if Length of the combo value is above zero.
        Dim dteCalculo As Date = Today


        ' An alias matching none of the four leaves this Nothing, so neither case below runs and
        ' e.DataSource is set to Nothing.
        Dim strEstandarOUltimo As String
        Select Case e.Alias
            Case primernivelStd
                strEstandarOUltimo = "primer"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value
                End If
            Case primernivelUlt
                strEstandarOUltimo = "primer"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value
                End If
            Case multinivelStd
                strEstandarOUltimo = "multi"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value
                End If
            Case multinivelUlt
                strEstandarOUltimo = "multi"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value
                End If
        End Select

        Select Case strEstandarOUltimo

            Case "primer"

                strIDView = "vRptCosteStd"
                ' This query filters only by article, so the date chosen above never reaches the
                ' first-level main report query.
                flFilter.Add("IDArticulo", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                dtReportData = daReportData.Filter(strIDView, flFilter)

            Case "multi"

                ' The multi-level main report reads materials by parent article and date with no
                ' nivel condition, so it returns every level rather than only the level-1 rows
                ' used by the first-level subreport.
                strIDView = "vRptCosteStdMateriales"
                flFilter.Add("IDArticuloPadre", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                flFilter.Add("FechaCalculo", FilterOperator.Equal, dteCalculo)
                dtReportData = daReportData.Filter(strIDView, flFilter)

        End Select

        e.DataSource = dtReportData

    End Sub

    ''' <summary>
    ''' Follows the same alias and date logic as SetReportDataSource, but also fills report formulas
    ''' and the subreports' data. The page title is set for all four aliases.
    ''' </summary>
    Private Sub MntoCosteStd_SetReportDesignObjects(ByVal sender As System.Object, ByVal e As Cyrinex.Expertis.Engine.UI.ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects
        Dim strIDView As String
        Dim dtReportDataMateriales As DataTable
        Dim dtReportDataOperaciones As DataTable
        Dim TbVarios As DataTable
        Dim flFilter As New Filter
        Dim daReportData As New Engine.BE.DataEngine
        Dim dteCalculo As Date = Today

        Dim strEstandarOUltimo As String

        Select Case e.Alias
            Case primernivelStd
                strEstandarOUltimo = "primer"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value
                End If
                ' EstandarOUltimo is 0 for standard and 1 for last cost. It is set only for the
                ' first-level aliases; multi-level reports leave this formula as designed.
                e.Formulas("EstandarOUltimo").Text = 0
                e.Formulas("TituloPagina").Text = "DESGLOSE A PRIMER NIVEL DEL COSTE ESTANDAR DEL ARTICULO"

            Case primernivelUlt
                strEstandarOUltimo = "primer"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value
                End If
                e.Formulas("EstandarOUltimo").Text = 1
                e.Formulas("TituloPagina").Text = "DESGLOSE A PRIMER NIVEL DEL COSTE ULTIMO DEL ARTICULO"

            Case multinivelStd
                strEstandarOUltimo = "multi"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value
                End If
                e.Formulas("TituloPagina").Text = "DESGLOSE MULTI NIVEL DEL COSTE ESTANDAR DEL ARTICULO"

            Case multinivelUlt
                strEstandarOUltimo = "multi"
                If Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value) > 0 Then
                    dteCalculo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value
                End If
                e.Formulas("TituloPagina").Text = "DESGLOSE MULTI NIVEL DEL COSTE ULTIMO DEL ARTICULO"

        End Select


        Select Case strEstandarOUltimo

            Case "primer"

                ' First level means the article's direct components (nivel "1" under
                ' IDArticuloPadre) for materials, but the article's own rows (nivel "0" by
                ' IDArticulo) for operations and miscellaneous costs.
                strIDView = "vRptCosteStdMateriales"
                flFilter.Add("IDArticuloPadre", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                flFilter.Add("FechaCalculo", FilterOperator.Equal, dteCalculo)
                flFilter.Add("nivel", FilterOperator.Equal, "1")
                dtReportDataMateriales = daReportData.Filter(strIDView, flFilter)
                ' The same Filter object is reused for each view. Without Clear, the next query
                ' would also carry the previous conditions, for example IDArticuloPadre together
                ' with IDArticulo.
                flFilter.Clear()

                strIDView = "vRptCosteStdOperaciones"
                flFilter.Add("IDArticulo", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                flFilter.Add("FechaCalculo", FilterOperator.Equal, dteCalculo)
                flFilter.Add("nivel", FilterOperator.Equal, "0")
                dtReportDataOperaciones = daReportData.Filter(strIDView, flFilter)
                flFilter.Clear()

                strIDView = "vNegHistoricoCosteVarios"
                flFilter.Add("IDArticulo", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                flFilter.Add("FechaCalculo", FilterOperator.Equal, dteCalculo)
                flFilter.Add("nivel", FilterOperator.Equal, "0")
                TbVarios = daReportData.Filter(strIDView, flFilter)

                e.Subreports(materiales).DataSource = dtReportDataMateriales
                e.Subreports(operaciones).DataSource = dtReportDataOperaciones
                ' If the alias matched nothing, no subreport is assigned here, because
                ' strEstandarOUltimo is Nothing and neither case runs.
                e.Subreports(varios).DataSource = TbVarios

            Case "multi"

                ' Multi-level operations are filtered by parent article and date with no nivel
                ' condition. The same table feeds both the operations subreport and its formulas
                ' subreport.
                strIDView = "vRptCosteStdOperaciones"
                flFilter.Add("IDArticuloPadre", FilterOperator.Equal, Me.UsrGroup.txtIDArticulo.Text)
                flFilter.Add("FechaCalculo", FilterOperator.Equal, dteCalculo)
                dtReportDataOperaciones = daReportData.Filter(strIDView, flFilter)
                flFilter.Clear()

                e.Subreports(opeMulti).DataSource = dtReportDataOperaciones
                e.Subreports(opeMultiFor).DataSource = dtReportDataOperaciones

        End Select

    End Sub

    ''' <summary>
    ''' Binds the first table of the last retrieved data to the user group. It passes the article ID
    ''' and the Navigated flag to the panel before recalculating totals and reloading the four grid
    ''' groups.
    ''' </summary>
    Private Sub MntoCosteStd_Navigated(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.NavigatedEventArgs) Handles Me.Navigated

        With Me.UsrGroup

            .DataSource = Me.LastRetriveData.Tables(0)
            .UsrGroupPanel1.IDArticulo = .txtIDArticulo.Text
            .UsrGroupPanel1.Navigated = True

            ' AnalisisDesviaciones prefers AdvFecha over the last-cost date combo. Clearing it
            ' here stops a date entered for the previous record from carrying over to the new one.
            .AdvFecha.Value = Nothing

            .CostesTotales()

            .UsrGroupPanel1.LoadGridsMateriales()
            .UsrGroupPanel1.LoadGridsOpExternas()
            .UsrGroupPanel1.LoadGridsOpInternas()
            .UsrGroupPanel1.LoadGridsVarios()

        End With


    End Sub

    ''' <summary>
    ''' Sets up the form in this order: toolbar actions, then grid value lists, then decimal places
    ''' for the cost fields.
    ''' </summary>
    Private Sub MntoCosteStd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        LoadToolbarActions()
        LoadEnums()
        LoadDecimales()
    End Sub

    ''' <summary>
    ''' Gets currency info from MonedaA with Date.MinValue as its argument. It then applies
    ''' NDecimalesPrecio to the NumericTextBox controls in the standard and last cost frames.
    ''' </summary>
    Private Sub LoadDecimales()
        Dim MoneInfo As Cyrinex.Expertis.Business.General.MonedaInfo
        MoneInfo = ExecuteTask(Of Date, Cyrinex.Expertis.Business.General.MonedaInfo) _
                               (AddressOf Cyrinex.Expertis.Business.General.Moneda.MonedaA, Date.MinValue)

        With Me.UsrGroup.UsrGroupPanel1
            For Each ctl As Control In .FraCosteEstandar.Controls
                ' The full-name comparison matches NumericTextBox exactly, so subclasses are
                ' skipped. Because Controls lists only direct children, boxes nested inside inner
                ' containers are not changed.
                If ctl.GetType.FullName = GetType(NumericTextBox).FullName Then
                    DirectCast(ctl, NumericTextBox).DecimalDigits = MoneInfo.NDecimalesPrecio
                End If
            Next

            For Each ctl As Control In .FraCosteUltimo.Controls
                If ctl.GetType.FullName = GetType(NumericTextBox).FullName Then
                    DirectCast(ctl, NumericTextBox).DecimalDigits = MoneInfo.NDecimalesPrecio
                End If
            Next

        End With
    End Sub

    ''' <summary>
    ''' Fills the value lists of the enum-coded grid columns. Each list is applied to both the
    ''' standard and the last-cost grid so the two sides show the same captions.
    ''' </summary>
    Private Sub LoadEnums()

        With Me.UsrGroup.UsrGroupPanel1

            EnumData.PopulateValueList("enumacsTipoArticulo", .GridMaterialStd.Columns("Tipo"))
            EnumData.PopulateValueList("enumacsTipoArticulo", .GridMaterialUlt.Columns("Tipo"))
            EnumData.PopulateValueList("enumorTiempo", .GridOpInternasStd.Columns("UdTiempoPrep"))
            EnumData.PopulateValueList("enumorTiempo", .GridOpInternasStd.Columns("UdTiempoEjec"))
            EnumData.PopulateValueList("enumorTiempo", .GridOpInternasUlt.Columns("UdTiempoPrep"))
            EnumData.PopulateValueList("enumorTiempo", .GridOpInternasUlt.Columns("UdTiempoEjec"))
            EnumData.PopulateValueList("enumCosteVarios", .GridVariosStd.Columns("Tipo"))
            EnumData.PopulateValueList("enumCosteVarios", .GridVariosUlt.Columns("Tipo"))

        End With


    End Sub

    Private Sub LoadToolbarActions()
        ' A separator follows the structure action, keeping it apart from the three cost
        ' processes.
        Me.FormActions.Add("Estructura gráfica", AddressOf EstructuraGrafica)
        Me.AddSeparator()
        Me.FormActions.Add("Cálculo Coste último", AddressOf CalculoCosteUltimo)
        Me.FormActions.Add("Paso de Coste último a Coste estándar", AddressOf PasoCosteUltimoEstandar)
        Me.FormActions.Add("Análisis de las Desviaciones", AddressOf AnalisisDesviaciones)
    End Sub

    ''' <summary>
    ''' Opens the graphic structure filtered to the current article. When no article is entered it
    ''' does nothing and shows no message.
    ''' </summary>
    Private Sub EstructuraGrafica()

        If Length(Me.UsrGroup.txtIDArticulo.Text) > 0 Then
            OpenForm("ESTRGRAFART", New StringFilterItem("IDArticulo", Me.UsrGroup.txtIDArticulo.Text))
        End If

    End Sub

    ''' <summary>
    ''' Requires an article and a Yes answer, then runs CosteEstandarArticulo for that article. The
    ''' DataTable it returns is not used. Requery then reloads the record so the form shows the
    ''' recalculated costs.
    ''' </summary>
    Private Sub CalculoCosteUltimo()

        If Length(Me.UsrGroup.txtIDArticulo.Text) > 0 Then
            If ExpertisApp.GenerateMessage("Se procederá al cálculo del Coste último. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Me.Cursor = Cursors.WaitCursor
                ExecuteTask(Of String, DataTable)(AddressOf Business.Negocio.ArticuloCosteEstandar.CosteEstandarArticulo, Me.UsrGroup.txtIDArticulo.Text)
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GotoRecord(DataProviderActions.Requery)
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

    ''' <summary>
    ''' Overridable so derived forms can change the transfer. It builds parameters from the article
    ''' ID and an empty string, runs CosteUltimoACosteStd and requeries. Any errors in the returned
    ''' log are shown only after the success message and the refresh.
    ''' </summary>
    Protected Overridable Sub PasoCosteUltimoEstandar()

        If Length(Me.UsrGroup.txtIDArticulo.Text) > 0 Then
            If ExpertisApp.GenerateMessage("Se pasará a Coste estándar los datos del Coste último. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                Dim EventLog As Business.Negocio.ArticuloCosteEstandar.DataCosteUltimoACosteStdLog
                Dim Params As Business.Negocio.ArticuloCosteEstandar.DataCosteUltimoACosteStd

                Me.Cursor = Cursors.WaitCursor
                Params = New Business.Negocio.ArticuloCosteEstandar.DataCosteUltimoACosteStd(Me.UsrGroup.txtIDArticulo.Text, "")
                EventLog = ExpertisApp.ExecuteTask(Of Business.Negocio.ArticuloCosteEstandar.DataCosteUltimoACosteStd, Business.Negocio.ArticuloCosteEstandar.DataCosteUltimoACosteStdLog) _
                                                  (AddressOf Business.Negocio.ArticuloCosteEstandar.CosteUltimoACosteStd, Params)
                Me.Cursor = Cursors.Default

                ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                GotoRecord(DataProviderActions.Requery)

                ' The error dialog opens only when a log came back with a non-empty error list. A
                ' null log or a null or empty list skips it.
                If Not EventLog Is Nothing AndAlso EventLog.Errores IsNot Nothing AndAlso EventLog.Errores.Count > 0 Then
                    Dim FrmError As CommonClasses.frmMostrarErrores

                    FrmError = New CommonClasses.frmMostrarErrores
                    FrmError.Errores = EventLog.Errores.ToArray
                    FrmError.ShowDialog()
                End If
            End If
        Else
            ExpertisApp.GenerateMessage("El Artículo es un dato obligatorio.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the current row has a FechaEstandar. The last-cost date comes from AdvFecha
    ''' if set, otherwise from the last-cost combo. If both are empty, MDTEFechaUltimo keeps the
    ''' deviation form's own value.
    ''' </summary>
    Private Sub AnalisisDesviaciones()

        If Length(CurrentRow("FechaEstandar")) > 0 Then

            Dim frmDesviacion As New frmDesviacion

            ' The standard date is always taken from the combo, even when that combo is empty;
            ' only the last-cost date has a fallback.
            frmDesviacion.MDTEFechaStd = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoStd.Value

            If Length(Me.UsrGroup.AdvFecha.Value) > 0 Then
                frmDesviacion.MDTEFechaUltimo = Me.UsrGroup.AdvFecha.Value

            ElseIf Length(Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value) > 0 Then
                frmDesviacion.MDTEFechaUltimo = Me.UsrGroup.UsrGroupPanel1.cbxFechaCalculoUlt.Value

            End If

            frmDesviacion.TxtArticulo.Text = Me.UsrGroup.txtIDArticulo.Text
            frmDesviacion.MStrArticulo = Me.UsrGroup.txtIDArticulo.Text
            frmDesviacion.ShowDialog()
            ' ShowDialog is modal, so Dispose runs only after the user closes the deviation form.
            frmDesviacion.Dispose()

        Else
            ExpertisApp.GenerateMessage("No hay información suficiente para ejcutar el proceso", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If

    End Sub

End Class
