' Shows purchase delivery-note line statistics per month for one year, grouped by a chosen report
' type, and totals each month in a summary panel. On load the year, type and three yes/no/all
' combos are filled, defaults are set and the currency labels are written. QueryExecuting checks
' the type and year, looks up the grouping columns for the type, chooses the value column (amount
' in currency A or B, or quantity served) and binds the grid to ObtenerEstadisticaCantidadesMeses;
' QueryExecuted then sums the month columns. Printing either fills formulas on the supplied report
' or, for alias "EACAD", asks for two groupings read back from the shared GeneralEstadistica
' fields and opens its own report. Option Compare Text makes string tests such as the "EACAD" and
' "Proveedor" checks case-insensitive.
Option Compare Text

Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' Grid, filter and report events (QueryExecuting, QueryExecuted, FilterCleared,
''' SetReportDesignObjects) are raised by the inherited CIMnto and handled here.
''' </summary>
Public Class CIPorAnos

#Region "FORM"

    Inherits CIMnto

    Private Sub CIPorAños_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Call CommonClasses.CommonMembers.RellenarComboAños(Me.cbxAño)
        Me.RellenarComboTipo()
        Me.LoadEnums()
        Me.LoadDiseño()
        Me.LoadValores()
    End Sub

#End Region

#Region "DETECCION DE EVENTOS PERSONALIZADOS"

    Private Sub CIPorAños_QueryExecuting(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutingEventArgs) Handles Me.QueryExecuting

        'Obliga a seleccionar un tipo de informe antes de cargar los datos del Grid
        If Me.cboTipo.Value = Nothing Then
            ' Setting e.Cancel stops the query, so the grid keeps whatever it showed before.
            ExpertisApp.GenerateMessage("Es necesario seleccionar un tipo de informe.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            cboTipo.Focus()
            e.Cancel = True

            'Obliga a Seleccionar un Año
        ElseIf Expertis.Engine.Global.Length(cbxAño.Value) = 0 Then
            ' Global.Length gives zero for an empty year value; a typed non-numeric year is
            ' already reset by cboAnio_Validating.
            ExpertisApp.GenerateMessage("Es necesario seleccionar un Año.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            e.Cancel = True
        Else
            ' Only the first returned row is used; its ID, Descripcion, GroupBy and OrderBy values
            ' are column expressions inserted into the statistics query.
            Dim dr() As DataRow = GeneralEstadistica.ObtenerIDConTipo(cboTipo.Value)
            Dim dt As DataTable

            ' With ID "a" and Descripcion "b" this yields "a AS ID1,b AS Desc1", so the grid
            ' always receives columns named ID1 and Desc1 whatever type is chosen.
            Dim dffCampoID As String = dr(0)("ID") & " AS ID1," & dr(0)("Descripcion") & " AS Desc1"
            Dim dffCampoAgrupacion As String = CType(dr(0)("GroupBy"), String)
            Dim dffCampoOrden As String = CType(dr(0)("OrderBy"), String)
            Dim dffFields As String

            ' Amount with currency A gives ImporteA, amount with currency B gives ImporteB, and
            ' quantity gives Qservida whatever currency is selected.
            If fwiImporte.Checked Then
                If fwiMonedaA.Checked = True Then
                    dffFields = "tbAlbaranCompraLinea.ImporteA"
                Else
                    dffFields = "tbAlbaranCompraLinea.ImporteB"
                End If
            Else
                dffFields = "tbAlbaranCompraLinea.Qservida"
            End If


            Dim Moneda As New Moneda
            If fwiMonedaA.Checked = True Then
                ' The abbreviation label follows the selected currency on every query;
                ' fwiCantidad_Click hides it when quantities are shown.
                lblAbrMoneda.Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA).Abreviatura

            Else
                lblAbrMoneda.Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB).Abreviatura
            End If

            Dim oAlbarancompr As New AlbaranCompraCabecera
            ' Arguments are positional, so their order must match the DataEstadisticaCantidadMeses
            ' constructor; the year and the tri-state combo values are passed as they stand.
            Dim oDatos As New AlbaranCompraCabecera.DataEstadisticaCantidadMeses(dffCampoID, dffFields, fwiTipo.Text, fwiFamilia.Text, fwiArticulo.Text, FwiProveedor.Text, fwiProvincia.Text, fwiZona.Text, fwiMercado.Text, fwiPais.Text, fwiCEE.Value, FwiExtranjero.Value, cbxAño.Value, cmbEmpresaGrupo.Value, dffCampoAgrupacion, dffCampoOrden)
            ' The returned table becomes the grid source directly; QueryExecuted then recomputes
            ' the month totals from it.
            dt = ExpertisApp.ExecuteTask(Of AlbaranCompraCabecera.DataEstadisticaCantidadMeses, DataTable)(AddressOf AlbaranCompraCabecera.ObtenerEstadisticaCantidadesMeses, oDatos)
            Grid.DataSource = dt

        End If
    End Sub

    Private Sub CIPorAños_QueryExecuted(ByVal sender As Object, ByRef e As Cyrinex.Expertis.Engine.UI.QueryExecutedEventArgs) Handles Me.QueryExecuted
        ' Totals are rebuilt after each query so the summary panel matches the rows now in the
        ' grid.
        SumaMeses()
    End Sub

    Private Sub CIPorAños_FilterCleared(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.FilterCleared

        ' Restores the same defaults as LoadDiseño and rewrites the currency A label; the report
        ' type is left as it was.
        Dim Moneda As New Moneda
        fwiCEE.Value = enumBoolean.Todos
        FwiExtranjero.Value = enumBoolean.Todos
        cmbEmpresaGrupo.Value = enumBoolean.Todos
        cbxAño.Value = DateTime.Today.Year
        fwiImporte.Checked = True
        fwiCantidad.Checked = False
        fwiMonedaA.Checked = True
        pnlMonedas.Visible = True
        lblAbrMoneda.Visible = True
        lblMonedaA.Text = " -  " & ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA).Texto
        lblMonedaA.Visible = True
        lblMonedaB.Visible = False
    End Sub

    ''' <summary>
    ''' Two paths: alias "EACAD" builds and opens its own report with two groupings, any other alias
    ''' only fills formulas on the report in e.
    ''' </summary>
    Private Sub CIPorAños_SetReportDesignObjects(ByVal sender As Object, ByVal e As ReportDesignObjectsEventArgs) Handles Me.SetReportDesignObjects

        Dim moncnv As New Moneda

        Try
            If e.Alias = "EACAD" Then

                'Obtener la agrupación desde el formulario 2 del filtro	
                Dim frsel As New frmSelAgrupacion
                ' The dialog is disposed as soon as its result is read; the two groupings are then
                ' taken from GeneralEstadistica.mAgrupacion1 and mAgrupacion2.
                Dim dlgOK As DialogResult = frsel.ShowDialog()
                frsel.Dispose()
                If dlgOK = DialogResult.OK Then

                    ' A separate Report is built here, and e.Cancel is set later so only this
                    ' report, opened through OpenReport, is shown.
                    Dim rptEACAD As New Report("EACAD")
                    ' With groupings "Familia" and "Proveedor" the title reads "FAMILIA y
                    ' PROVEEDOR".
                    rptEACAD.Formulas("TipoInforme").Text = UCase(GeneralEstadistica.mAgrupacion1) & " y " & UCase(GeneralEstadistica.mAgrupacion2)
                    ' Each filter formula is written only when its field has text, so empty
                    ' filters leave the report formula untouched.
                    If fwiTipo.TextLength > 0 Then
                        rptEACAD.Formulas("Tipo").Text = fwiTipo.Text
                    End If
                    If fwiFamilia.TextLength > 0 Then
                        rptEACAD.Formulas("Familia").Text = fwiFamilia.Text
                    End If
                    If FwiProveedor.TextLength > 0 Then
                        rptEACAD.Formulas("Proveedor").Text = FwiProveedor.Text
                    End If
                    If fwiArticulo.TextLength > 0 Then
                        rptEACAD.Formulas("Articulo").Text = fwiArticulo.Text
                    End If
                    If fwiPais.TextLength > 0 Then
                        rptEACAD.Formulas("Pais").Text = fwiPais.Text
                    End If
                    If fwiProvincia.TextLength > 0 Then
                        rptEACAD.Formulas("Provincia").Text = fwiProvincia.Text
                    End If
                    If fwiZona.TextLength > 0 Then
                        rptEACAD.Formulas("Zona").Text = fwiZona.Text
                    End If
                    If fwiMercado.TextLength > 0 Then
                        rptEACAD.Formulas("Mercado").Text = fwiMercado.Text
                    End If
                    If cbxAño.TextLength > 0 Then
                        rptEACAD.Formulas("Año").Text = cbxAño.Text
                    End If
                    If fwiMonedaA.Checked = True Then
                        rptEACAD.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf moncnv.MonedaA).Texto

                    Else
                        rptEACAD.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf moncnv.MonedaB).Texto
                    End If

                    If cmbEmpresaGrupo.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                        rptEACAD.Formulas("EmpresaGrupo").Text = cmbEmpresaGrupo.Text
                    End If

                    If fwiCEE.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                        rptEACAD.Formulas("CEE").Text = fwiCEE.Text
                    End If


                    If FwiExtranjero.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                        rptEACAD.Formulas("Extranjero").Text = FwiExtranjero.Text
                    End If

                    ' The first grouping supplies ID1/Desc1 and the second is appended as
                    ' ID2/Desc2; GroupBy and OrderBy are joined with commas, so groupings "a" and
                    ' "b" give "a,b" with the first one outermost.
                    Dim drAcad() As DataRow = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion1)
                    Dim dffCampoID As String = drAcad(0)("ID") & " AS ID1," & drAcad(0)("Descripcion") & " AS Desc1"
                    Dim dffCampoAgrupacion As String = drAcad(0)("GroupBy")
                    Dim dffCampoOrden As String = drAcad(0)("OrderBy")

                    drAcad = GeneralEstadistica.ObtenerIDConTipo(GeneralEstadistica.mAgrupacion2)
                    dffCampoID &= "," & drAcad(0)("ID") & " AS ID2," & drAcad(0)("Descripcion") & " AS Desc2"
                    dffCampoAgrupacion &= "," & drAcad(0)("GroupBy")
                    dffCampoOrden &= "," & drAcad(0)("OrderBy")

                    Dim dataSet As String
                    ' Same value-column choice as in QueryExecuting, so the report and the grid
                    ' show the same measure.
                    If fwiImporte.Checked Then
                        If fwiMonedaA.Checked = True Then
                            dataSet = "tbAlbaranCompraLinea.ImporteA"
                        Else
                            dataSet = "tbAlbaranCompraLinea.ImporteB"
                        End If
                    Else
                        dataSet = "tbAlbaranCompraLinea.Qservida"
                    End If

                    Dim oAlbar As New AlbaranCompraCabecera
                    ' Unlike QueryExecuting, the year and combo values are converted with CInt
                    ' here, which throws for non-numeric values and sends control to the catch.
                    Dim oDatos As New AlbaranCompraCabecera.DataEstadisticaCantidadMeses(dffCampoID, dataSet, fwiTipo.Text, fwiFamilia.Text, fwiArticulo.Text, FwiProveedor.Text, fwiProvincia.Text, fwiZona.Text, fwiMercado.Text, fwiPais.Text, CInt(fwiCEE.Value), CInt(FwiExtranjero.Value), CInt(cbxAño.Value), CInt(Me.cmbEmpresaGrupo.Value), dffCampoAgrupacion, dffCampoOrden)
                    Dim dt As DataTable = ExpertisApp.ExecuteTask(Of AlbaranCompraCabecera.DataEstadisticaCantidadMeses, DataTable)(AddressOf AlbaranCompraCabecera.ObtenerEstadisticaCantidadesMeses, oDatos)
                    rptEACAD.DataSource = dt
                    e.Cancel = True

                    ' The shared groupings are cleared before opening, so the next EACAD print
                    ' starts from empty values.
                    GeneralEstadistica.mAgrupacion1 = String.Empty
                    GeneralEstadistica.mAgrupacion2 = String.Empty
                    ExpertisApp.OpenReport(rptEACAD)
                Else

                    ' A dismissed dialog cancels printing without building a report.
                    e.Cancel = True

                End If
            Else

                'Tipo
                If fwiTipo.TextLength > 0 Then
                    ' Non-EACAD reports get the same filter formulas, written on the report
                    ' supplied in e.
                    e.Formulas("Tipo").Text = fwiTipo.Text
                End If

                'Familia
                If fwiFamilia.TextLength > 0 Then
                    e.Formulas("Familia").Text = fwiFamilia.Text
                End If

                'Proveedor
                If FwiProveedor.TextLength > 0 Then
                    e.Formulas("Proveedor").Text = FwiProveedor.Text
                End If

                'Articulo
                If fwiArticulo.TextLength > 0 Then
                    e.Formulas("Articulo").Text = fwiArticulo.Text
                End If

                'Pais
                If fwiPais.TextLength > 0 Then
                    e.Formulas("Pais").Text = fwiPais.Text
                End If

                'Provincia
                If fwiProvincia.TextLength > 0 Then
                    e.Formulas("Provincia").Text = fwiProvincia.Text
                End If

                'Zona
                If fwiZona.TextLength > 0 Then
                    e.Formulas("Zona").Text = fwiZona.Text
                End If

                'Mercado
                If fwiMercado.TextLength > 0 Then
                    e.Formulas("Mercado").Text = fwiMercado.Text
                End If

                If fwiMonedaA.Checked = True Then

                    e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf moncnv.MonedaA).Texto

                Else

                    e.Formulas("Moneda").Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf moncnv.MonedaB).Texto

                End If

                If Me.cmbEmpresaGrupo.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                    e.Formulas("EmpresaGrupo").Text = Me.cmbEmpresaGrupo.Text
                End If

                If Me.fwiCEE.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                    e.Formulas("CEE").Text = fwiCEE.Text
                End If

                If Me.FwiExtranjero.Value <> Cyrinex.Expertis.Business.BusinessEnum.enumBoolean.Todos Then
                    e.Formulas("Extranjero").Text = FwiExtranjero.Text
                End If

                If cbxAño.TextLength > 0 Then
                    e.Formulas("Año").Text = cbxAño.Text
                End If

                ' Here the title comes from the report type combo instead of the two groupings.
                e.Formulas("TipoInforme").Text = cboTipo.Text

            End If

        Catch ex As Exception
            ' Any failure cancels printing, clears the shared groupings so a later EACAD print is
            ' not affected, and shows the message.
            e.Cancel = True
            GeneralEstadistica.mAgrupacion1 = String.Empty
            GeneralEstadistica.mAgrupacion2 = String.Empty

            MessageBox.Show(ex.Message)
        End Try
    End Sub

