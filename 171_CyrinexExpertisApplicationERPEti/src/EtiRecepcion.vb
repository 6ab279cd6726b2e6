' Prints labels for the rows checked in this form's grid, through a report bound to a DataTable
' built in memory. On load the form registers four actions. Each action asks a position dialog for
' a starting Posicion and, unless it comes back as -1, rebuilds mdtEtiquetas and opens a report
' over it under one of four aliases. The table holds Posicion blank rows first, then one row per
' label, each checked row giving CantidadMarca1 copies. The query handler narrows the grid by date
' and ID ranges, the cell handler defaults CantidadMarca2 from QServida, and the record-state
' handler keeps the form browsing.
Option Compare Text

Public Class EtiRecepcion
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Shared by every action; recreated from scratch on each run and handed to the report as its
    ''' DataSource.
    ''' </summary>
    Private mdtEtiquetas As DataTable

    ''' <summary>
    ''' Report aliases passed to the Report constructor: ET4 for the Format 4 action, ET8 for Format
    ''' 8, ETS for Simple and ET21 for Format 21.
    ''' </summary>
    Private cnDATABASEALIAS_ETIQUETAS_4 As String = "ET4"
    Private cnDATABASEALIAS_ETIQUETAS_8 As String = "ET8"
    Private cnDATABASEALIAS_ETIQUETAS_SIMPLE As String = "ETS"
    Private cnDATABASEALIAS_ETIQUETAS_21 As String = "ET21"

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub EtiRecepcion_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Actions are registered only at run time, not while the form is open in the designer.
        If Not Me.DesignMode Then LoadFormActions()
    End Sub

