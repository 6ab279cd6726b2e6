' Shows, for each company and month, how many contracts fall into each configured age range and
' what share of that company-month total each range holds. It also launches the calculation that
' stores those figures. On load, the year and month combos are set to today and the grid is built:
' fixed identity columns, then one column set per age range read from the range table, then a
' totals set. Each grid column has a same-named column in mdtGrid. A query reads stored figures
' through a view, pivots them into one row per company, year and month, and binds the result. The
' toolbar action runs the calculation and then re-runs the query to refresh.
Option Compare Text
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.RH
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine
Imports System.ComponentModel

Public Class CITrabajadoresRangoEdad
    Inherits CIMnto

    ''' <summary>
    ''' Suffixes added to a range's IdRango to name its pair of columns, so range "R1" gets
    ''' "R1_NContratos" and "R1_Prop". CargarDatos rebuilds the same names from IdRangoEdad to place
    ''' each value.
    ''' </summary>
    Const cnNCONTRATOS As String = "_NContratos"
    Const cnPROP As String = "_Prop"

    ''' <summary>
    ''' mdtGrid holds the pivoted rows bound to the grid. mdtRangos holds the age ranges that decide
    ''' which per-range columns exist; it is read once, when the grid is built.
    ''' </summary>
    Private mdtGrid As DataTable, mdtRangos As DataTable

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

        'Agregue cualquier inicialización después de la llamada a InitializeComponent()

    End Sub

#End Region

#Region " Eventos de Formulario "
    ''' <summary>
    ''' LoadGrid runs here, before any query, so CargarDatos finds the range columns already
    ''' created.
    ''' </summary>
    Private Sub CITrabajadoresRangoEdad_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CommonMembers.RellenarComboAños(cboAño)
        LoadEnums()
        LoadToolbarActions()

        InitFilterCriteria()
        LoadGrid()
    End Sub

    Private Sub LoadEnums()
        cboMes.DataSource = General.GetMesesAño
    End Sub

    Private Sub LoadToolbarActions()
        FormActions.Add("Lanzar Cálculo", AddressOf AccionLanzarCalculo, ExpertisApp.GetIcon("data_gear.ico"))
    End Sub

    ''' <summary>
    ''' Also called when the filter is cleared, so both paths default to the current year and month.
    ''' </summary>
    Private Sub InitFilterCriteria()
        cboAño.Value = Year(Today)
        cboMes.Value = DatePart(DateInterval.Month, Today)
    End Sub
#End Region

