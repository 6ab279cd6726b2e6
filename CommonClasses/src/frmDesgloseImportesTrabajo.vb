''' <summary>
''' The breakdown of the cost and sale amounts of a job of a project (tbObraTrabajo, by IDTrabajo) or
''' of a budget (tbObraTrabajoPresup, by IDTrabajoPresup) by concept: materials, labour, centres,
''' expenses and miscellaneous, with the share of each in the job's total cost and sale amount (given
''' by the caller) and its margin. The job's accumulated amounts of each concept are its columns
''' Imp(Prev|Presup)Q&lt;concept&gt;A and ...VentaA.
''' </summary>
Public Class frmDesgloseImportesTrabajo

    Private Shared ReadOnly mConceptos()() As String = { _
        New String() {"Mat", "Materiales"}, _
        New String() {"Mod", "Mano de Obra"}, _
        New String() {"Centro", "Centros"}, _
        New String() {"Gasto", "Gastos"}, _
        New String() {"Varios", "Varios"}}

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Shows the breakdown of the job against its total cost and sale amounts.
    ''' </summary>
    Public Sub AbrirDesgloseTrabajo(ByVal IDTrabajo As Object, ByVal ImpTotal As Double, ByVal ImpVentas As Double)
        If [Global].Length(IDTrabajo) = 0 Then Exit Sub
        Dim drTrabajo As DataRow = LeerTrabajo("tbObraTrabajo", "IDTrabajo", IDTrabajo)
        If drTrabajo Is Nothing Then drTrabajo = LeerTrabajo("tbObraTrabajoPresup", "IDTrabajoPresup", IDTrabajo)
        If drTrabajo Is Nothing Then
            ExpertisApp.GenerateMessage("El Trabajo | no existe.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IDTrabajo)
            Exit Sub
        End If

        Me.txtCodTrabajo.Text = Valor(drTrabajo, "CodTrabajo") & String.Empty
        Me.lblDescTrabajo.Text = Valor(drTrabajo, "DescTrabajo") & String.Empty
        Me.ntxImpTotal.Value = ImpTotal
        Me.ntxImpVentas.Value = ImpVentas
        Me.ntxMargen.Value = Margen(ImpVentas, ImpTotal)

        Dim dt As New DataTable
        dt.Columns.Add("Concepto", GetType(String))
        dt.Columns.Add("Coste", GetType(Double))
        dt.Columns.Add("PorcentajeCoste", GetType(Double))
        dt.Columns.Add("Venta", GetType(Double))
        dt.Columns.Add("PorcentajeVenta", GetType(Double))
        dt.Columns.Add("Margen", GetType(Double))
        For Each concepto As String() In mConceptos
            Dim dblCoste As Double = CDbl([Global].Nz(Valor(drTrabajo, ColumnaImporte(drTrabajo, concepto(0), False)), 0))
            Dim dblVenta As Double = CDbl([Global].Nz(Valor(drTrabajo, ColumnaImporte(drTrabajo, concepto(0), True)), 0))
            dt.Rows.Add(concepto(1), dblCoste, Porcentaje(dblCoste, ImpTotal), dblVenta, Porcentaje(dblVenta, ImpVentas), Margen(dblVenta, dblCoste))
        Next
        Me.jngDesglose.DataSource = dt
        Me.ShowDialog()
    End Sub

    Private Sub btnCerrar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCerrar.Click
        Me.Close()
    End Sub

#Region " Métodos privados "

    Private Shared Function LeerTrabajo(ByVal strTabla As String, ByVal strCampo As String, ByVal id As Object) As DataRow
        Dim dt As DataTable = New DataEngine().Filter(strTabla, New NumberFilterItem(strCampo, FilterOperator.Equal, id))
        If Not dt Is Nothing AndAlso dt.Rows.Count > 0 Then Return dt.Rows(0)
        Return Nothing
    End Function

    ''' <summary>
    ''' The column of the concept's amount in the job: ImpPrevQ or ImpPresupQ, the concept (in
    ''' singular or plural) and A (cost) or VentaA (sale).
    ''' </summary>
    Private Shared Function ColumnaImporte(ByVal drTrabajo As DataRow, ByVal strConcepto As String, ByVal blnVenta As Boolean) As String
        Dim strSufijo As String = If(blnVenta, "VentaA", "A")
        For Each strPrefijo As String In New String() {"ImpPrevQ", "ImpPresupQ"}
            For Each strNombre As String In New String() {strConcepto, strConcepto & "s", strConcepto & "es"}
                If drTrabajo.Table.Columns.Contains(strPrefijo & strNombre & strSufijo) Then Return strPrefijo & strNombre & strSufijo
            Next
        Next
        Return Nothing
    End Function

    Private Shared Function Valor(ByVal dr As DataRow, ByVal strColumna As String) As Object
        If strColumna Is Nothing OrElse Not dr.Table.Columns.Contains(strColumna) Then Return DBNull.Value
        Return dr(strColumna)
    End Function

    Private Shared Function Porcentaje(ByVal dblParte As Double, ByVal dblTotal As Double) As Double
        If dblTotal = 0 Then Return 0
        Return [Global].xRound(dblParte * 100 / dblTotal, 2)
    End Function

    ''' <summary>The margin of a sale over its cost, by the application's margin rule.</summary>
    Private Shared Function Margen(ByVal dblVenta As Double, ByVal dblCoste As Double) As Double
        Dim dblMargen As Double = ExpertisApp.ExecuteTask(Of Comunes.DatosCalculoMargen, Double)(AddressOf Comunes.CalcularMargen, New Comunes.DatosCalculoMargen(dblVenta, dblCoste))
        Return [Global].xRound(dblMargen, 2)
    End Function

#End Region

End Class
