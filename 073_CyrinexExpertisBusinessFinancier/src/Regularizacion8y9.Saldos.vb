Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

''' <summary>
''' The groups 8 and 9 regularisation (023's Regularizacion8y9 screen): the balances of the year's
''' origin accounts (tbRegularizacion8y9) to take to their destination accounts, and the check that
''' the destination accounts stand in the year's chart before they are posted.
''' </summary>
Partial Public Class Regularizacion8y9

    ''' <summary>
    ''' One row per origin account of the year: its balance in the journal up to Fecha
    ''' (SaldosInicialesA/B, what the entry takes to the destination) and the destination's balance
    ''' once it has taken it (SaldosFinalesA/B), with both accounts' titles.
    ''' </summary>
    <Task()> Public Shared Function Regularizacion(ByVal data As DataRegularizacion, ByVal services As ServiceProvider) As DataTable
        Dim dt As DataTable = CrearDtRegularizacion8y9()
        Dim pares As DataTable = New Regularizacion8y9().Filter(New StringFilterItem("IDEjercicio", data.IDEjercicio), "IDCCOrigen")
        If pares.Rows.Count = 0 Then Return dt

        Dim cuentas As New List(Of Object)
        For Each par As DataRow In pares.Rows
            cuentas.Add(par("IDCCOrigen") & String.Empty)
            cuentas.Add(par("IDCCDestino") & String.Empty)
        Next
        Dim f As New Filter
        f.Add(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        f.Add(New InListFilterItem("IDCContable", cuentas.ToArray, FilterType.String))
        Dim plan As DataTable = New DataEngine().Filter("tbPlanContable", f, "IDCContable,DescCContable")
        If data.Fecha <> Date.MinValue Then f.Add(New DateFilterItem("FechaApunte", FilterOperator.LessThanOrEqual, data.Fecha))
        Dim lineas As DataTable = New DataEngine().Filter("tbDiarioContable", f, "IDCContable,ImpApunteA,ImpApunteB")

        Dim saldos As New Dictionary(Of String, Double())
        For Each r As DataRow In lineas.Rows
            Dim cta As String = r("IDCContable") & String.Empty
            If Not saldos.ContainsKey(cta) Then saldos(cta) = New Double() {0, 0}
            saldos(cta)(0) += Nz(r("ImpApunteA"), 0)
            saldos(cta)(1) += Nz(r("ImpApunteB"), 0)
        Next
        Dim titulos As New Dictionary(Of String, String)
        For Each p As DataRow In plan.Rows : titulos(p("IDCContable") & String.Empty) = p("DescCContable") & String.Empty : Next

        For Each par As DataRow In pares.Rows
            Dim origen As String = par("IDCCOrigen") & String.Empty, destino As String = par("IDCCDestino") & String.Empty
            Dim so() As Double = If(saldos.ContainsKey(origen), saldos(origen), New Double() {0, 0})
            Dim sd() As Double = If(saldos.ContainsKey(destino), saldos(destino), New Double() {0, 0})
            Dim dr As DataRow = dt.NewRow
            dr("IDEjercicio") = data.IDEjercicio
            dr("IDCCOrigen") = origen
            dr("IDCCDestino") = destino
            If titulos.ContainsKey(origen) Then dr("TituloOrigen") = titulos(origen)
            If titulos.ContainsKey(destino) Then dr("TituloDestino") = titulos(destino)
            dr("SaldosInicialesA") = Math.Round(so(0), 2)
            dr("SaldosInicialesB") = Math.Round(so(1), 2)
            dr("SaldosFinalesA") = Math.Round(sd(0) + so(0), 2)
            dr("SaldosFinalesB") = Math.Round(sd(1) + so(1), 2)
            dt.Rows.Add(dr)
        Next
        Return dt
    End Function

    ''' <summary>
    ''' OK when every destination account of the regularisation stands in the year's chart;
    ''' else MensajeError names the missing ones.
    ''' </summary>
    Public Shared Function ComprobarCContablesDestino(ByVal data As DataComprobarCContablesDestino) As DataComprobarCContablesDestino
        Dim plan As DataTable = New PlanContable().Filter(New StringFilterItem("IDEjercicio", data.IDEjercicio))
        Dim existen As New List(Of String)
        For Each p As DataRow In plan.Rows : existen.Add(p("IDCContable") & String.Empty) : Next
        Dim faltan As New List(Of String)
        For Each dr As DataRow In data.Regularizacion.Rows
            Dim cta As String = dr("IDCCDestino") & String.Empty
            If Not existen.Contains(cta) AndAlso Not faltan.Contains(cta) Then faltan.Add(cta)
        Next
        data.OK = (faltan.Count = 0)
        If Not data.OK Then data.MensajeError = String.Format("La Cuenta Contable {0} no existe.", String.Join(", ", faltan.ToArray))
        Return data
    End Function

    <Serializable()> _
    Public Class DataComprobarCContablesDestino
        Public IDEjercicio As String
        Public Regularizacion As DataTable
        Public OK As Boolean
        Public MensajeError As String

        Public Sub New(ByVal IDEjercicio As String, ByVal Regularizacion As DataTable)
            Me.IDEjercicio = IDEjercicio
            Me.Regularizacion = Regularizacion
        End Sub
    End Class

End Class