#Region " Tratamiento de Grid "
    ''' <summary>
    ''' Order matters: ADDGridColumns creates the fixed columns and loads mdtRangos, which
    ''' ADDGridColumnsSets needs in order to add one column pair per range.
    ''' </summary>
    Private Sub LoadGrid()
        ConfigGrid()
        ADDGridColumns()
        ADDGridColumnsSets()
    End Sub
    Private Sub ConfigGrid()
        Me.Grid.AllowAddNew = InheritableBoolean.False
        Me.Grid.AllowDelete = InheritableBoolean.False
        Grid.RowHeaders = InheritableBoolean.False

        Grid.AutomaticSort = False
        Grid.RootTable.CellLayoutMode = CellLayoutMode.UseColumnSets
        Grid.RootTable.ColumnSetRowCount = 1
        Grid.RootTable.HeaderLines = 1
        Grid.RootTable.ColumnSetHeaderLines = 1
    End Sub
    ''' <summary>
    ''' Mes stays hidden but remains the month key used to match rows in CargarDatos.
    ''' </summary>
    Private Sub ADDGridColumns()
        Grid.Columns.Clear()

        mdtGrid = New DataTable

        mdtGrid.Columns.Add("IdEmpresa", GetType(String))
        Grid.Columns.Add("IdEmpresa", ColumnType.Text)
        Grid.Columns("IDEmpresa").Caption = "Empresa"


        mdtGrid.Columns.Add("DescEmpresa", GetType(String))
        Grid.Columns.Add("DescEmpresa", ColumnType.Text)
        Grid.Columns("DescEmpresa").Caption = "Desc. Empresa"


        mdtGrid.Columns.Add("Año", GetType(Integer))
        Grid.Columns.Add("Año", ColumnType.Text)

        mdtGrid.Columns.Add("Mes", GetType(Integer))
        Grid.Columns.Add("Mes", ColumnType.Text)
        Grid.Columns("Mes").Visible = False

        mdtGrid.Columns.Add("MesLetra", GetType(String))
        Grid.Columns.Add("MesLetra", ColumnType.Text)
        Grid.Columns("MesLetra").Caption = "Mes"


        '------------------------------------------------------------------------------------

        mdtRangos = New RHRangoEdad().Filter(CType(Nothing, IFilter), Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Adds the per-range and total columns to mdtGrid as well as to the grid, so it must run
    ''' before any data is loaded.
    ''' </summary>
    Private Sub ADDGridColumnsSets()
        Dim ColSet As GridEXColumnSet
        Grid.RootTable.ColumnSets.Clear()

        ColSet = Grid.RootTable.ColumnSets.Add
        ColSet.ColumnCount = 4
        ColSet.Caption = "RANGOS DE EDAD"
        ColSet.HeaderAlignment = TextAlignment.Center
        ColSet.Add(Grid.Columns("IdEmpresa"), 0, 0)
        ColSet.Add(Grid.Columns("DescEmpresa"), 0, 1)
        ColSet.Add(Grid.Columns("Año"), 0, 2)

        ColSet.Add(Grid.Columns("MesLetra"), 0, 3)

        Grid.Columns("IdEmpresa").Width = 60
        Grid.Columns("DescEmpresa").Width = 150
        Grid.Columns("Año").Width = 50
        Grid.Columns("Mes").Width = 50
        Grid.Columns("MesLetra").Width = 90

        If Not mdtRangos Is Nothing AndAlso mdtRangos.Rows.Count > 0 Then
            For Each dr As DataRow In mdtRangos.Rows
                Dim strText As String
                ' The caption depends on which bound is empty: no minimum with maximum 25 gives
                ' "Hasta 25", minimum 60 with no maximum gives "60 o más", and 25 and 40 give "25
                ' a 40".
                If Length(dr("EdadMinima")) = 0 Then
                    strText = "Hasta " & dr("EdadMaxima")
                ElseIf Length(dr("EdadMaxima")) = 0 Then
                    strText = dr("EdadMinima") & " o más"
                Else
                    strText = dr("EdadMinima") & " a " & dr("EdadMaxima")
                End If
                Dim strColName As String = dr("IdRango") & cnNCONTRATOS
                Grid.Columns.Add(strColName, ColumnType.Text)
                mdtGrid.Columns.Add(strColName, GetType(Integer))
                Grid.Columns(strColName).HeaderAlignment = TextAlignment.Center
                Grid.Columns(strColName).TextAlignment = TextAlignment.Center
                Grid.Columns(strColName).Caption = "Nº Contratos"

                Dim strColName2 As String = dr("IdRango") & cnPROP
                Grid.Columns.Add(strColName2, ColumnType.Text)
                mdtGrid.Columns.Add(strColName2, GetType(Double))
                Grid.Columns(strColName2).HeaderAlignment = TextAlignment.Center
                Grid.Columns(strColName2).TextAlignment = TextAlignment.Center
                Grid.Columns(strColName2).Caption = "%"
                ' Takes its colour from a format style named FormatStyleProporcion defined on the
                ' grid.
                Grid.Columns(strColName2).CellStyle.BackColor = Grid.FormatStyles("FormatStyleProporcion").BackColor

                ' Shows one or two decimals: 20 displays as "20.0" and 12.5 as "12.5".
                Grid.Columns(strColName2).FormatString = "#0.0#"

                ADDGridColumnsSets(strText, strColName, strColName2)

                Grid.Columns(strColName).Width = 80
                Grid.Columns(strColName2).Width = 60
            Next
        End If

        Dim colSet1 As GridEXColumnSet
        Grid.Columns.Add("TotalContratosRango", ColumnType.Text)
        Grid.Columns("TotalContratosRango").Caption = "Nº Contratos"
        Grid.Columns("TotalContratosRango").FormatString = "#0.##"
        Grid.Columns("TotalContratosRango").CellStyle.BackColor = Grid.FormatStyles("FormatStyleTotal").BackColor
        Grid.Columns("TotalContratosRango").HeaderAlignment = TextAlignment.Center
        Grid.Columns("TotalContratosRango").TextAlignment = TextAlignment.Center
        mdtGrid.Columns.Add("TotalContratosRango", GetType(Double))

        colSet1 = Grid.RootTable.ColumnSets.Add
        colSet1.ColumnCount = 1
        colSet1.Caption = "TOTALES"
        colSet1.HeaderAlignment = TextAlignment.Center
        colSet1.Add(Grid.Columns("TotalContratosRango"), 0, 0)
        Grid.Columns("TotalContratosRango").Width = 80

    End Sub

    ''' <summary>
    ''' Places one range's count and percentage side by side under the range caption.
    ''' </summary>
    Private Sub ADDGridColumnsSets(ByVal Caption As String, ByVal Col1 As String, ByVal Col2 As String)
        Dim ColSet1 As GridEXColumnSet
        ColSet1 = Grid.RootTable.ColumnSets.Add
        ColSet1.ColumnCount = 2
        ColSet1.Caption = Caption
        ColSet1.HeaderAlignment = TextAlignment.Center
        ColSet1.Add(Grid.Columns(Col1), 0, 0)
        ColSet1.Add(Grid.Columns(Col2), 0, 1)
    End Sub