#End Region

#Region " CONTROLES"

    Private Sub LoadEnums()
        ' Each tri-state combo gets its own EnumData instance built from enumBoolean.
        FwiExtranjero.DataSource = New EnumData("enumBoolean")
        fwiCEE.DataSource = New EnumData("enumBoolean")
        cmbEmpresaGrupo.DataSource = New EnumData("enumBoolean")
    End Sub

#End Region

#Region " PROTECTED "

    Private Sub LoadDiseño()
        fwiMonedaA.Checked = True
        fwiMonedaB.Checked = False
        fwiImporte.Checked = True
        fwiCantidad.Checked = False
        FwiExtranjero.Value = enumBoolean.Todos
        fwiCEE.Value = enumBoolean.Todos
        cbxAño.Value = DateTime.Today.Year
        cmbEmpresaGrupo.Value = enumBoolean.Todos
        ' January and every second month after it, plus the line total, are shown in the FSNegrita
        ' style.
        Grid.Columns("SEnero").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SMarzo").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SMayo").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SJulio").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SSeptiembre").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("SNoviembre").CellStyle = Grid.FormatStyles("FSNegrita")
        Grid.Columns("STotalLinea").CellStyle = Grid.FormatStyles("FSNegrita")
    End Sub

    ''' <summary>
    ''' Preselects the first report type when the type table has rows, then writes the currency
    ''' label for the checked currency.
    ''' </summary>
    Private Sub LoadValores()


        If Not GeneralEstadistica.dtTiposInformes Is Nothing Then
            If GeneralEstadistica.dtTiposInformes.Rows.Count > 0 Then
                Me.cboTipo.Value = GeneralEstadistica.dtTiposInformes.Rows(0)("Tipo")
            End If
        End If

        Dim Moneda As New Moneda

        ' At load LoadDiseño has already checked currency A, so the first branch is the one taken
        ' then.
        If fwiMonedaA.Checked = True Then
            lblMonedaA.Text = " -  " & ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA).Texto
            lblMonedaB.Visible = False
        ElseIf fwiMonedaB.Checked = True Then
            lblMonedaB.Text = " -  " & ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB).Texto
            lblMonedaA.Visible = False
        End If
        ' The abbreviation is always taken from currency A here; QueryExecuting replaces it with
        ' the selected currency.
        lblAbrMoneda.Text = ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA).Abreviatura
    End Sub

