' 005 Bodega: a grower's links open the screens they name by the aliases of 82_programs_005_Alias.sql.
Partial Public Class BodegaMaestrosTests

    ''' <summary>Grower C005-01's new operator, opened on "¿Desea abrir su mantenimiento?", shows in its screen (BDGGESTEXP, a grid of all of them).</summary>
    <Test()> Public Sub CartillistaAbreElExplotadorQueCrea()
        Dim form As SimpleMnto = Cartillista("C005-01")
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Crear explotador",
                Function(f As Form, texto As String)
                    If f.Name = "frmAltaExplotador" Then Pantallas.Control(Of Control)(f, "txtIDExplotador").Text = "B005XP8" : Return DialogResult.OK
                    Return DialogResult.Yes
                End Function)
            Assert.AreEqual("Se ha generado el explotador B005XP8. ¿Desea abrir su mantenimiento?", textos.Last())
            Dim mnto As Form = ExpertisApp.GetForm("BDGGESTEXP")
            Assert.IsInstanceOf(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgExplotadorFinca)(mnto)
            CollectionAssert.Contains(Pantallas.Columna(DirectCast(mnto, GridMnto).Grid, "IDExplotadorFincas"), "B005XP8")
        Finally
            Pantallas.Cerrar()
            Borrar(New BdgExplotadorFincas, "B005XP8")
        End Try
    End Sub

End Class