#End Region

#Region " Accion Lanzar Calculo "
    ''' <summary>
    ''' Asks for confirmation only when figures are already stored, since running the calculation
    ''' replaces them.
    ''' </summary>
    Private Sub AccionLanzarCalculo()

        If Length(cboAño.Value) = 0 Or Length(cboMes.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio introducir un año y un mes.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim ejecutar As Boolean = True

        ' Confirmation is asked only when data is already stored for the chosen month.
        Dim fltrDatos As New Filter
        ' With no company chosen, the check covers every company in that month.
        If Length(advIdEmpresa.Text) > 0 Then
            fltrDatos.Add("IDEmpresa", , advIdEmpresa.Text)
        End If
        fltrDatos.Add("Año", , cboAño.Value)
        fltrDatos.Add("Mes", , cboMes.Value)
        Dim hayDatos As Boolean = New RHEmpresaRangoEdad().Filter(fltrDatos).Rows.Count > 0

        If hayDatos Then
            ' Ya existen datos para el ejercicio seleccionado
            If ExpertisApp.GenerateMessage("Se borrarán los datos existentes para el mes y año seleccionado. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                ejecutar = False
            End If
        End If

        If ejecutar Then
            Dim teci As BE.BusinessProcesses.Task(Of RHEmpresaRangoEdad.datainfoContratosRangoEdad) = AddressOf RHEmpresaRangoEdad.ContratosRangoEdad

            ' Appending String.Empty turns a missing company text into an empty string.
            Dim dinfo As New RHEmpresaRangoEdad.datainfoContratosRangoEdad(advIdEmpresa.Text & String.Empty, CInt(cboAño.Value), CInt(cboMes.Value))
            ' This flag follows the same test as the confirmation. It depends on what is stored
            ' for the chosen month, not on the rows shown by the last query.
            dinfo.BorrarDatosExistentes = hayDatos

            ExpertisApp.ExecuteTask(Of RHEmpresaRangoEdad.datainfoContratosRangoEdad)(teci, dinfo)

            ' After ExecuteTask returns, the query button is clicked in code so that
            ' QueryExecuting reloads the grid with the new figures.
            ExpertisApp.GenerateMessage("Proceso finalizado correctamente.", MessageBoxButtons.OK, MessageBoxIcon.Information)

            ' Refrescamos el grid
            ExecuteQuery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("Proceso cancelado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub
#End Region

#Region " Tratamiento de Filtro "

    ''' <summary>
    ''' Requires a year, replaces a non-numeric month with the current one, and builds the filter
    ''' only from the criteria that are not empty.
    ''' </summary>
    Private Sub CITrabajadoresRangoEdad_QueryExecuting(ByVal sender As Object, ByRef e As Engine.UI.QueryExecutingEventArgs) Handles MyBase.QueryExecuting

        ' Comprobamos que el año este informado correctamente
        If Length(cboAño.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es obligatorio seleccionar un año antes de filtrar.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Length(cboMes.Value) > 0 AndAlso Not IsNumeric(cboMes.Value) Then
            cboMes.Value = DatePart(DateInterval.Month, Today)
        End If

        Dim fltr As New Filter

        If Length(advIdEmpresa.Value) > 0 Then
            fltr.Add("IDEmpresa", , advIdEmpresa.Value)
        End If
        If Length(cboAño.Value) > 0 Then
            fltr.Add("Año", , cboAño.Value)
        End If
        If Length(cboMes.Value) > 0 Then
            fltr.Add("Mes", , cboMes.Value)
        End If

        CargarDatos(fltr)

    End Sub


    ''' <summary>
    ''' After the base class clears the filter, year and month are restored to today so the next
    ''' query still has a year.
    ''' </summary>
    Protected Overrides Sub OnFilterClearing(ByVal e As System.EventArgs)
        MyBase.OnFilterClearing(e)

        InitFilterCriteria()
    End Sub


    ''' <summary>
    ''' Builds one row per company, year and month, holding each range's count, its percentage of
    ''' the month total, and a running total.
    ''' </summary>
    Private Sub CargarDatos(ByVal filtro As Filter)
        ' Covers a query that fires before the grid was built.
        If mdtGrid Is Nothing Then
            LoadGrid()
        End If
        mdtGrid.Rows.Clear()

        Dim dtEmps As DataTable = General.FilterConProfiler("RHEmpresaRangoEdad", "vCIRHRangoEdad", filtro)

        If Not dtEmps Is Nothing AndAlso dtEmps.Rows.Count > 0 Then
            ' Primero ordeno los datos por empresa, año, mes y rango de edad
            Dim drs As DataRow() = dtEmps.Select(String.Empty, "IdEmpresa, Año, Mes, IdRangoEdad")

            ' The sort sets the row order in the grid, because a row is added the first time its
            ' company-month appears.
            For i As Integer = 0 To drs.Length - 1
                Dim dr As DataRow = drs(i)

                Dim filtroEI As New Filter
                filtroEI.Add("IdEmpresa", , dr("IDEmpresa"))
                filtroEI.Add("Año", , dr("Año"))
                filtroEI.Add("Mes", , dr("Mes"))

                Dim driEI As DataRow() = mdtGrid.Select(filtroEI.Compose(New AdoFilterComposer))

                ' The total is summed over all stored RHEmpresaRangoEdad rows for this company and
                ' month, not only those the view returned. For example, counts of 30, 60 and 30
                ' give iTotal 120, so the first range shows 25.
                Dim iTotal As Integer = CInt(New RHEmpresaRangoEdad().Filter(CType(Nothing, IFilter), Nothing, Nothing).Compute("SUM(NumContratos)", filtroEI.Compose(New AdoFilterComposer)))

                If driEI.Length > 0 Then
                    driEI(0).Item(dr("IdRangoEdad") & cnNCONTRATOS) = dr("NumContratos")
                    driEI(0).Item(dr("IdRangoEdad") & cnPROP) = CDbl((dr("NumContratos") / iTotal) * 100)
                    ' Grows by each range's count, so after the three ranges above it holds 120.
                    driEI(0)("TotalContratosRango") += dr("NumContratos")
                Else
                    Dim row As DataRow = mdtGrid.NewRow

                    row("IdEmpresa") = dr("IdEmpresa")
                    row("DescEmpresa") = dr("DescEmpresa")
                    row("Año") = dr("Año")
                    row("Mes") = dr("Mes")
                    ' The month name is for display only; Mes keeps the number used for matching.
                    row("MesLetra") = CommonMembers.RecuperarDescripcionEnumerado("enumcamesaño", CInt(dr("Mes")))

                    row.Item(dr("IdRangoEdad") & cnNCONTRATOS) = dr("NumContratos")
                    row.Item(dr("IdRangoEdad") & cnPROP) = CDbl((dr("NumContratos") / iTotal) * 100)
                    row("TotalContratosRango") = dr("NumContratos")

                    mdtGrid.Rows.Add(row)
                End If
            Next

        End If

        ' Relleno a cero las columnas que no tienen valor
        For Each dr As DataRow In mdtGrid.Rows
            ' A range with no stored figure would stay DBNull, so every such cell in every column
            ' is set to 0.
            For Each dco As DataColumn In mdtGrid.Columns
                If dr(dco.ColumnName) Is DBNull.Value Then
                    dr(dco.ColumnName) = 0
                End If
            Next
        Next


        Grid.DataSource = mdtGrid
    End Sub

#End Region

#Region " Validaciones "
    ''' <summary>
    ''' Cancelling keeps focus on the combo while the value falls back to the current month.
    ''' </summary>
    Private Sub cboMes_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles cboMes.Validating
        If Length(cboMes.Text) > 0 AndAlso Not IsNumeric(cboMes.Value) Then
            e.Cancel = True
            cboMes.Value = DatePart(DateInterval.Month, Today)
        End If
    End Sub

#End Region

End Class
