' 005/008: grids' actions that open the record of their row by a column their layout holds hidden.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The stay cost line of N095 opens its wine's cost breakdown (BDGCOSTE, N94B's wine); the notebook
    ''' CC008-1's crop parcel opens its SIGPAC vineyard (MNTOFINCA, F008-1).</summary>
    <Test()> Public Sub AccionesDeGridAbrenElRegistroDeSuFila()
        Try
            Dim costes As CIMnto = DirectCast(Pantallas.Abrir("BDGCICOSTEESTANCIAHIST"), CIMnto)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(costes, "ExecuteQuery"))
            costes.Grid.Row = Pantallas.Fila(costes.Grid, "IDNave", "N095")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(costes.Grid, "Ver Coste del Vino Detallado").Invoke())
            Dim desglose As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "frmDesgloseCostes")
            Assert.AreEqual(New Guid("c0940000-0000-0000-0000-000000000002"), CType(desglose.CurrentRow("IDVino"), Guid))

            Dim cuaderno As SimpleMnto = DirectCast(Pantallas.Abrir("BDGCUADCAMPEST"), SimpleMnto)
            Pantallas.SinMensajes(Sub() cuaderno.NavigateToPrimaryKey(New Object() {New Guid("00800000-0000-0000-0000-0000000000c1")}))
            Dim parcelas As Grid = Pantallas.Control(Of Grid)(cuaderno, "GridFincasSigpac")
            parcelas.Row = Pantallas.Fila(parcelas, "CFinca", "F008-1")
            Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(parcelas, "Abrir Finca Sigpac").Invoke())
            Dim finca As SimpleMnto = Application.OpenForms.OfType(Of SimpleMnto)().First(Function(f) f.GetType().Name = "BdgFinca")
            Assert.AreEqual("F008-1", CStr(finca.CurrentRow("CFinca")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
