' 005 Bodega: the vintages' articles copied to another vintage (Bodega > Maestros > Alta de Artículos por
' Añada, BdgCIAltaArticulo on 064's BdgAnada), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    Private Shared Function AltaArticulo(ByVal idTipo As String) As CIMnto
        ' Opening runs its query at once, which asks for both vintages.
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGCIALTAARTICULO"), CIMnto))
        Pantallas.Control(Of AdvSearch)(form, "AdvAnada").Text = "2024"
        Pantallas.Control(Of AdvSearch)(form, "AdvCodifAnada").Text = "2025"
        Pantallas.Control(Of AdvSearch)(form, "AdvTipo").Text = idTipo
        ' The explosion runs under a progress window, which closes when it ends.
        Pantallas.Responder(Sub() Pantallas.Comando(form, "ExecuteQuery"))
        Return form
    End Function

    ''' <summary>
    ''' The bottle of 2024 lists with its bulk wine (not its cork, of no vintage), coded for 2025; ticked and
    ''' copied, B080-2025 is of vintage 2025 and holds G080-2025, copied too, and the cork.
    ''' </summary>
    <Test()> Public Sub AltaArticuloCopiaLaBotellaYSuGranelALaNuevaAñada()
        Dim art As New Cyrinex.Expertis.Business.Negocio.Articulo
        Dim est As New Cyrinex.Expertis.Business.Negocio.ArticuloEstructura
        Dim form As CIMnto = AltaArticulo("V080")
        Try
            ' The bulk wine lists under the bottle and as an article of its own.
            CollectionAssert.AreEqual(New String() {"B080-2024", "G080-2024", "G080-2024"}, Pantallas.Columna(form.Grid, "IDComponente"))
            CollectionAssert.AreEqual(New String() {"B080-2025", "G080-2025", "G080-2025"}, Pantallas.Columna(form.Grid, "NuevoCodigo"))
            Assert.AreEqual("Botella 2025", form.Grid.GetRow(0).Cells("NuevoDescCodigo").Value)
            Pantallas.Marcar(form, "IDComponente", "B080-2024")

            Dim textos As List(Of String) = Pantallas.Accion(form, "Copiar Añada",
                Function(f As Form, texto As String) If(texto.StartsWith("¿"), DialogResult.Yes, DialogResult.OK))
            Assert.Contains("Copiar Artículo", textos)
            Dim b As DataTable = art.SelOnPrimaryKey("B080-2025")
            Assert.AreEqual(1, b.Rows.Count, String.Join(" | ", textos))
            Assert.AreEqual("2025", b.Rows(0)("IDAnada"))
            Assert.AreEqual("Granel 2025", art.SelOnPrimaryKey("G080-2025").Rows(0)("DescArticulo"))
            Dim componentes As List(Of String) = (From r As DataRow In est.Filter(New StringFilterItem("IDArticulo", "B080-2025")).Rows Select CStr(r("IDComponente"))).ToList()
            CollectionAssert.AreEquivalent(New String() {"G080-2025", "T080"}, componentes)
            ' The query runs again: both now exist.
            Assert.AreEqual(True, form.Grid.GetRow(0).Cells("Existe").Value)
        Finally
            Pantallas.Cerrar()
            est.Delete(est.Filter(New StringFilterItem("IDArticulo", "B080-2025")))
            Borrar(art, "B080-2025")
            Borrar(art, "G080-2025")
        End Try
    End Sub

    ''' <summary>An article of the vintage whose type has no coding scheme shows why and is not correct, so a check-all leaves it out.</summary>
    <Test()> Public Sub AltaArticuloSinCodificacionNoSeMarca()
        Dim form As CIMnto = AltaArticulo("S080")
        Try
            Dim fila As Janus.Windows.GridEX.GridEXRow = form.Grid.GetRow(Pantallas.Fila(form.Grid, "IDComponente", "S080-2024"))
            Assert.AreEqual(False, fila.Cells("Correcto").Value)
            StringAssert.Contains("no tiene codificación", CStr(fila.Cells("Error").Value))
            Pantallas.Comando(form, "CheckAll")
            Assert.AreEqual(0, form.Grid.CheckedRecordsCount)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>"Abrir Codificación" opens the articles' coding (MNTOCODART) on the row's coding scheme.</summary>
    <Test()> Public Sub AltaArticuloAbreLaCodificacionDeLaFila()
        Dim form As CIMnto = AltaArticulo("V080")
        Try
            form.Grid.Row = Pantallas.Fila(form.Grid, "IDComponente", "B080-2024")
            Dim abrir As Cyrinex.Expertis.Engine.UI.Action = form.Grid.Actions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(a) a.ActionName = "Abrir Codificación")
            Pantallas.SinMensajes(Sub() abrir.ActionSub.Invoke())
            Dim codificacion As SimpleMnto = Pantallas.Abierto(Of SimpleMnto)("MNTOCODART")
            Assert.AreEqual("C080", codificacion.CurrentRow("IDCodigo"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
