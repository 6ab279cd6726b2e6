' The grids whose layouts showed their key alone, their check columns alone or fields their data lacks:
' once the query ran, or the screen shows a seeded record, each shows the fields it is for.
<TestFixture()> Public Class LayoutsGridTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LasRejillasMuestranSusCamposTrasLaConsulta()
        ' Program, record shown (none: the query runs, after the criterion an action sets), grid, fields it shows.
        Dim categoria As New Action(Of FormBase)(Sub(f) Pantallas.Campo(Of AdvSearch)(f, "AdvIDCategoria").Text = "SECT")
        Dim casos As Object()() = {
            New Object() {"CIEMPRESAS", Nothing, "Grid", "IDEmpresa", "DescEmpresa", "Poblacion"},
            New Object() {"CIEMPRESAS", categoria, "GridCategoria", "IDEmpresa", "DescEmpresa", "Valor"},
            New Object() {"CIFICHLISTAFACT", Nothing, "Grid", "NFactura", "FechaFactura", "IDCliente"},
            New Object() {"CITRABAJADORESSINVACUNA", Nothing, "Grid", "IDOperario", "DescOperario", "IDVacuna"},
            New Object() {"ESTCLTEFV", Nothing, "Grid", "IDCliente", "SMayo", "STotal"},
            New Object() {"MNTOEVALAGRUP", "COMP", "GridEvalTipoFactor", "IDTipoFactor", "DescTipoFactor", "Orden"},
            New Object() {"MNTOEVALAGRUP", "COMP", "GridEvalFactor", "IDFactor", "DescFactor", "EnGrafico"},
            New Object() {"RHACCIONFORMATIVA", 900005, "GridEncuestas", "IDEncuesta", "IDResultado", "Valoracion", "Texto"},
            New Object() {"RHACCIONFORMATIVA", 900005, "GridParticipantes", "IDOperario", "DescOperario", "Asistencia"},
            New Object() {"TPVPUNTOS", Nothing, "Grid", "IDArticulo", "DescArticulo", "PuntosMarketing"},
            New Object() {"TPVTARIFAS", Nothing, "Grid", "IDArticulo", "IDTarifa", "PVP"}}
        Dim faltan As New List(Of String)
        For Each caso As Object() In casos
            Try
                ' The POS queries ask whether to run with no criterion (on opening too): the user answers yes.
                Dim form As FormBase = Nothing
                Ayudas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram(CStr(caso(0))), FormBase), DialogResult.Yes)
                If caso(1) Is Nothing OrElse TypeOf caso(1) Is Action(Of FormBase) Then
                    If caso(1) IsNot Nothing Then DirectCast(caso(1), Action(Of FormBase))(form)
                    Ayudas.Responder(Sub() DirectCast(form, CIMnto).Execute(), DialogResult.Yes)
                Else
                    Pantallas.SinMensajes(Sub() DirectCast(form, SimpleMnto).NavigateToPrimaryKey(New Object() {caso(1)}))
                End If
                Dim grid As GridEX = Pantallas.Campo(Of GridEX)(form, CStr(caso(2)))
                Dim datos As DataTable = Pantallas.Datos(grid)
                If grid.RowCount = 0 Then faltan.Add(caso(0) & "/" & caso(2) & ": no rows")
                For Each campo As String In caso.Skip(3)
                    Dim columna As GridEXColumn = grid.RootTable.Columns(campo)
                    If columna Is Nothing OrElse Not columna.Visible OrElse Not datos.Columns.Contains(columna.DataMember) Then faltan.Add(caso(0) & "/" & caso(2) & "/" & campo)
                Next
            Finally
                Pantallas.Cerrar()
            End Try
        Next
        CollectionAssert.IsEmpty(faltan)
    End Sub

End Class
