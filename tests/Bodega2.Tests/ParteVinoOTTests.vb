' 005 Bodega: the workers' labour on wines and work orders (Bodega > Costes > Partes de Trabajo Vino / OT), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The wine operation's labour and the work order's show together; the type chosen leaves only its own.</summary>
    <Test()> Public Sub PartesVinoOTMuestraLaManoDeObraDeVinosYOrdenes()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIPARTEVINOOT"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "Operacion", "OP005-1")
            Assert.AreEqual("Viticultor de La Loma", form.Grid.GetRow(fila).Cells("DescOperario").Value)
            Assert.AreEqual(3, CDbl(form.Grid.GetRow(fila).Cells("Tiempo").Value))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "Operacion"), "OT000412")

            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "CmbTipoOperacion").Value = 1
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"Bodega"}, Pantallas.Columna(form.Grid, "TipoOperacion").Distinct().ToList())
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
