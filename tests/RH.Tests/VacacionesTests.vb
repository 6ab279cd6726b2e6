' 166 Vacaciones: CIConsultaVacaciones opened from its two menu items; the alias chooses the party
' (customers' holidays under Ventas > Consultas, suppliers' under Compras > Consultas).
<TestFixture()> Public Class VacacionesTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <Test()> Public Sub LasVacacionesDeClientesMuestranLasDelClienteYGuardanSuCambio()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIVACCLIE"), CIMnto)
        Try
            Assert.AreEqual("Cliente", form.Grid.Columns("IDClienteProveedor").Caption)
            form.Execute()
            Application.DoEvents()
            Dim i As Integer = Campo(form.Grid, "IDClienteProveedor").IndexOf("C016CLI")
            Assert.That(i, [Is].GreaterThanOrEqualTo(0))
            Assert.AreEqual("Cierre de agosto", form.Grid.GetRow(i).Cells("Descripcion").Value)

            ' The grid saves through the customer (entity Cliente): its town, corrected on the row.
            Dim data As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim fila As DataRow = data.Select("IDClienteProveedor = 'C016CLI'")(0)
            fila("Poblacion") = "Getxo"
            form.UpdateData()
            Assert.AreEqual("Getxo", BusinessHelper.CreateBusinessObject("Cliente").SelOnPrimaryKey("C016CLI").Rows(0)("Poblacion"))
        Finally
            Dim c As BusinessHelper = BusinessHelper.CreateBusinessObject("Cliente")
            Dim dt As DataTable = c.SelOnPrimaryKey("C016CLI")
            If Not dt.Rows(0)("Poblacion").Equals("Bilbao") Then
                dt.Rows(0)("Poblacion") = "Bilbao"
                c.Update(dt)
            End If
            Cerrar()
        End Try
    End Sub

    <Test()> Public Sub LasVacacionesDeProveedoresMuestranLasDelProveedor()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIVACPROV"), CIMnto)
        Try
            Assert.AreEqual("Proveedor", form.Grid.Columns("IDClienteProveedor").Caption)
            form.Execute()
            Application.DoEvents()
            Dim ids As List(Of String) = Campo(form.Grid, "IDClienteProveedor")
            CollectionAssert.Contains(ids, "V166PRV")
            CollectionAssert.DoesNotContain(ids, "C016CLI")
        Finally
            Cerrar()
        End Try
    End Sub

    <Test()> Public Sub ElCodigoPostalDejaSoloLasVacacionesDeLosDeEsePostal()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIVACPROV"), CIMnto)
        Try
            Control(Of AdvSearch)(form, "advPoblacion").Text = "48001"
            form.Execute()
            Application.DoEvents()
            CollectionAssert.Contains(Campo(form.Grid, "IDClienteProveedor"), "V166PRV")

            Control(Of AdvSearch)(form, "advPoblacion").Text = "28001"
            form.Execute()
            Application.DoEvents()
            Assert.AreEqual(0, form.Grid.RowCount)
        Finally
            Cerrar()
        End Try
    End Sub

End Class
