' The queries whose designers' layouts or code's filters named fields their views lacked:
' once the query ran, each grid shows those fields, and each filter runs once filled.
<TestFixture()> Public Class ConsultasCamposTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LasConsultasMuestranLosCamposDeSusLayoutsYFiltros()
        ' Program, criteria set before the query, fields its grid shows.
        Dim acciones As New Action(Of FormBase)(Sub(f)
                                                    Pantallas.Campo(Of AdvSearch)(f, "AdvResponsable").Text = "RCAL"
                                                    Pantallas.Campo(Of AdvSearch)(f, "AdvResponsableCierre").Text = "RCAL"
                                                    Pantallas.Campo(Of CalendarBox)(f, "ClbFechaAcDesde").Value = New Date(2026, 2, 1)
                                                    Pantallas.Campo(Of CalendarBox)(f, "ClbFechaCierHasta").Value = New Date(2026, 2, 28)
                                                End Sub)
        Dim accionesProveedor As New Action(Of FormBase)(Sub(f)
                                                             Pantallas.Campo(Of AdvSearch)(f, "AdvIncidencia").Value = "INC000900"
                                                             Pantallas.Campo(Of AdvSearch)(f, "AdvResponsable").Value = "RCAL"
                                                             Pantallas.Campo(Of CalendarBox)(f, "ClbFechaAcHasta").Value = New Date(2026, 2, 28)
                                                         End Sub)
        Dim clase As New Action(Of FormBase)(Sub(f)
                                                 For Each nombre As String In New String() {"AdvTipo", "AdvFamilia", "AdvSubFamilia"}
                                                     Pantallas.Campo(Of AdvSearch)(f, nombre).Text = "CAL"
                                                 Next
                                             End Sub)
        Dim casos As Object()() = {
            New Object() {"CIOFERANO", Nothing, "DescCliente", "DescEmpresa", "NumOferta", "6", "Saldo"},
            New Object() {"CIACCCLI", acciones, "IDIncidencia", "FechaAccion", "IDResponsable", "FechaCierre", "IDResponsableCierre", "DescAccionCierre", "DescIncidencia"},
            New Object() {"CIACCPROV", accionesProveedor, "IDIncidencia", "FechaAccion", "IDResponsable", "FechaAccionCierre", "DescIncidencia"},
            New Object() {"ESTAVDETLOT", Nothing, "Lote", "LoteUbicacion", "QLote", "Dto1", "Dto2", "Dto3", "ImpDtoA", "NObra", "CodTrabajo"},
            New Object() {"CIINCVB", Nothing, "IDIncidencia", "DescCliente", "NOrden"},
            New Object() {"CIINCINT", clase, "IDIncidencia", "DescCliente"}}
        Dim faltan As New List(Of String)
        Dim datos As New Dictionary(Of String, DataTable)
        For Each caso As Object() In casos
            Try
                Dim form As CIMnto = DirectCast(Pantallas.Abrir(CStr(caso(0))), CIMnto)
                If caso(1) IsNot Nothing Then DirectCast(caso(1), Action(Of FormBase))(form)
                faltan.AddRange(Pantallas.Responder(Sub() form.Execute()).Select(Function(t) CStr(caso(0)) & ": " & t))
                Dim grid As GridEX = form.Grid
                datos(CStr(caso(0))) = Pantallas.Datos(grid).Copy()
                For Each campo As String In caso.Skip(2)
                    Dim columna As GridEXColumn = grid.RootTable.Columns(campo)
                    If columna Is Nothing OrElse Not datos(CStr(caso(0))).Columns.Contains(columna.DataMember) Then faltan.Add(caso(0) & "/" & campo)
                Next
            Finally
                Pantallas.Cerrar()
            End Try
        Next
        CollectionAssert.IsEmpty(faltan)

        ' The seeded quote OF-V200-1 of 10 June 2026 (36): under June and in the year's total.
        Dim oferta As DataRow = datos("CIOFERANO").Select("NumOferta = 'OF-V200-1'")(0)
        Assert.AreEqual(New Object() {36.0, 0.0, 36.0, 2026}, New Object() {CDbl(oferta("6")), CDbl(oferta("7")), CDbl(oferta("Saldo")), CInt(oferta("Año"))})
        ' RCAL's actions: NCI000901's, not the other non-conformity's; the supplier incident's.
        Assert.AreEqual(New String() {"AC000901"}, (From r As DataRow In datos("CIACCCLI").Rows Select CStr(r("IDAccionCorrectora"))).ToArray())
        Assert.AreEqual(New String() {"AC000900"}, (From r As DataRow In datos("CIACCPROV").Rows Select CStr(r("IDAccionCorrectora"))).ToArray())
        ' The lot of the wine's delivery note line (50 of T26), and the customer of the claim NCI000902.
        Assert.AreEqual(50, CDbl(datos("ESTAVDETLOT").Select("Lote = 'T26'")(0)("QLote")))
        Assert.AreEqual("Fontanería Central", CStr(datos("CIINCVB").Select("IDIncidencia = 'NCI000902'")(0)("DescCliente")))
    End Sub

End Class
