' 079 Planificacion from 050's production planning (PLANIFPROD, "Lanzar Planificación"): projects,
' maintenance and the transfer requests of finished and intermediate items, as the launch dialog
' ticks them, enter the plan (db/app/seed/70_079_Planificacion.sql); the made items, none in stock,
' are needed as they stand there.
<TestFixture()> Public Class Planificacion079Tests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    ''' <summary>The session user's production parameters as the launch dialog stores them: projects, maintenance and transfer requests only.</summary>
    Private Shared Function Parametros() As Object()
        Dim bo As New ParamPlanifFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID)
        If dt.Rows.Count = 0 Then
            dt = bo.AddNewForm()
        End If
        Dim antes As Object() = dt.Rows(0).ItemArray
        For Each c As DataColumn In dt.Columns
            If c.ColumnName.StartsWith("Incluir") Then dt.Rows(0)(c) = 0
        Next
        For Each kv In New Dictionary(Of String, Object) From {{"IncluirNecesidadesObra", 1}, {"IncluirNecesidadesMantenimiento", 1}, _
            {"IncluirSolicitudesTransferenciaPT", 1}, {"IncluirSolicitudesTransferenciaIntermedios", 1}, {"DiasAgrupacion", 0}, _
            {"FechaHasta", DBNull.Value}, {"Pec", 0}, {"ConsiderarLote", 0}, {"StockSeguridad", 0}, {"PorcentajeRechazo", 0}}
            dt.Rows(0)(kv.Key) = kv.Value
        Next
        bo.Update(dt)
        Return antes
    End Function

    ''' <summary>The parameters the user had before.</summary>
    Private Shared Sub Restaurar(ByVal antes As Object())
        Dim bo As New ParamPlanifFabricacion
        Dim dt As DataTable = bo.SelOnPrimaryKey(Cyrinex.Expertis.Engine.UI.ExpertisApp.Token.UserID)
        dt.Rows(0).ItemArray = antes
        bo.Update(dt)
    End Sub

    <Test()> Public Sub LaPlanificacionDeProduccionFabricaLasObrasElMantenimientoYLasTransferencias()
        Dim antes As Object() = Parametros()
        Dim form As Cyrinex.Expertis.Engine.UI.CIMntoBase = DirectCast(Pantallas.Abrir("PLANIFPROD"), Cyrinex.Expertis.Engine.UI.CIMntoBase)
        Try
            Pantallas.Accion(form, "Lanzar Planificación", Function(f, texto) System.Windows.Forms.DialogResult.OK)
            Dim filas As DataTable = Pantallas.Datos(Pantallas.Control(Of Janus.Windows.GridEX.GridEX)(form, "GridSinAgrupar"))
            For Each caso In {Tuple.Create("OB-P079", "P079-FOBRA", 5.0), Tuple.Create("OT-P079", "P079-FMNTO", 3.0), _
                              Tuple.Create("ST-P079", "P079-FPT", 8.0), Tuple.Create("ST-P079", "P079-FINT", 4.0)}
                Dim r() As DataRow = filas.Select(String.Format("NDocumento = '{0}' AND IDArticulo = '{1}'", caso.Item1, caso.Item2))
                Assert.AreEqual(1, r.Length, caso.Item1 & " " & caso.Item2)
                Assert.AreEqual(caso.Item3, CDbl(r(0)("Necesidad")), 0.0001, caso.Item2)
            Next
        Finally
            Pantallas.Cerrar()
            Restaurar(antes)
        End Try
    End Sub

End Class
