Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business

Public Class frmPlanEntrega
    Private mstrIDPrograma As String
    Private mstrDescPrograma As String

    Public WriteOnly Property IDPrograma() As String
        Set(ByVal Value As String)
            mstrIDPrograma = Value
        End Set
    End Property

    Public WriteOnly Property DescPrograma() As String
        Set(ByVal Value As String)
            mstrDescPrograma = Value
        End Set
    End Property

    Private Sub frmPlanEntrega_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text &= " - [Nº Programa: " & mstrIDPrograma & " - " & mstrDescPrograma & "]"

        ' The year is set before the grid loads, so ObtenerDatos has a numeric year to filter by.
        Me.fwiYear.Value = Date.Today.Year

        LoadDateList()

        ConfigurarGrid()

        LoadDataSourceGrid()
    End Sub

    Private Sub LoadDateList()
        Dim objRow As DataRow
        Dim dtAux As New DataTable
        Dim drPC() As DataRow
        Dim drPCDesc() As DataRow
        Dim iYearMax, iYearMin, iYear As Integer
        Dim blnYearActual As Boolean

        dtAux.Clear()
        dtAux.Columns.Add("Year", GetType(Integer))

        ' Without a program ID, the year list stays empty.
        If Len(mstrIDPrograma) > 0 Then
            Dim objPCLinea As New Negocio.ProgramaLinea
            Dim dtPCLinea As DataTable

            dtPCLinea = objPCLinea.Filter(New FilterItem("IDPrograma", FilterOperator.Equal, mstrIDPrograma, FilterType.String), Nothing, Nothing)
            If dtPCLinea IsNot Nothing AndAlso dtPCLinea.Rows.Count > 0 Then
                ' drPC is ascending and drPCDesc is descending, so the first row of each gives the
                ' earliest and latest delivery year.
                drPC = dtPCLinea.Select("", "FechaEntrega ASC")
                drPCDesc = dtPCLinea.Select("", "FechaEntrega DESC")

                If drPC.Length > 0 AndAlso drPCDesc.Length > 0 Then
                    iYearMin = CDate(drPC(0)("FechaEntrega")).Year
                    iYearMax = CDate(drPCDesc(0)("FechaEntrega")).Year

                    ' There is one entry per year in the range, gaps included. An earliest year
                    ' two below the latest gives three entries.
                    For iYear = iYearMin To iYearMax
                        If iYear = Date.Today.Year Then blnYearActual = True
                        objRow = dtAux.NewRow
                        objRow("Year") = iYear
                        dtAux.Rows.Add(objRow)
                    Next

                    ' The current year is appended after the range, so the list is out of order
                    ' when that year falls outside it.
                    If Not blnYearActual Then
                        objRow = dtAux.NewRow
                        objRow("Year") = Date.Today.Year
                        dtAux.Rows.Add(objRow)
                    End If
                End If
            End If
        End If

        Me.fwiYear.DataSource = dtAux
    End Sub

    Private Sub ConfigurarGrid()
        Dim dt As DataTable
        Dim dr As DataRow
        Dim objColumn As Janus.Windows.GridEX.GridEXColumn

        'Columnas del Detallado
        With Me.jngGrid
            ' Setting the year has already loaded the data once; the columns are the ones built here.
            .RootTable.Columns.Clear()
            objColumn = New Janus.Windows.GridEX.GridEXColumn
            objColumn.Caption = "IDPrograma"
            objColumn.Key = "IDPrograma"
            objColumn.DataMember = "IDPrograma"
            objColumn.Visible = False
            .Columns.Add(objColumn)

            objColumn = New Janus.Windows.GridEX.GridEXColumn
            objColumn.Caption = "Artículo"
            objColumn.Key = "IDArticulo"
            objColumn.DataMember = "IDArticulo"
            objColumn.Width = 75
            .Columns.Add(objColumn)

            objColumn = New Janus.Windows.GridEX.GridEXColumn
            objColumn.Caption = "Descripción"
            objColumn.Key = "DescArticulo"
            objColumn.DataMember = "DescArticulo"
            objColumn.Width = 125
            .Columns.Add(objColumn)

            dt = Meses()
            If Not IsNothing(dt) Then
                For Each dr In dt.Rows
                    objColumn = New Janus.Windows.GridEX.GridEXColumn
                    objColumn.Caption = dr("DescEnum")
                    objColumn.Key = dr("NombEnum")
                    ' The bound field is "Mes" plus the enum's Value, so enum values must be 1 to
                    ' 12 to match the Mes1..Mes12 columns built in CrearEstructuraDataSource.
                    objColumn.DataMember = "Mes" & dr("Orden")
                    objColumn.FormatString = "#,0.0###"
                    objColumn.Width = 55
                    objColumn.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
                    .Columns.Add(objColumn)
                Next
            End If
            dt = Nothing

            objColumn = New Janus.Windows.GridEX.GridEXColumn
            objColumn.Caption = "Total"
            objColumn.Key = "Total"
            objColumn.DataMember = "Total"
            objColumn.FormatString = "#,0.0###"
            objColumn.Width = 70
            objColumn.HeaderAlignment = Janus.Windows.GridEX.TextAlignment.Far
            .Columns.Add(objColumn)
        End With

        objColumn = Nothing
    End Sub


    Private Function CrearEstructuraDataSource(ByVal dtDatos As DataTable) As DataTable
        Dim dt As New DataTable
        Dim objColumn As DataColumn

        With dt
            objColumn = dtDatos.Columns("IDPrograma")
            .Columns.Add(objColumn.ColumnName, objColumn.DataType)
            objColumn = dtDatos.Columns("IDArticulo")
            .Columns.Add(objColumn.ColumnName, objColumn.DataType)
            objColumn = dtDatos.Columns("DescArticulo")
            .Columns.Add(objColumn.ColumnName, objColumn.DataType)
            objColumn = dtDatos.Columns("QPendiente")
            .Columns.Add("Total", objColumn.DataType)
            ' These columns are named Mes1..Mes12 and use the same data type as QPendiente, like
            ' Total.
            For i As Integer = 1 To 12
                .Columns.Add("Mes" & i, objColumn.DataType)
            Next
        End With

        CrearEstructuraDataSource = dt

        objColumn = Nothing
    End Function

    Private Sub LoadDataSourceGrid()
        Dim dtDatos, dtGrid As DataTable
        Dim dr, drMes As DataRow
        Dim strIDArticulo As String

        dtDatos = ObtenerDatos()
        If Not IsNothing(dtDatos) AndAlso dtDatos.Rows.Count > 0 Then
            dtGrid = CrearEstructuraDataSource(dtDatos)

            dtDatos.DefaultView.Sort = "IDArticulo"

            With dtDatos
                ' Rows come back ordered by article and then month, so all rows of one article are
                ' consecutive. The grouping below depends on this order.
                Dim drs() As DataRow = dtDatos.Select(Nothing, "IDArticulo, Mes")
                For j As Integer = 0 To drs.Length - 1
                    dr = drs(j)
                    ' A new grid row starts only when the article differs from the previous source
                    ' row. Under Option Compare Text this comparison ignores case, so IDs that
                    ' differ only in case share one row.
                    If strIDArticulo <> dr("IDArticulo") Then _
                        drMes = dtGrid.NewRow
                    drMes("IDPrograma") = dr("IDPrograma")
                    drMes("IDArticulo") = dr("IDArticulo")
                    drMes("DescArticulo") = dr("DescArticulo")
                    drMes("Mes" & dr("Mes")) = dr("QPendiente")
                    ' Nz counts null quantities as zero. For example, 10 in month 3 and 5 in month
                    ' 7 give a Total of 15.
                    drMes("Total") = Nz(drMes("Total"), 0) + Nz(dr("QPendiente"), 0)

                    ' The grid row is added only after its first source row. Later rows of the
                    ' same article write into it in place, because it is already in the table.
                    If strIDArticulo <> dr("IDArticulo") Then
                        dtGrid.Rows.Add(drMes)
                        strIDArticulo = dr("IDArticulo")
                    End If
                Next
            End With

            jngGrid.DataSource = dtGrid
        Else
            jngGrid.DataSource = Nothing
        End If

        dtDatos = Nothing
    End Sub

    Private Function Meses() As DataTable
        Dim dtMeses As DataTable
        Dim dv As DataView
        Dim dr As DataRow
        Dim oEnum As New EnumData("enumcaMesAño")

        dv = oEnum.EnumView

        dtMeses = New DataTable

        With dtMeses
            .Columns.Add("NombEnum", GetType(String))
            .Columns.Add("DescEnum", GetType(String))
            .Columns.Add("Orden", GetType(Integer))

            For iMes As Integer = 0 To dv.Count - 1
                dr = .NewRow

                dr("NombEnum") = dv(iMes).Item(EnumData.MemberNameFieldKey)
                dr("DescEnum") = dv(iMes).Item("Text")
                dr("Orden") = dv(iMes).Item("Value")
                .Rows.Add(dr)
            Next

            If .Rows.Count > 0 Then _
                .DefaultView.Sort = "Orden"
        End With

        Return dtMeses
    End Function

    Private Function ObtenerDatos() As DataTable
        Dim oFilter As Filter
        Dim oBR As DataEngine
        Dim dt As DataTable

        If Length(mstrIDPrograma) > 0 Then
            ' For a non-numeric year the user is warned and Nothing is returned, which leaves the
            ' grid empty.
            If IsNumeric(Me.fwiYear.Value) Then
                oFilter = New Filter
                oFilter.Clear()
                oFilter.Add(New StringFilterItem("IDPrograma", mstrIDPrograma))
                oFilter.Add(New NumberFilterItem("Año", Me.fwiYear.Value))

                oBR = New DataEngine
                dt = oBR.Filter("vFrmProgramaPlanEntregas", oFilter, Nothing, Nothing, False, False)

                oBR = Nothing
                oFilter = Nothing
            Else
                ExpertisApp.GenerateMessage("El código de | no es válido.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, Me.fwiYear.Text)
                Me.fwiYear.Focus()
            End If
        End If

        Return dt
    End Function

    Private Sub fwiYear_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles fwiYear.ValueChanged
        ' Each year change rebuilds the grid data from the database.
        LoadDataSourceGrid()
    End Sub

    Private Sub jngGrid_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles jngGrid.FormattingRow
        Dim objColumn As Janus.Windows.GridEX.GridEXColumn

        With Me.jngGrid
            For Each objColumn In .Columns
                ' Any column between DescArticulo and Total is treated as a month. This relies on
                ' the column order built in ConfigurarGrid. The style keys come from the designer
                ' layout.
                If objColumn.Index > .Columns("DescArticulo").Index And objColumn.Index < .Columns("Total").Index Then
                    e.Row.Cells(objColumn.Index).FormatStyle = Me.jngGrid.FormatStyles("FormatMes")
                ElseIf objColumn.Index = .Columns("Total").Index Then
                    e.Row.Cells(objColumn.Index).FormatStyle = Me.jngGrid.FormatStyles("FormatTotal")
                Else
                    e.Row.Cells(objColumn.Index).FormatStyle = Me.jngGrid.FormatStyles("FormatTexto")
                End If
            Next
        End With
    End Sub
End Class
