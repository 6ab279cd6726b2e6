' 005 Bodega: the deposits by building (Bodega > Depósitos > Depósitos por Nave), opened from its menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>The barrel stack shows with its building and its layout's name; its description changed in the grid is saved.</summary>
    <Test()> Public Sub DepositosPorNaveMuestraElDepositoYLoGuarda()
        Dim bo As New BdgDeposito
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEPOSITOSNAVE"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDDeposito", "D005B")
            Assert.AreEqual("Nave de elaboración", form.Grid.GetRow(fila).Cells("DescNave").Value)
            ' Its Load lists the stacks' layouts by name in the grid's column.
            Assert.AreEqual("Vertical", form.Grid.GetRow(fila).Cells("Disposicion").Text)

            Pantallas.Escribir(form.Grid, fila, "DescDeposito", "Pila de barricas de roble")
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Pila de barricas de roble", bo.SelOnPrimaryKey("D005B").Rows(0)("DescDeposito"))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey("D005B")
            dt.Rows(0)("DescDeposito") = "Pila de barricas"
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>The building and the kind chosen limit the rows: of building N005 only its barrels show.</summary>
    <Test()> Public Sub DepositosPorNaveFiltraPorNaveYTipo()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEPOSITOSNAVE"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxIDNave").Value = "N005"
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxTipoDeposito").Value = CInt(TipoDeposito.Barrica)
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"D005B"}, Pantallas.Columna(form.Grid, "IDDeposito"))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
