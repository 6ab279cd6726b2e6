' 005 Bodega: the vineyards' query (Bodega > Campo > Consulta de Fincas), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The vineyard shows with its variety, municipality and holding (a read-only query: its grid saves nothing).</summary>
    <Test()> Public Sub ConsultaFincasMuestraLaFinca()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIFINCAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "CFinca", "F005-1")
            Assert.AreEqual("Finca La Loma", form.Grid.GetRow(fila).Cells("DescFinca").Value)
            Assert.AreEqual("Tempranillo", form.Grid.GetRow(fila).Cells("DescVariedad").Value)
            Assert.AreEqual("Haro", form.Grid.GetRow(fila).Cells("DescMunicipio").Value)
            Assert.AreEqual("Explotación La Loma", form.Grid.GetRow(fila).Cells("DescExplotacionFinca").Value)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A variety typed in its box limits the rows to the plots of that variety, shown with their parent's code.</summary>
    <Test()> Public Sub ConsultaFincasFiltraPorVariedad()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIFINCAS"), CIMnto)
        Try
            Pantallas.Control(Of System.Windows.Forms.Control)(form, "advIDVariedad").Text = "B005VIU"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fincas As List(Of String) = Pantallas.Columna(form.Grid, "CFinca")
            CollectionAssert.Contains(fincas, "F005-2")
            CollectionAssert.DoesNotContain(fincas, "F005-1")
            Assert.AreEqual("F005-1", form.Grid.GetRow(Pantallas.Fila(form.Grid, "CFinca", "F005-2")).Cells("CExplotacion").Value)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
