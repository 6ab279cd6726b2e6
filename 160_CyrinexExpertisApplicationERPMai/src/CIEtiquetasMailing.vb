' Searches a database view and builds mailing labels from its rows, then prints the labels the
' user checks. On each query, the QueryExecuting handler turns the form's text boxes, combos and
' checkboxes into a filter. It runs that filter itself against vFrmCIEtiquetasMailing, sorted by
' Codigo, and cancels the base query. tratarTablaDireccion then reshapes the raw rows in dt into
' dtRes, a table with fixed columns that is bound to the grid and reused for every search. The
' print action sends only the checked grid rows to the ETIMAIL report.
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE

Public Class CIEtiquetasMailing
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    ''' <summary>
    ''' Raw rows from the last view query; only tratarTablaDireccion reads them.
    ''' </summary>
    Dim dt As DataTable
    ''' <summary>
    ''' One instance kept for the life of the form: each query clears and refills it instead of
    ''' replacing it, so its columns, including the check column added on the first search, persist.
    ''' </summary>
    Dim dtRes As New DataTable


    Private Sub CIEtiquetasMailing_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        ' CIMnto runs its first query while loading, before the Load handler below.
        iniciarDTresultado()
        ' Clearing this shared table also empties what the grid shows, so a search with no
        ' matching rows, which skips the rebinding below, leaves the grid empty.
        dtRes.Clear()

        ' Each group is built with Or, so a record passes a group when any of its checked flags is
        ' true; the two groups are added to e.Filter as separate items.
        Dim filtroOR As New Filter(FilterUnionOperator.Or)
        Dim filtroPreOR As New Filter(FilterUnionOperator.Or)
        'Aplicamos los filtros que hay sin tipos

        If advIDZona.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IDZona", FilterOperator.Equal, advIDZona.Value))
        End If

        If advIDMercado.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("IDMercado", FilterOperator.Equal, advIDMercado.Value))
        End If

        If txtCodigo.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("Codigo", "%" & txtCodigo.Text & "%"))
        End If

        If txtNombre.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("Descripcion", "%" & txtNombre.Text & "%"))
        End If

        ' Town text is tested against both the header and the address column; business name and
        ' province below follow the same pattern.
        If txtPoblacion.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("PoblacionCab", "%" & txtPoblacion.Text & "%"))
        End If

        If txtPoblacion.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("PoblacionDir", "%" & txtPoblacion.Text & "%"))
        End If

        If txtRazonSocial.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("RazonSocialCab", "%" & txtRazonSocial.Text & "%"))
        End If

        If txtRazonSocial.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("RazonSocialDir", "%" & txtRazonSocial.Text & "%"))
        End If

        If txtProvincia.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("ProvinciaCab", "%" & txtProvincia.Text & "%"))
        End If

        If txtProvincia.TextLength > 0 Then
            e.Filter.Add(New LikeFilterItem("ProvinciaDir", "%" & txtProvincia.Text & "%"))
        End If

        ' The two type combos can be used together: one excludes a type and the other requires
        ' one.
        If cbxTipoDistinto.TextBox.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("Tipo", FilterOperator.NotEqual, cbxTipoDistinto.Value))
        End If

        If cbxTipoIgual.TextBox.TextLength > 0 Then
            e.Filter.Add(New StringFilterItem("Tipo", FilterOperator.Equal, cbxTipoIgual.Value))
        End If

        e.Filter.Add(filtradoTipos(filtroOR))
        e.Filter.Add(filtradoPredeterminados(filtroPreOR))


        Dim engine As New DataEngine
        ' Sorting by Codigo keeps rows with equal codes together, which tratarTablaDireccion
        ' relies on to write one header row per code.
        dt = engine.Filter("vFrmCIEtiquetasMailing", e.Filter.InnerFilter, Nothing, "Codigo", False, False)

        If Not IsNothing(dt) Then
            If dt.Rows.Count > 0 Then
                'Editar la tabla
                dtRes = tratarTablaDireccion()
                ' The guard stops a second check column being added, since dtRes keeps its columns
                ' between searches.
                If Not dtRes.Columns.Contains("Expertis.CheckValue") Then
                    Grid.AddCheckColumnToDataSource(dtRes, Nothing)
                End If
                Grid.DataSource = dtRes
            End If
        End If

        ' Marks the base query as cancelled; the grid's rows come only from the DataEngine call
        ' above.
        e.Cancel = True

        ' The buttons are enabled after every search, including one that returns no rows.
        ClearFilter.Enabled = InheritableBoolean.True
        CheckAll.Enabled = InheritableBoolean.True
        UncheckAll.Enabled = InheritableBoolean.True
        Export.Enabled = InheritableBoolean.True
        ShowAllCheckedItems.Enabled = InheritableBoolean.True
        ExecuteActions.Enabled = InheritableBoolean.True


    End Sub

    Private Sub CIEtiquetasMailing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadActions()

        ' Calling this again here does nothing if the first query already built the columns,
        ' because iniciarDTresultado returns early.
        iniciarDTresultado()

        RellenarComboTipo(Me.cbxTipoDistinto)
        RellenarComboTipo(Me.cbxTipoIgual)

    End Sub

    ''' <summary>
    ''' Resets the checkboxes that drive both the Or groups and which rows tratarTablaDireccion
    ''' writes; with all of them cleared, the next search yields an empty grid.
    ''' </summary>
    Private Sub CIEtiquetasMailing_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared
        txtNombre.Text = String.Empty
        txtPoblacion.Text = String.Empty
        txtProvincia.Text = String.Empty
        chxEnvio.Checked = False
        chxGiro.Checked = False
        chxFactura.Checked = False
        chxPreFactura.Checked = False
        chxPreEnvio.Checked = False
        chxPreGiro.Checked = False
        chxGeneral.Checked = False

    End Sub

    'Gestion de Datatables
    Private Function tratarTablaDireccion() As DataTable
        ' Each source row gives an address row from the Dir columns when any address-type box is
        ' checked. It also gives a header row from the Cab columns when chxGeneral is checked and
        ' the code differs from the last header written. For example, codes A, A, B with Envio and
        ' General checked give A-address 0, A-header 1, A-address 2, B-address 3, B-header 4.
        Dim dr As DataRow
        Dim cod As String = String.Empty
        Dim i As Integer = 0
        For Each dr In dt.Rows
            If chxEnvio.Checked = True OrElse chxFactura.Checked = True OrElse chxGiro.Checked = True OrElse chxPreEnvio.Checked = True OrElse chxPreFactura.Checked = True OrElse chxPreGiro.Checked = True Then
                Dim drRes As DataRow = dtRes.NewRow
                ' ID is one running counter across both kinds of row, stored as text like every
                ' other column.
                drRes("ID") = i
                ' Concatenating with an empty string turns DBNull values into empty text.
                drRes("Codigo") = dr("Codigo") & String.Empty
                drRes("Descripcion") = dr("Descripcion") & String.Empty
                drRes("RazonSocial") = dr("RazonSocialDir") & String.Empty
                drRes("Direccion") = dr("DireccionDir") & String.Empty
                drRes("CodPostal") = dr("CodPostalDir") & String.Empty
                drRes("Poblacion") = dr("PoblacionDir") & String.Empty
                drRes("Provincia") = dr("ProvinciaDir") & String.Empty
                drRes("Pais") = dr("DescPaisDir") & String.Empty
                dtRes.Rows.Add(drRes)
                i = i + 1
            End If

            If chxGeneral.Checked AndAlso cod <> dr("Codigo") Then
                Dim drResGeneral As DataRow = dtRes.NewRow
                drResGeneral("ID") = i
                drResGeneral("Codigo") = dr("Codigo") & String.Empty
                drResGeneral("Descripcion") = dr("Descripcion") & String.Empty
                drResGeneral("RazonSocial") = dr("RazonSocialCab") & String.Empty
                drResGeneral("Direccion") = dr("DireccionCab") & String.Empty
                drResGeneral("CodPostal") = dr("CodPostalCab") & String.Empty
                drResGeneral("Poblacion") = dr("PoblacionCab") & String.Empty
                drResGeneral("Provincia") = dr("ProvinciaCab") & String.Empty
                drResGeneral("Pais") = dr("DescPaisCab") & String.Empty
                dtRes.Rows.Add(drResGeneral)
                i = i + 1
                ' Remembering the code limits header rows to one for each run of equal codes.
                cod = dr("Codigo")
            End If

        Next

        Return dtRes

    End Function

    Private Sub iniciarDTresultado()
        ' Returns early once columns exist, so the calls from Load and from every query keep the
        ' same schema.
        If dtRes.Columns.Count > 0 Then Exit Sub
        dtRes.Columns.Add("ID", GetType(String))
        dtRes.Columns.Add("Codigo", GetType(String))
        dtRes.Columns.Add("Descripcion", GetType(String))
        dtRes.Columns.Add("RazonSocial", GetType(String))
        dtRes.Columns.Add("Direccion", GetType(String))
        dtRes.Columns.Add("CodPostal", GetType(String))
        dtRes.Columns.Add("Poblacion", GetType(String))
        dtRes.Columns.Add("Provincia", GetType(String))
        dtRes.Columns.Add("Pais", GetType(String))
    End Sub

    ''' <summary>
    ''' Clears the group it is given and adds one flag test for each checked box. The value passed
    ''' is always True because each add sits inside its own check, and with no box checked the group
    ''' comes back empty.
    ''' </summary>
    Private Function filtradoTipos(ByVal filtroOR As Filter) As Filter
        filtroOR.Clear()

        If chxEnvio.Checked Then

            filtroOR.Add(New Expertis.Engine.BooleanFilterItem("Envio", chxEnvio.Checked))
        End If

        If chxFactura.Checked Then
            filtroOR.Add(New Expertis.Engine.BooleanFilterItem("Factura", chxFactura.Checked))
        End If

        If chxGiro.Checked Then
            filtroOR.Add(New Expertis.Engine.BooleanFilterItem("Giro", chxGiro.Checked))
        End If

        Return filtroOR

    End Function

    ''' <summary>
    ''' Works like filtradoTipos, but for the default-address flags.
    ''' </summary>
    Private Function filtradoPredeterminados(ByVal filtroPreOR As Filter) As Filter
        filtroPreOR.Clear()

        If chxPreEnvio.Checked Then
            filtroPreOR.Add(New Expertis.Engine.BooleanFilterItem("PredeterminadaEnvio", chxPreEnvio.Checked))
        End If

        If chxPreFactura.Checked Then
            filtroPreOR.Add(New Expertis.Engine.BooleanFilterItem("PredeterminadaFactura", chxPreFactura.Checked))
        End If

        If chxPreGiro.Checked Then
            filtroPreOR.Add(New Expertis.Engine.BooleanFilterItem("PredeterminadaGiro", chxPreGiro.Checked))
        End If

        Return filtroPreOR

    End Function

    'Metodos para la impresion de las etiquetas
    Private Sub LoadActions()
        ' Ties the caption shown in the form's actions to ImprimirEtiquetas.
        FormActions.Add("Imprimir Etiquetas", AddressOf ImprimirEtiquetas)
    End Sub
    'Imprime las etiquetas chequeadas
    Private Sub ImprimirEtiquetas()
        ' Only the checked grid rows reach the ETIMAIL report; the local dt hides the field of the
        ' same name.
        If Grid.CheckedRecordsCount > 0 Then
            Dim dt As DataTable = Grid.CheckedRecords
            Dim reportConsulta As New Report("ETIMAIL")
            reportConsulta.DataSource = dt
            ExpertisApp.OpenReport(reportConsulta)
        End If
        ' Checks are cleared even when nothing was printed.
        Grid.UnCheckAllRecords()
    End Sub

    ''' <summary>
    ''' Gives each combo its own new one-column table holding three fixed type names.
    ''' </summary>
    Public Sub RellenarComboTipo(ByRef cbtipo As Expertis.Engine.UI.ComboBox)


        Dim dr As DataRow
        Dim drRes As DataTable = New DataTable
        drRes.Columns.Add("Tipo", GetType(String))

        dr = drRes.NewRow
        dr("Tipo") = "Cliente"
        drRes.Rows.Add(dr)

        dr = drRes.NewRow
        dr("Tipo") = "Proveedor"
        drRes.Rows.Add(dr)

        dr = drRes.NewRow
        dr("Tipo") = "Representante"
        drRes.Rows.Add(dr)


        ' AcceptChanges marks the added rows as unchanged before binding.
        drRes.AcceptChanges()

        ' An empty display member is passed, since the table has only the Tipo column.
        cbtipo.SetDataBinding(drRes, "")


    End Sub

End Class