#End Region

#Region "ADO"

    Private Sub RellenarComboTipo()
        ' The table is kept in the shared GeneralEstadistica field so LoadValores can read its
        ' first row after the combo is bound.
        GeneralEstadistica.dtTiposInformes = ExpertisApp.ExecuteTask(Of Object, DataTable)(AddressOf AlbaranCompraCabecera.ObtenerEstadisticaACTipos, New Object)
        cboTipo.DataSource = GeneralEstadistica.dtTiposInformes
    End Sub

#End Region

#Region "METODOS"

    ''' <summary>
    ''' Adds every row's month and total columns and writes the sums to the summary panel; with no
    ''' table all fields show zero.
    ''' </summary>
    Private Function SumaMeses() As Long
        Try
            Dim dt As DataTable = CType(Grid.DataSource, DataTable)

            'Vble para sumar cada Mes 
            Dim SumaFebrero As Double
            Dim SumaMarzo As Double
            Dim SumaAbril As Double
            Dim SumaMayo As Double
            Dim SumaJunio As Double
            Dim SumaJulio As Double
            Dim SumaAgosto As Double
            Dim SumaSeptiembre As Double
            Dim SumaOctubre As Double
            Dim SumaNoviembre As Double
            Dim SumaDiciembre As Double
            Dim SumaTotal As Double
            Dim SumaEnero As Double

            Dim dr As DataRow
            ' The result stays 0 when an exception interrupts the method and becomes -1 only after
            ' the panel is filled; the caller ignores it.
            SumaMeses = 0

            If Not dt Is Nothing Then
                For Each dr In dt.Rows
                    'Suma de cada columna
                    SumaEnero += dr("SEnero")
                    ' A DBNull cell makes this addition throw; the catch shows the message and the
                    ' panel keeps its previous values.
                    SumaFebrero += dr("SFebrero")
                    SumaMarzo += dr("SMarzo")
                    SumaAbril += dr("SAbril")
                    SumaMayo += dr("SMayo")
                    SumaJunio += dr("SJunio")
                    SumaJulio += dr("SJulio")
                    SumaAgosto += dr("SAgosto")
                    SumaSeptiembre += dr("SSeptiembre")
                    SumaOctubre += dr("SOctubre")
                    SumaNoviembre += dr("SNoviembre")
                    SumaDiciembre += dr("SDiciembre")
                    SumaTotal += dr("STotalLinea")

                Next
            End If

            'Rellenar el Panel de suma
            fwiEnero.Value = SumaEnero
            fwiFebrero.Value = SumaFebrero
            fwiMarzo.Value = SumaMarzo
            fwiAbril.Value = SumaAbril
            fwiMayo.Value = SumaMayo
            fwiJunio.Value = SumaJunio
            fwiJulio.Value = SumaJulio
            fwiAgosto.Value = SumaAgosto
            fwiSeptiembre.Value = SumaSeptiembre
            fwiOctubre.Value = SumaOctubre
            fwiNoviembre.Value = SumaNoviembre
            fwiDiciembre.Value = SumaDiciembre
            fwiTotal.Value = SumaTotal
            ' -1 is the numeric value of True in Visual Basic.
            SumaMeses = -1

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Function

    ''' <summary>
    ''' A numeric year below 1000 or above 10000 (for example 99) and any non-blank non-numeric text
    ''' are replaced by the current year with a warning; a blank year is accepted here and rejected
    ''' later by QueryExecuting. e.Cancel is never set, so focus may still leave the field.
    ''' </summary>
    Private Sub cboAnio_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cbxAño.Validating
        Try
            If IsNumeric(cbxAño.Value) Then
                If (cbxAño.Value < 1000) Or (cbxAño.Value > 10000) Then
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Mensaje 1359 - El campo Año introducido no es correcto.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cbxAño.Value = DateTime.Today.Year
                End If
            Else
                If Me.cbxAño.Text.Trim <> "" Then
                    Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("Mensaje 1359 - El campo Año introducido no es correcto.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    cbxAño.Value = DateTime.Today.Year
                End If
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub fwiFamilia_SetPredefinedFilter(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.AdvSearchFilterEventArgs) Handles fwiFamilia.SetPredefinedFilter
        Try
            If fwiTipo.TextLength > 0 Then
                ' When a type is entered, the family search is limited to families with that
                ' IDTipo.
                e.Filter.Add(New StringFilterItem("IDTipo", FilterOperator.Equal, fwiTipo.Text))
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub fwiImporte_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiImporte.Click

        ' Only when currency B is hidden does clicking Amount reset to currency A and show the
        ' currency panel and labels; otherwise nothing changes here.
        If fwiMonedaB.Visible = False Then
            fwiImporte.Checked = True
            fwiMonedaA.Checked = True
            lblMonedaA.Visible = True
            lblMonedaB.Visible = False
            pnlMonedas.Visible = True
            lblAbrMoneda.Visible = True
        End If

    End Sub

    Private Sub fwiCantidad_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiCantidad.Click
        ' Choosing quantity hides the currency panel and abbreviation, since the query then uses
        ' Qservida.
        fwiImporte.Checked = False
        lblAbrMoneda.Visible = False
        pnlMonedas.Visible = False
    End Sub

    Private Sub fwiMonedaA_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiMonedaA.Click
        Dim Moneda As New Moneda
        ' Currency A and B are kept mutually exclusive by hand, each click also refreshing its own
        ' description label.
        fwiMonedaA.Checked = True
        lblMonedaA.Visible = True
        fwiMonedaB.Checked = False
        lblMonedaB.Visible = False
        lblMonedaA.Text = " -  " & ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaA).Texto
    End Sub

    Private Sub fwiMonedaB_Click1(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiMonedaB.Click

        Dim Moneda As New Moneda

        fwiMonedaA.Checked = False
        lblMonedaA.Visible = False
        fwiMonedaB.Checked = True
        lblMonedaB.Visible = True
        lblMonedaB.Text = " -  " & ExpertisApp.ExecuteTask(Of Date, MonedaInfo)(AddressOf Moneda.MonedaB).Texto
    End Sub

    Private Sub cboTipo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboTipo.ValueChanged
        If Me.cboTipo.Value = "Proveedor" Then
            Me.cmbEmpresaGrupo.Visible = True
            Me.lblEmpresaGrupo.Visible = True
        Else
            Me.cmbEmpresaGrupo.Visible = False
            Me.lblEmpresaGrupo.Visible = False
        End If
    End Sub

#End Region

End Class
