' Compares the component cost breakdown of one parent article between two historical cost
' calculations and shows the differences line by line in a grid. When the form loads, LoadERPData
' fetches the history rows for both calculation dates in one request. GridDatatable splits those
' rows by date and pairs components by IDEstrComp, and Desviacion subtracts the MDTEFechaUltimo
' figures from the MDTEFechaStd figures. Each grid row holds three blocks of the same nine
' measures: standard, last and deviation. The caller must set MStrArticulo, MDTEFechaStd and
' MDTEFechaUltimo before the form loads, and the formatting handler then colours each deviation
' cell by its sign.
Option Compare Text

Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Application.ERP.CommonClasses

Public Class frmDesviacion
    Inherits Cyrinex.Expertis.Engine.UI.FormBase

    ''' <summary>
    ''' Calculation date whose rows fill the first column block. LoadERPData and GridDatatable both
    ''' read it, so it must be assigned before the form's Load event runs.
    ''' </summary>
    Public MDTEFechaStd As DateTime
    ''' <summary>
    ''' Calculation date whose rows fill the second column block. Deviations are computed as the
    ''' MDTEFechaStd value minus this date's value.
    ''' </summary>
    Public MDTEFechaUltimo As DateTime
    ''' <summary>
    ''' Parent article whose cost history is compared. LoadERPData fetches nothing when this guard
    ''' fails, and the grid then stays unbound.
    ''' </summary>
    Public MStrArticulo As String
    ''' <summary>
    ''' Set by GridDatatable and read by LoadERPData right after it. It becomes False when the
    ''' MDTEFechaUltimo calculation contains a structure line that the MDTEFechaStd calculation
    ''' lacks, and that causes LblInfo to be shown.
    ''' </summary>
    Private MBlnEstrucComp As Boolean

#Region " UDT"

    ''' <summary>
    ''' Holds the per-measure differences for one component pair, always in the order first row
    ''' minus second row as produced by Desviacion.
    ''' </summary>
    Private Structure UDTDesviacion
        Dim DblCantidad As Double
        Dim DblAcumulada As Double
        Dim DblMerma As Double
        Dim DblCosteStdA As Double
        Dim DblCosteMatStdA As Double
        Dim DblCosteOpeStdA As Double
        Dim DblCosteExtStdA As Double
        Dim DblCosteVarStdA As Double
        Dim DblCosteTotal As Double
    End Structure

#End Region

#Region " Constructores "

    Public Sub New()
        MyBase.New()

        'El Diseñador de Windows Forms requiere esta llamada.
        InitializeComponent()

    End Sub

#End Region

#Region " Funciones auxiliares "

    ''' <summary>
    ''' Subtracts each of the nine measures of DrUlt from the matching measure of DrStd through
    ''' late-bound arithmetic on the column values. Both rows must therefore expose these nine
    ''' column names. For example, a CosteTotal of 10 in DrStd and 7.5 in DrUlt gives a
    ''' DblCosteTotal of 2.5.
    ''' </summary>
    Private Function Desviacion(ByVal DrStd As DataRow, ByVal DrUlt As DataRow) As UDTDesviacion
        Dim TDesv As UDTDesviacion

        TDesv.DblCantidad = DrStd.Item("Cantidad") - DrUlt.Item("Cantidad")
        TDesv.DblAcumulada = DrStd.Item("CantidadAcumulada") - DrUlt.Item("CantidadAcumulada")
        TDesv.DblMerma = DrStd.Item("Merma") - DrUlt.Item("Merma")
        TDesv.DblCosteStdA = DrStd.Item("CosteStdA") - DrUlt.Item("CosteStdA")
        TDesv.DblCosteMatStdA = DrStd.Item("CosteMatStdA") - DrUlt.Item("CosteMatStdA")
        TDesv.DblCosteOpeStdA = DrStd.Item("CosteOpeStdA") - DrUlt.Item("CosteOpeStdA")
        TDesv.DblCosteExtStdA = DrStd.Item("CosteExtStdA") - DrUlt.Item("CosteExtStdA")
        TDesv.DblCosteVarStdA = DrStd.Item("CosteVarStdA") - DrUlt.Item("CosteVarStdA")
        TDesv.DblCosteTotal = DrStd.Item("CosteTotal") - DrUlt.Item("CosteTotal")

        Return TDesv
    End Function

    ''' <summary>
    ''' Builds the empty result schema. The unsuffixed columns hold the MDTEFechaStd values, the
    ''' columns with suffix 2 hold the MDTEFechaUltimo values, and the columns with suffix 3 hold
    ''' their difference. Every block keeps the same nine measures in the same order, and the grid
    ''' columns and GridDesv_FormattingRow refer to these exact names.
    ''' </summary>
    Private Function LoadNewDatatable() As DataTable
        Dim DTbDesv As New DataTable

        DTbDesv.Columns.Add("IDComponente", GetType(String))
        DTbDesv.Columns.Add("DescComponente", GetType(String))

        DTbDesv.Columns.Add("Cantidad", GetType(Double))
        DTbDesv.Columns.Add("CantidadAcumulada", GetType(Double))
        DTbDesv.Columns.Add("Merma", GetType(Double))
        DTbDesv.Columns.Add("CosteStdA", GetType(Double))
        DTbDesv.Columns.Add("CosteMatStdA", GetType(Double))
        DTbDesv.Columns.Add("CosteOpeStdA", GetType(Double))
        DTbDesv.Columns.Add("CosteExtStdA", GetType(Double))
        DTbDesv.Columns.Add("CosteVarStdA", GetType(Double))
        DTbDesv.Columns.Add("CosteTotal", GetType(Double))

        DTbDesv.Columns.Add("Cantidad2", GetType(Double))
        DTbDesv.Columns.Add("CantidadAcumulada2", GetType(Double))
        DTbDesv.Columns.Add("Merma2", GetType(Double))
        DTbDesv.Columns.Add("CosteStdA2", GetType(Double))
        DTbDesv.Columns.Add("CosteMatStdA2", GetType(Double))
        DTbDesv.Columns.Add("CosteOpeStdA2", GetType(Double))
        DTbDesv.Columns.Add("CosteExtStdA2", GetType(Double))
        DTbDesv.Columns.Add("CosteVarStdA2", GetType(Double))
        DTbDesv.Columns.Add("CosteTotal2", GetType(Double))

        DTbDesv.Columns.Add("Cantidad3", GetType(Double))
        DTbDesv.Columns.Add("CantidadAcumulada3", GetType(Double))
        DTbDesv.Columns.Add("Merma3", GetType(Double))
        DTbDesv.Columns.Add("CosteStdA3", GetType(Double))
        DTbDesv.Columns.Add("CosteMatStdA3", GetType(Double))
        DTbDesv.Columns.Add("CosteOpeStdA3", GetType(Double))
        DTbDesv.Columns.Add("CosteExtStdA3", GetType(Double))
        DTbDesv.Columns.Add("CosteVarStdA3", GetType(Double))
        DTbDesv.Columns.Add("CosteTotal3", GetType(Double))

        DTbDesv.Columns.Add("Nivel", GetType(Integer))
        DTbDesv.Columns.Add("Tipo", GetType(String))

        Return DTbDesv
    End Function

    ''' <summary>
    ''' Turns the fetched history into one grid row per component. It first copies each date's rows
    ''' into its own table, then walks the standard rows, and finally adds any MDTEFechaUltimo-only
    ''' components. When either date guard fails, the returned table has the full schema but no
    ''' rows.
    ''' </summary>
    Private Function GridDatatable(ByVal DtArtCoste As DataTable) As DataTable
        Dim DtCosteStd As DataTable = Nothing
        Dim DtCosteUlt As DataTable = Nothing

        Dim TDesv As UDTDesviacion
        Dim DrComUlt() As DataRow
        Dim DrrCosteUlt As DataRow

        Dim DrCompStd() As DataRow
        Dim DrComp1 As DataRow
        Dim DrComp2 As DataRow
        Dim DrComp3 As DataRow
        Dim DrComp4() As DataRow

        Dim DrCompUlt() As DataRow

        Dim DrCompStd2() As DataRow

        Dim DTbDesv As DataTable

        If Length(MDTEFechaUltimo) > 0 Then
            'Instanciando el datatable
            DtCosteUlt = DtArtCoste.Clone()

            ' The date is concatenated into a DataTable expression as a quoted literal, so only
            ' rows whose FechaCalculo equals this value are kept.
            DrComUlt = DtArtCoste.Select("FechaCalculo = '" & MDTEFechaUltimo & "'")

            If DrComUlt.Length > 0 Then
                For Each DrrCosteUlt In DrComUlt
                    DtCosteUlt.Rows.Add(DrrCosteUlt.ItemArray)
                Next
            End If
        End If

        If Length(MDTEFechaStd) > 0 Then
            'Instanciando el datatable
            DtCosteStd = DtArtCoste.Clone()

            DrCompStd = DtArtCoste.Select("FechaCalculo = '" & MDTEFechaStd & "'")

            If DrCompStd.Length > 0 Then
                For Each DrComp1 In DrCompStd
                    DtCosteStd.Rows.Add(DrComp1.ItemArray)
                Next
            End If
        End If

        DTbDesv = LoadNewDatatable()

        ' A comparison needs both date tables. When either is Nothing, no rows are added and
        ' MBlnEstrucComp keeps its previous value.
        If Not DtCosteStd Is Nothing AndAlso _
            Not DtCosteUlt Is Nothing Then

            ' Loads the item-type value list into the grid's Tipo column before the rows are
            ' bound.
            EnumData.PopulateValueList("enumacsTipoArticulo", GridDesv.Columns.Item("Tipo"))

            ' An empty filter with the sort "Nivel" returns all standard rows in ascending level
            ' order, which is the order the grid rows are added in.
            DrCompStd2 = DtCosteStd.Select("", "Nivel")

            For Each DrComp2 In DrCompStd2
                ' Rows with Nivel 0 or below are skipped, so only component levels appear in the
                ' comparison.
                If DrComp2.Item("Nivel") > 0 Then
                    Dim DrLinea As DataRow = DTbDesv.NewRow()

                    DrLinea.Item("IDComponente") = DrComp2.Item("IDComponente")
                    ' The description is read from the first row that the Articulo primary-key
                    ' lookup returns for the component.
                    DrLinea.Item("DescComponente") = (New Articulo).SelOnPrimaryKey(DrComp2.Item("IDComponente")).Rows.Item(0).Item("DescArticulo")
                    DrLinea.Item("Cantidad") = DrComp2.Item("Cantidad")
                    DrLinea.Item("CantidadAcumulada") = DrComp2.Item("CantidadAcumulada")
                    DrLinea.Item("Merma") = DrComp2.Item("Merma")
                    DrLinea.Item("CosteStdA") = DrComp2.Item("CosteStdA")
                    DrLinea.Item("CosteMatStdA") = DrComp2.Item("CosteMatStdA")
                    DrLinea.Item("CosteOpeStdA") = DrComp2.Item("CosteOpeStdA")
                    DrLinea.Item("CosteExtStdA") = DrComp2.Item("CosteExtStdA")
                    DrLinea.Item("CosteVarStdA") = DrComp2.Item("CosteVarStdA")
                    DrLinea.Item("CosteTotal") = DrComp2.Item("CosteTotal")
                    DrLinea.Item("Nivel") = DrComp2.Item("Nivel")

                    DrLinea.Item("Tipo") = CommonMembers.RecuperarDescripcionEnumerado("enumacstipoarticulo", CInt(DrComp2.Item("Tipo")))

                    ' Pairs the standard row with the MDTEFechaUltimo row of the same structure
                    ' line. IDEstrComp is written into the expression unquoted, and only the first
                    ' match is used.
                    DrCompUlt = DtCosteUlt.Select("IDEstrComp = " & DrComp2.Item("IDEstrComp"))

                    ' Without a match, blocks 2 and 3 stay DBNull. GridDesv_FormattingRow relies
                    ' on this and skips the row when Cantidad3 is null.
                    If DrCompUlt.Length > 0 Then
                        DrLinea.Item("Cantidad2") = DrCompUlt(0).Item("Cantidad")
                        DrLinea.Item("CantidadAcumulada2") = DrCompUlt(0).Item("CantidadAcumulada")
                        DrLinea.Item("Merma2") = DrCompUlt(0).Item("Merma")
                        DrLinea.Item("CosteStdA2") = DrCompUlt(0).Item("CosteStdA")
                        DrLinea.Item("CosteMatStdA2") = DrCompUlt(0).Item("CosteMatStdA")
                        DrLinea.Item("CosteOpeStdA2") = DrCompUlt(0).Item("CosteOpeStdA")
                        DrLinea.Item("CosteExtStdA2") = DrCompUlt(0).Item("CosteExtStdA")
                        DrLinea.Item("CosteVarStdA2") = DrCompUlt(0).Item("CosteVarStdA")
                        DrLinea.Item("CosteTotal2") = DrCompUlt(0).Item("CosteTotal")

                        TDesv = Desviacion(DrComp2, DrCompUlt(0))

                        DrLinea.Item("Cantidad3") = TDesv.DblCantidad
                        DrLinea.Item("CantidadAcumulada3") = TDesv.DblAcumulada
                        DrLinea.Item("Merma3") = TDesv.DblMerma
                        DrLinea.Item("CosteStdA3") = TDesv.DblCosteStdA
                        DrLinea.Item("CosteMatStdA3") = TDesv.DblCosteMatStdA
                        DrLinea.Item("CosteOpeStdA3") = TDesv.DblCosteOpeStdA
                        DrLinea.Item("CosteExtStdA3") = TDesv.DblCosteExtStdA
                        DrLinea.Item("CosteVarStdA3") = TDesv.DblCosteVarStdA
                        DrLinea.Item("CosteTotal3") = TDesv.DblCosteTotal
                    End If

                    DTbDesv.Rows.Add(DrLinea)
                End If
            Next

            ' The structures are assumed to match until the next loop finds a MDTEFechaUltimo line
            ' that is absent from the standard calculation.
            MBlnEstrucComp = True

            If Not DtCosteUlt Is Nothing AndAlso DtCosteUlt.Rows.Count > 0 Then
                For Each DrComp3 In DtCosteUlt.Select()
                    If DrComp3.Item("Nivel") > 0 Then
                        ' Reverse check: looks for this MDTEFechaUltimo structure line among the
                        ' standard rows. Lines that are found were already added by the first loop
                        ' and are skipped here.
                        DrComp4 = DtCosteStd.Select("IDEstrComp = " & DrComp3.Item("IDEstrComp"))

                        If DrComp4.Length = 0 Then
                            MBlnEstrucComp = False

                            ' Adds a row for a component that exists only in the MDTEFechaUltimo
                            ' calculation. Its standard block is set to zero so that the deviation
                            ' can still be computed.
                            Dim DrLineaUlt As DataRow = DTbDesv.NewRow()

                            DrLineaUlt.Item("IDComponente") = DrComp3.Item("IDComponente")
                            DrLineaUlt.Item("Cantidad") = 0
                            DrLineaUlt.Item("CantidadAcumulada") = 0
                            DrLineaUlt.Item("Merma") = 0
                            DrLineaUlt.Item("CosteStdA") = 0
                            DrLineaUlt.Item("CosteMatStdA") = 0
                            DrLineaUlt.Item("CosteOpeStdA") = 0
                            DrLineaUlt.Item("CosteExtStdA") = 0
                            DrLineaUlt.Item("CosteVarStdA") = 0
                            DrLineaUlt.Item("CosteTotal") = 0
                            DrLineaUlt.Item("Tipo") = CommonMembers.RecuperarDescripcionEnumerado("enumacsTipoArticulo", CInt(DrComp3.Item("Tipo")))
                            DrLineaUlt.Item("Nivel") = DrComp3.Item("Nivel")

                            DrLineaUlt.Item("Cantidad2") = DrComp3.Item("Cantidad")
                            DrLineaUlt.Item("CantidadAcumulada2") = DrComp3.Item("CantidadAcumulada")
                            DrLineaUlt.Item("Merma2") = DrComp3.Item("Merma")
                            DrLineaUlt.Item("CosteStdA2") = DrComp3.Item("CosteStdA")
                            DrLineaUlt.Item("CosteMatStdA2") = DrComp3.Item("CosteMatStdA")
                            DrLineaUlt.Item("CosteOpeStdA2") = DrComp3.Item("CosteOpeStdA")
                            DrLineaUlt.Item("CosteExtStdA2") = DrComp3.Item("CosteExtStdA")
                            DrLineaUlt.Item("CosteVarStdA2") = DrComp3.Item("CosteVarStdA")
                            DrLineaUlt.Item("CosteTotal2") = DrComp3.Item("CosteTotal")

                            ' The new row with its zero standard block is passed as the first
                            ' argument, so every deviation is the negated MDTEFechaUltimo value.
                            ' For example, a MDTEFechaUltimo CosteTotal of 12.5 gives a
                            ' CosteTotal3 of -12.5, which is shown in red.
                            TDesv = Desviacion(DrLineaUlt, DrComp3)

                            DrLineaUlt.Item("Cantidad3") = TDesv.DblCantidad
                            DrLineaUlt.Item("CantidadAcumulada3") = TDesv.DblAcumulada
                            DrLineaUlt.Item("Merma3") = TDesv.DblMerma
                            DrLineaUlt.Item("CosteStdA3") = TDesv.DblCosteStdA
                            DrLineaUlt.Item("CosteMatStdA3") = TDesv.DblCosteMatStdA
                            DrLineaUlt.Item("CosteOpeStdA3") = TDesv.DblCosteOpeStdA
                            DrLineaUlt.Item("CosteExtStdA3") = TDesv.DblCosteExtStdA
                            DrLineaUlt.Item("CosteVarStdA3") = TDesv.DblCosteVarStdA
                            DrLineaUlt.Item("CosteTotal3") = TDesv.DblCosteTotal

                            DTbDesv.Rows.Add(DrLineaUlt)
                        End If
                    End If
                Next
            End If
        End If

        Return DTbDesv
    End Function

#End Region

#Region " Acceso a datos "

    ''' <summary>
    ''' Builds the history filter, fetches the rows and binds the comparison table to GridDesv.
    ''' Nothing happens when the article guard fails or the fetch returns no rows.
    ''' </summary>
    Private Sub LoadERPData()
        Dim StrFields As String
        Dim DtBECosteEstandar As DataTable
        Dim FFiltroRecursoBase As Filter
        Dim FFiltroRecurso As Filter

        If Length(MStrArticulo) > 0 Then
            FFiltroRecursoBase = New Filter()
            FFiltroRecurso = New Filter()

            ' Restricts the data to this parent article. The condition is nested into each date
            ' group, so it applies to both dates.
            FFiltroRecursoBase.Add("IDArticuloPadre", FilterOperator.Equal, MStrArticulo, FilterType.String)

            If Length(MDTEFechaUltimo) > 0 Then
                FFiltroRecurso.Add(FFiltroRecursoBase)
                FFiltroRecurso.Add("FechaCalculo", FilterOperator.Equal, MDTEFechaUltimo, FilterType.DateTime)
            End If

            If Length(MDTEFechaStd) > 0 Then
                ' A non-empty FFiltroRecurso means the MDTEFechaUltimo group already exists. The
                ' two date groups are then joined with FilterUnionOperator.Or, which returns rows
                ' of either date in one request.
                If FFiltroRecurso.Count > 0 Then
                    Dim FFiltroAux As Filter = New Filter()
                    Dim FFiltroAux2 As Filter = New Filter(FilterUnionOperator.Or)

                    FFiltroAux.Add(FFiltroRecursoBase)
                    FFiltroAux.Add("FechaCalculo", FilterOperator.Equal, MDTEFechaStd, FilterType.DateTime)
                    FFiltroAux2.Add(FFiltroRecurso)
                    FFiltroAux2.Add(FFiltroAux)

                    FFiltroRecurso = FFiltroAux2
                Else
                    ' Only the standard date passed its guard, so the filter holds just the
                    ' article and that date.
                    FFiltroRecurso.Add(FFiltroRecursoBase)
                    FFiltroRecurso.Add("FechaCalculo", FilterOperator.Equal, MDTEFechaStd, FilterType.DateTime)
                End If
            End If

            ' GridDatatable needs IDEstrComp for pairing, FechaCalculo for splitting by date, and
            ' Nivel and Tipo for filtering and display. The nine measures must match the names
            ' used by Desviacion.
            StrFields = "IDEstrComp,FechaCalculo,Nivel,Tipo,IDComponente,Cantidad,CantidadAcumulada,Merma,CosteStdA,CosteMatStdA,CosteOpeStdA,CosteExtStdA,CosteVarStdA,CosteTotal"

            ' Results are ordered by FechaCalculo and then Nivel. GridDatatable sorts the standard
            ' rows by Nivel again on its own.
            DtBECosteEstandar = ExpertisApp.ExecuteTask(Of ArticuloCosteEstandar.DataHistFilter, DataTable)(AddressOf ArticuloCosteEstandar.HistoricoMaterialFilter, New ArticuloCosteEstandar.DataHistFilter(StrFields, FFiltroRecurso, "FechaCalculo,Nivel"))

            If Not DtBECosteEstandar Is Nothing AndAlso _
                DtBECosteEstandar.Rows.Count > 0 Then

                ' GridDatatable must run before the MBlnEstrucComp check below, because it is what
                ' sets that flag.
                GridDesv.DataSource = GridDatatable(DtBECosteEstandar)

                ' The warning label is shown only when the structures differ and the grid has at
                ' least one row.
                If Not MBlnEstrucComp Then
                    If GridDesv.RowCount > 0 Then
                        LblInfo.Visible = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#Region " Form "

    ''' <summary>
    ''' The data loads when the form opens, so the public date and article fields must already be
    ''' set by then.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        LoadERPData()

    End Sub

    Private Sub CmdSalir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmdSalir.Click

        Me.Close()

    End Sub

    ''' <summary>
    ''' Colours each deviation cell in the third block. Positive values, where the standard exceeds
    ''' MDTEFechaUltimo, get FormatStyleVerde, negative values get FormatStyleRojo, and zero keeps
    ''' the default style.
    ''' </summary>
    Private Sub GridDesv_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridDesv.FormattingRow

        ' Block 3 is either filled completely or left entirely DBNull. Checking Cantidad3 alone is
        ' therefore enough to skip rows that have no MDTEFechaUltimo counterpart before the
        ' numeric comparisons below.
        If IsDBNull(e.Row.Cells.Item("Cantidad3").Value) Then Exit Sub

        If e.Row.Cells.Item("Cantidad3").Value > 0 Then
            e.Row.Cells.Item("Cantidad3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("Cantidad3").Value < 0 Then
            e.Row.Cells.Item("Cantidad3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CantidadAcumulada3").Value > 0 Then
            e.Row.Cells.Item("CantidadAcumulada3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CantidadAcumulada3").Value < 0 Then
            e.Row.Cells.Item("CantidadAcumulada3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("Merma3").Value > 0 Then
            e.Row.Cells.Item("Merma3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("Merma3").Value < 0 Then
            e.Row.Cells.Item("Merma3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CosteStdA3").Value > 0 Then
            e.Row.Cells.Item("CosteStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteStdA3").Value < 0 Then
            e.Row.Cells.Item("CosteStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If


        If e.Row.Cells.Item("CosteMatStdA3").Value > 0 Then
            e.Row.Cells.Item("CosteMatStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteMatStdA3").Value < 0 Then
            e.Row.Cells.Item("CosteMatStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CosteOpeStdA3").Value > 0 Then
            e.Row.Cells.Item("CosteOpeStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteOpeStdA3").Value < 0 Then
            e.Row.Cells.Item("CosteOpeStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CosteVarStdA3").Value > 0 Then
            e.Row.Cells.Item("CosteVarStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteVarStdA3").Value < 0 Then
            e.Row.Cells.Item("CosteVarStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CosteExtStdA3").Value > 0 Then
            e.Row.Cells.Item("CosteExtStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteExtStdA3").Value < 0 Then
            e.Row.Cells.Item("CosteExtStdA3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

        If e.Row.Cells.Item("CosteTotal3").Value > 0 Then
            e.Row.Cells.Item("CosteTotal3").FormatStyle = GridDesv.FormatStyles("FormatStyleVerde")
        ElseIf e.Row.Cells.Item("CosteTotal3").Value < 0 Then
            e.Row.Cells.Item("CosteTotal3").FormatStyle = GridDesv.FormatStyles("FormatStyleRojo")
        End If

    End Sub

#End Region

End Class
