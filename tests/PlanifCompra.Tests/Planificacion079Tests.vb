' 079 Planificacion from 048's purchase planning (PLANIFCOMP, "Lanzar Planificacion"): the sources the
' launch dialog ticks besides orders (db/app/seed/70_079_Planificacion.sql) enter the plan, and the
' bought items, none in stock, are needed as they stand there.
<TestFixture()> Public Class Planificacion079Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The session user's purchase parameters as the launch dialog stores them: projects, maintenance, the bought items' transfer requests and forecast P079-PREV.</summary>
    Private Shared Function Parametros() As Object()
        Dim bo As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifCompras
        Dim usuario As Guid = Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID
        Dim dt As DataTable = bo.SelOnPrimaryKey(usuario)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNewForm()
        End If
        Dim antes As Object() = dt.Rows(0).ItemArray
        For Each c As DataColumn In dt.Columns
            If c.ColumnName.StartsWith("Incluir") Then dt.Rows(0)(c) = 0
        Next
        For Each kv In New Dictionary(Of String, Object) From {{"IncluirNecesidadesObra", 1}, {"IncluirNecesidadesMantenimiento", 1}, _
            {"IncluirSolicitudesTransferenciaCompra", 1}, {"IncluirPrevisionesVenta", 1}, {"NumeroPrevision", "P079-PREV"}, _
            {"DiasAgrupacion", 0}, {"FechaHasta", DBNull.Value}, {"Pec", 0}, {"ConsiderarLote", 0}, {"StockSeguridad", 0}}
            dt.Rows(0)(kv.Key) = kv.Value
        Next
        bo.Update(dt)
        Return antes
    End Function

    ''' <summary>The parameters the user had before.</summary>
    Private Shared Sub Restaurar(ByVal antes As Object())
        Dim bo As New Cyrinex.Expertis.Business.Planificacion.ParamPlanifCompras
        Dim dt As DataTable = bo.SelOnPrimaryKey(Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID)
        dt.Rows(0).ItemArray = antes
        bo.Update(dt)
    End Sub

    <Test()> Public Sub LaPlanificacionDeComprasPideLasObrasElMantenimientoLasTransferenciasYLaPrevision()
        Dim antes As Object() = Parametros()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFCOMP"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.Accion(form, "Lanzar Planificacion", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim grid As Janus.Windows.GridEX.GridEX = Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridSinAgrupar")
            For Each caso In {Tuple.Create("OB-P079", "P079-COBRA", 10.0), Tuple.Create("OT-P079", "P079-CMNTO", 7.0), _
                              Tuple.Create("ST-P079", "P079-CTRAN", 5.0), Tuple.Create("P079-PREV", "P079-CPREV", 6.0)}
                Dim i As Integer = Pantallas.Fila(grid, "NDocumento", caso.Item1)
                Assert.AreEqual(caso.Item2, grid.GetRow(i).Cells("IDArticulo").Value, caso.Item1)
                Assert.AreEqual(caso.Item3, CDbl(grid.GetRow(i).Cells("Necesidad").Value), 0.0001, caso.Item1)
            Next
        Finally
            Pantallas.Cerrar()
            Restaurar(antes)
        End Try
    End Sub

End Class
