' 005 Bodega: the operators' works on the vineyards (Bodega > Campo > Trabajos de Operarios en Fincas), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The operator's works on plot F005-2 show with the plot's parent and the hours (a read-only query: its grid saves nothing).</summary>
    <Test()> Public Sub TrabajosOperarioFincasMuestraLosTrabajos()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCITRABAJOSOPERARIOFINCAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDLineaMODControl", "90050011")
            Assert.AreEqual("F005-2", form.Grid.GetRow(fila).Cells("CFinca").Value)
            Assert.AreEqual("F005-1", form.Grid.GetRow(fila).Cells("FincaPadre").Value)
            Assert.AreEqual("Viticultor de La Loma", form.Grid.GetRow(fila).Cells("DescOperario").Value)
            Assert.AreEqual(7, CDbl(form.Grid.GetRow(fila).Cells("HorasRealMod").Value))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The same operator typed in both bounds of the range leaves only that operator's works.</summary>
    <Test()> Public Sub TrabajosOperarioFincasFiltraPorOperario()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCITRABAJOSOPERARIOFINCAS"), CIMnto)
        Try
            Pantallas.Control(Of System.Windows.Forms.Control)(form, "advIDOperarioD").Text = "B005OPE"
            Pantallas.Control(Of System.Windows.Forms.Control)(form, "advIDOperarioH").Text = "B005OPE"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"90050011", "90050012"}, Pantallas.Columna(form.Grid, "IDLineaMODControl"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The vineyard project's works show, terminated ones left out; "Terminar Trabajos" terminates the work ticked.</summary>
    <Test()> Public Sub TrabajosDeFincasTerminaElTrabajoMarcado()
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject("ObraTrabajo")
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCITRABAJOSFINCAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"PODA", "VEND"}, Pantallas.Columna(form.Grid, "CodTrabajo"))
            Assert.AreEqual("F005-2", form.Grid.GetRow(Pantallas.Fila(form.Grid, "CodTrabajo", "PODA")).Cells("CFinca").Value)

            Pantallas.Marcar(form, "CodTrabajo", "PODA")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Terminar Trabajos", Function(f As Form, texto As String) DialogResult.OK)
            Assert.AreEqual(CInt(Cyrinex.Expertis.Business.BusinessEnum.enumotEstado.otTerminado), CInt(bo.SelOnPrimaryKey(90050021).Rows(0)("Estado")), String.Join(" | ", textos))
            CollectionAssert.AreEquivalent(New String() {"VEND"}, Pantallas.Columna(form.Grid, "CodTrabajo"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(90050021)
            dt.Rows(0)("Estado") = Cyrinex.Expertis.Business.BusinessEnum.enumotEstado.otComenzado
            bo.Update(dt)
        End Try
    End Sub

End Class