#Region "Acciones"

    Private Sub LoadFormActions()

        With Me.FormActions
            .Add("Generar Etiquetas Formato Simple", AddressOf AccionGenerarEtiFormatoSimple, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 4", AddressOf AccionGenerarEtiFormato4, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 8", AddressOf AccionGenerarEtiFormato8, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("TABLE.ICO", Nothing))
            .Add("Generar Etiquetas Formato 21", AddressOf AccionGenerarEtiFormato21, Cyrinex.Expertis.Engine.UI.ExpertisApp.GetIcon("TABLE.ICO", Nothing))
        End With

    End Sub

    Private Sub AccionGenerarEtiFormato4()
        Dim frm As frmPosicionEtiqueta4

        If Not Me.Grid Is Nothing Then
            ' With nothing checked the action returns before any dialog is shown.
            If Me.CheckedRecordsCount <= 0 Then Exit Sub

            frm = New frmPosicionEtiqueta4
            frm.ShowDialog()

            ' A Posicion of -1 skips building the table and opening the report; the dialog is
            ' still disposed below.
            If frm.Posicion <> -1 Then
                GenerarRecordsetEtiquetas4(frm.Posicion)
                Dim Rpt As New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_ETIQUETAS_4)
                Rpt.DataSource = mdtEtiquetas
                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(Rpt)
                Me.Grid.Refresh()
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' on both paths.
            frm.Dispose()

        End If
    End Sub

    Private Sub AccionGenerarEtiFormato8()
        Dim frm As frmPosicionEtiqueta8

        If Not Me.Grid Is Nothing Then
            If Me.CheckedRecordsCount <= 0 Then Exit Sub

            frm = New frmPosicionEtiqueta8
            frm.ShowDialog()

            If frm.Posicion <> -1 Then
                GenerarRecordsetEtiquetas8(frm.Posicion)
                Dim Rpt As New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_ETIQUETAS_8)
                Rpt.DataSource = mdtEtiquetas
                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(Rpt)
                Me.Grid.Refresh()
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub AccionGenerarEtiFormatoSimple()
        Dim frm As frmPosicionEtiqueta8

        If Not Me.Grid Is Nothing Then
            If Me.CheckedRecordsCount <= 0 Then Exit Sub

            frm = New frmPosicionEtiqueta8
            frm.ShowDialog()

            If frm.Posicion <> -1 Then
                ' The Simple action uses the Format 8 dialog and the Format 8 table layout; it
                ' differs from Format 8 only in the report alias.
                GenerarRecordsetEtiquetas8(frm.Posicion)
                Dim Rpt As New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_ETIQUETAS_SIMPLE)
                Rpt.DataSource = mdtEtiquetas
                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(Rpt)
                Me.Grid.Refresh()
            End If
            frm.Dispose()
        End If
    End Sub

    Private Sub AccionGenerarEtiFormato21()
        Dim frm As frmPosicionEtiqueta21

        If Not Me.Grid Is Nothing Then
            If Me.CheckedRecordsCount <= 0 Then Exit Sub

            frm = New frmPosicionEtiqueta21
            frm.ShowDialog()

            If frm.Posicion <> -1 Then
                ' Format 21 has its own position dialog but fills the table with the Format 8
                ' layout.
                GenerarRecordsetEtiquetas8(frm.Posicion)
                Dim Rpt As New Cyrinex.Expertis.Engine.UI.Report(cnDATABASEALIAS_ETIQUETAS_21)
                Rpt.DataSource = mdtEtiquetas
                Cyrinex.Expertis.Engine.UI.ExpertisApp.OpenReport(Rpt)
                Me.Grid.Refresh()
            End If
            frm.Dispose()
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Twelve columns common to all layouts; the Generar methods add their own columns after this.
    ''' In blank rows only Vacio is set, so every other column stays DBNull.
    ''' </summary>
    Private Sub CrearDTEtiquetaDatosGenerales()

        If Not IsNothing(mdtEtiquetas) Then mdtEtiquetas = Nothing
        mdtEtiquetas = New DataTable

        With mdtEtiquetas
            .Columns.Add("IDAlbaran", GetType(System.String))
            .Columns.Add("SuAlbaran", GetType(System.String))
            .Columns.Add("IDProveedor", GetType(System.String))
            .Columns.Add("DescProveedor", GetType(System.String))
            .Columns.Add("IDArticulo", GetType(System.String))
            .Columns.Add("DescArticulo", GetType(System.String))
            .Columns.Add("RefProveedor", GetType(System.String))
            .Columns.Add("DescRefProveedor", GetType(System.String))
            .Columns.Add("CantidadET", GetType(System.Int32))
            .Columns.Add("Lote", GetType(System.String))
            .Columns.Add("Vacio", GetType(System.Boolean))
            .Columns.Add("FechaAlbaran", GetType(System.DateTime))
        End With

    End Sub

    ''' <summary>
    ''' Format 4 layout adds delivery-address columns, copied from each checked row, and company
    ''' columns, copied from the first row of the company data. Unlike the Format 8 layout,
    ''' FechaAlbaran is not filled here.
    ''' </summary>
    Private Sub GenerarRecordsetEtiquetas4(ByVal posicion As Integer)
        Dim i As Integer
        Dim rw As DataRow
        Dim ro As DataRow
        Dim dtDatosEmpresa As DataTable
        Dim dv As DataView
        Dim f As Cyrinex.Expertis.Engine.Filter
        Dim cantidad As Integer

        CrearDTEtiquetaDatosGenerales()

        If IsNothing(mdtEtiquetas) Then
            mdtEtiquetas = New DataTable
        End If

        With mdtEtiquetas
            .Columns.Add("Direccion", GetType(System.String))
            .Columns.Add("CodPostal", GetType(System.String))
            .Columns.Add("Poblacion", GetType(System.String))
            .Columns.Add("Provincia", GetType(System.String))
            .Columns.Add("DescPais", GetType(System.String))
            .Columns.Add("DescEmpresa", GetType(System.String))
            .Columns.Add("DireccionEmpresa", GetType(System.String))
            .Columns.Add("CodPostalEmpresa", GetType(System.String))
            .Columns.Add("PoblacionEmpresa", GetType(System.String))
            .Columns.Add("ProvinciaEmpresa", GetType(System.String))
            .Columns.Add("TelefonoEmpresa", GetType(System.String))
            .Columns.Add("FaxEmpresa", GetType(System.String))
        End With

        ' Adds posicion rows flagged Vacio=True before the data, so the first real label is at
        ' index posicion; posicion 0 adds none. With posicion 3 the first label row is the fourth
        ' row.
        For i = 0 To posicion - 1
            rw = mdtEtiquetas.NewRow
            rw("Vacio") = True
            mdtEtiquetas.Rows.Add(rw)
        Next

        ' Company data is fetched once per run, before the loop; only Rows(0) is read. If it is
        ' Nothing or empty, the company columns stay DBNull.
        dtDatosEmpresa = Cyrinex.Expertis.Engine.UI.ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf Business.Negocio.DatosEmpresa.FilterSinLogos, Nothing)
        f = New Cyrinex.Expertis.Engine.Filter

        ' The filter is composed into an ADO row-filter string over CheckedRecords, so checked
        ' rows whose CantidadMarca1 is not above zero produce no labels.
        f.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("CantidadMarca1", Cyrinex.Expertis.Engine.FilterOperator.GreaterThan, 0))
        dv = New DataView(CheckedRecords, f.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

        If Not IsNothing(dv) AndAlso dv.Count > 0 Then
            For Each objeto As DataRowView In dv
                ' CantidadMarca1 is how many identical label rows this record yields. For example,
                ' values 2 and 1 with posicion 3 give 3 + 2 + 1 = 6 rows.
                cantidad = objeto("CantidadMarca1")
                While cantidad >= 1
                    ro = mdtEtiquetas.NewRow
                    ro("IDAlbaran") = objeto("IDAlbaran")
                    ro("SuAlbaran") = objeto("SuAlbaran")
                    ro("IDProveedor") = objeto("IDProveedor")
                    ro("DescProveedor") = objeto("DescProveedor")
                    ro("RefProveedor") = objeto("RefProveedor")
                    ro("DescRefProveedor") = objeto("DescRefProveedor")
                    ro("IDArticulo") = objeto("IDArticulo")
                    ro("DescArticulo") = objeto("DescArticulo")
                    ' The printed quantity comes from CantidadMarca2, not from the label count in
                    ' CantidadMarca1.
                    ro("CantidadET") = objeto("CantidadMarca2")
                    ro("Lote") = objeto("Lote")
                    ro("Direccion") = objeto("Direccion")
                    ro("CodPostal") = objeto("CodPostal")
                    ro("Poblacion") = objeto("Poblacion")
                    ro("Provincia") = objeto("Provincia")
                    ro("DescPais") = objeto("DescPais")
                    ro("Vacio") = False

                    If Not IsNothing(dtDatosEmpresa) AndAlso dtDatosEmpresa.Rows.Count > 0 Then
                        ro("DescEmpresa") = dtDatosEmpresa.Rows(0).Item("DescEmpresa")
                        ro("DireccionEmpresa") = dtDatosEmpresa.Rows(0).Item("Direccion")
                        ro("CodPostalEmpresa") = dtDatosEmpresa.Rows(0).Item("CodPostal")
                        ro("PoblacionEmpresa") = dtDatosEmpresa.Rows(0).Item("Poblacion")
                        ro("ProvinciaEmpresa") = dtDatosEmpresa.Rows(0).Item("Provincia")
                        ro("TelefonoEmpresa") = dtDatosEmpresa.Rows(0).Item("Telefono")
                        ro("FaxEmpresa") = dtDatosEmpresa.Rows(0).Item("Fax")
                    End If
                    mdtEtiquetas.Rows.Add(ro)
                    cantidad -= 1
                End While
            Next
        End If

    End Sub

    ''' <summary>
    ''' Format 8 layout: only the common columns, plus FechaAlbaran; no address or company data. It
    ''' uses the same blank-row and copy-per-unit scheme as the Format 4 method.
    ''' </summary>
    Private Sub GenerarRecordsetEtiquetas8(ByVal posicion As Integer)
        Dim i As Integer
        Dim rw As DataRow
        Dim ro As DataRow
        Dim dv As DataView
        Dim f As Cyrinex.Expertis.Engine.Filter
        Dim cantidad As Integer

        CrearDTEtiquetaDatosGenerales()

        For i = 0 To posicion - 1
            rw = mdtEtiquetas.NewRow
            rw("Vacio") = True
            mdtEtiquetas.Rows.Add(rw)
        Next

        f = New Cyrinex.Expertis.Engine.Filter
        f.Add(New Cyrinex.Expertis.Engine.NumberFilterItem("CantidadMarca1", Cyrinex.Expertis.Engine.FilterOperator.GreaterThan, 0))
        dv = New DataView(CheckedRecords, f.Compose(New Cyrinex.Expertis.Engine.AdoFilterComposer), Nothing, DataViewRowState.CurrentRows)

        If Not IsNothing(dv) AndAlso dv.Count > 0 Then
            For Each objeto As DataRowView In dv
                cantidad = objeto("CantidadMarca1")
                While cantidad >= 1
                    ro = mdtEtiquetas.NewRow
                    ro("IDAlbaran") = objeto("IDAlbaran")
                    ro("SuAlbaran") = objeto("SuAlbaran")
                    ro("IDProveedor") = objeto("IDProveedor")
                    ro("DescProveedor") = objeto("DescProveedor")
                    ro("RefProveedor") = objeto("RefProveedor")
                    ro("DescRefProveedor") = objeto("DescRefProveedor")
                    ro("IDArticulo") = objeto("IDArticulo")
                    ro("DescArticulo") = objeto("DescArticulo")
                    ro("CantidadET") = objeto("CantidadMarca2")
                    ro("Lote") = objeto("Lote")
                    ro("FechaAlbaran") = objeto("FechaAlbaran")
                    ro("Vacio") = False
                    mdtEtiquetas.Rows.Add(ro)
                    cantidad -= 1
                End While
            Next
        End If
    End Sub

    ''' <summary>
    ''' Adds six conditions on every query: inclusive ranges on FechaAlbaran and IDAlbaran, and
    ''' equality on IDProveedor and IDArticulo, taking values straight from the filter controls.
    ''' </summary>
    Private Sub EtiRecepcion_QueryExecuting(ByVal sender As System.Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, cbxFechaDesde.Value, Cyrinex.Expertis.Engine.FilterType.Date)
        e.Filter.Add("FechaAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, cbxFechaHasta.Value, Cyrinex.Expertis.Engine.FilterType.Date)

        e.Filter.Add("IDAlbaran", Cyrinex.Expertis.Engine.FilterOperator.GreaterThanOrEqual, advIDAlbaranDesde.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)
        e.Filter.Add("IDAlbaran", Cyrinex.Expertis.Engine.FilterOperator.LessThanOrEqual, advIDAlbaranHasta.Value, Cyrinex.Expertis.Engine.FilterType.Numeric)

        e.Filter.Add("IDProveedor", Cyrinex.Expertis.Engine.FilterOperator.Equal, advIDProveedor.Text, Cyrinex.Expertis.Engine.FilterType.String)
        e.Filter.Add("IDArticulo", Cyrinex.Expertis.Engine.FilterOperator.Equal, advIDArticulo.Text, Cyrinex.Expertis.Engine.FilterType.String)
    End Sub

    ''' <summary>
    ''' When CantidadMarca1 is edited to a positive value and CantidadMarca2 is empty or zero,
    ''' CantidadMarca2 takes QServida. For example, with QServida 12 and CantidadMarca2 empty,
    ''' typing 2 sets CantidadMarca2 to 12. A CantidadMarca2 that is already nonzero is kept.
    ''' </summary>
    Private Sub Grid_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles Grid.UpdatingCell
        Dim Columna As String

        Columna = e.Column.Key

        ' Option Compare Text makes this key match case-insensitive.
        Select Case Columna

            Case "CantidadMarca1"
                ' An empty edit value ends the handler before the numeric comparison.
                If Not Cyrinex.Expertis.Engine.Global.Length(e.Value) > 0 Then Exit Sub
                If e.Value > 0 Then
                    ' OrElse tests for an empty value before comparing with 0, so the numeric
                    ' comparison runs only on a non-empty value.
                    If Cyrinex.Expertis.Engine.Global.Length(Me.Grid.Value("CantidadMarca2")) = 0 OrElse Me.Grid.Value("CantidadMarca2") = 0 Then
                        Me.Grid.Value("CantidadMarca2") = Me.Grid.Value("QServida")
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Whatever state the base class reports, the form is set back to Browsing.
    ''' </summary>
    Private Sub EtiRecepcion_RecordStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.RecordStateChanged
        Me.RecordsState = Cyrinex.Expertis.Engine.UI.RecordsState.Browsing
    End Sub
End Class
