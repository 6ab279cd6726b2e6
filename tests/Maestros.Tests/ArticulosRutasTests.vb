' 004 Articulos, its route screens opened from their menu items (Maestros > Artículos), on the rows
' of db/app/seed/51_004_ArticulosRutas.sql: the route types with their operations, the subcontracting
' price update with its three operations (percentage, price per line, ledger account), and the
' parameters dialog of a route operation.
<TestFixture()> Public Class ArticulosRutasTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
        Mensajes.Iniciar()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        Mensajes.Parar()
        ShellSession.Close()
    End Sub

    <SetUp()> Public Sub Preparar()
        Mensajes.Textos.Clear()
        Mensajes.Respuesta = DialogResult.Yes
    End Sub

    <Test()> Public Sub MntoTiposRutaMuestraElTipoConSusOperacionesYGuardaUnoNuevo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPORUTA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"R004T"})
            Assert.AreEqual("Ruta de mecanizado", form.CurrentRow("DescTipoRuta"))
            Dim grid As Grid = DirectCast(Control(form, "gridRutas"), Grid)
            CollectionAssert.Contains(Valores(grid, "IDOperacion"), "R004TOR")
            CollectionAssert.Contains(Valores(grid, "DescCentro"), "Tratamientos externos")

            Comando(form, "NewRow")
            form.CurrentRow("IDTipoRuta") = "R004T2"
            form.CurrentRow("DescTipoRuta") = "Ruta de prueba"
            Comando(form, "Ok")
            Assert.AreEqual("Ruta de prueba", BusinessHelper.CreateBusinessObject("TipoRuta").SelOnPrimaryKey("R004T2").Rows(0)("DescTipoRuta"))
        Finally
            ShellSession.CloseForms()
            Borrar(BusinessHelper.CreateBusinessObject("TipoRuta"), "R004T2")
        End Try
    End Sub

    <Test()> Public Sub UnClicEnLaCabeceraDeLosParametrosNoAbreSuDialogo()
        Dim form As SimpleMnto = DirectCast(ShellSession.OpenProgram("MTIPORUTA"), SimpleMnto)
        Dim abierto As Boolean = False
        Mensajes.Dialogos("frmRutaParametro") = Sub(d As Form)
                                                    abierto = True
                                                    d.BeginInvoke(New MethodInvoker(AddressOf DirectCast(Control(d, "CmbCancel"), System.Windows.Forms.Button).PerformClick))
                                                End Sub
        Try
            form.NavigateToPrimaryKey(New Object() {"R004T"})
            Dim grid As Grid = DirectCast(Control(form, "gridRutas"), Grid)
            grid.Row = 0
            grid.CurrentColumn = grid.RootTable.Columns("FrmParametro")
            Application.DoEvents()
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            Dim dgv As DataGridView = DirectCast(GetType(GridEX).GetField("dgv", flags).GetValue(grid), DataGridView)
            Dim cabecera As Drawing.Rectangle = dgv.GetCellDisplayRectangle(dgv.CurrentCell.ColumnIndex, -1, False)
            Cursor.Position = dgv.PointToScreen(New Drawing.Point(cabecera.X + cabecera.Width \ 2, cabecera.Y + cabecera.Height \ 2))
            GetType(System.Windows.Forms.Control).GetMethod("OnClick", flags).Invoke(dgv, New Object() {EventArgs.Empty})
            Application.DoEvents()
            Assert.IsFalse(abierto)
        Finally
            Mensajes.Dialogos.Remove("frmRutaParametro")
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub CIActPrecioEstandarSubcProvPoneElPrecioTecleadoALaLineaMarcada()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOSUBC"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPrecioSubcProv.actJanto))
            Marcar(form, "ID", "400402", 18)
            Accion(form, "Lanzar operación")
            Assert.AreEqual(18, CDbl(Linea(400402)("Precio")), 0.0001)
            Assert.AreEqual(12, CDbl(Linea(400401)("Precio")), 0.0001)
            CollectionAssert.Contains(Mensajes.Textos, "Proceso finalizado correctamente.")
        Finally
            ShellSession.CloseForms()
            Poner(BusinessHelper.CreateBusinessObject("RutaProveedorLinea"), New Object() {400402}, "Precio", 15)
        End Try
    End Sub

    <Test()> Public Sub CIActPrecioEstandarSubcProvSubeElPrecioUnPorcentaje()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOSUBC"), CIMnto)
        Try
            form.Execute()
            Valor(form, "cbOperacion", CInt(Cyrinex.Expertis.Business.BusinessEnum.enumPrecioSubcProv.normal))
            Valor(form, "txtValor", 10)
            Marcar(form, "ID", "400401")
            Accion(form, "Lanzar operación")
            Assert.AreEqual(13.2, CDbl(Linea(400401)("Precio")), 0.0001)
        Finally
            ShellSession.CloseForms()
            Poner(BusinessHelper.CreateBusinessObject("RutaProveedorLinea"), New Object() {400401}, "Precio", 12)
        End Try
    End Sub

    <Test()> Public Sub AsignarContablePoneLaCuentaALaOperacionDeLaLineaMarcada()
        Dim form As CIMnto = DirectCast(ShellSession.OpenProgram("CIACTPRECIOSUBC"), CIMnto)
        Try
            form.Execute()
            Marcar(form, "ID", "400402")
            Dim datos As New Articulo.DatosArtCalculo
            datos.IDProcess = DirectCast(Control(form, "Grid"), Grid).SaveServerChecks().ToString
            datos.Operacion = Cyrinex.Expertis.Business.BusinessEnum.enumPrecioSubcProv.contable
            datos.Contable = "62900004"
            ExpertisApp.ExecuteTask(Of Articulo.DatosArtCalculo)(AddressOf Articulo.AsignarContable, datos)
            Assert.AreEqual("62900004", New Ruta().SelOnPrimaryKey(400403).Rows(0)("IDCContable"))
            Assert.IsTrue(New Ruta().SelOnPrimaryKey(400402).Rows(0).IsNull("IDCContable"))
        Finally
            form.DeleteServerChecks()
            ShellSession.CloseForms()
            Poner(New Ruta(), New Object() {400403}, "IDCContable", DBNull.Value)
        End Try
    End Sub

    <Test()> Public Sub FrmRutaParametroMuestraLosParametrosDeLaOperacionYGuardaUnoNuevo()
        ' The parameters dialog as MntoTiposRuta opens it (modal) for an operation of its route grid.
        Dim f As New Cyrinex.Expertis.Application.ERP.Articulos.frmRutaParametro
        Dim mostrados As List(Of String) = Nothing
        Mensajes.Dialogos("frmRutaParametro") = Sub(d As Form)
                                                    Dim grid As Grid = DirectCast(Control(d, "GridRutaParametro"), Grid)
                                                    mostrados = Valores(grid, "IDParametro")
                                                    Dim data As DataTable = DirectCast(grid.DataSource, DataTable)
                                                    Dim dr As DataRow = data.NewRow()
                                                    dr("IDRutaOp") = 400401 : dr("IDParametro") = "R004AVA" : dr("Secuencia") = 2
                                                    dr("DescParametro") = "Avance" : dr("Valor") = "0.2"
                                                    data.Rows.Add(dr)
                                                    DirectCast(Control(d, "CmOK"), System.Windows.Forms.Button).PerformClick()
                                                End Sub
        Try
            f.IDRutaOp = 400401
            f.IDOperacion = "R004TOR"
            Assert.AreEqual(DialogResult.OK, f.ShowDialog())
            CollectionAssert.AreEqual(New String() {"R004VEL"}, mostrados)

            Dim saved As DataTable = New RutaParametro().Filter(New NumberFilterItem("IDRutaOp", 400401))
            Dim nuevo As DataRow = saved.Select("IDParametro = 'R004AVA'").Single()
            Assert.AreEqual("0.2", nuevo("Valor"))
            Assert.IsFalse(nuevo.IsNull("ID"))
        Finally
            Mensajes.Dialogos.Remove("frmRutaParametro")
            f.Dispose()
            Dim bo As New RutaParametro
            Dim dt As DataTable = bo.Filter(New StringFilterItem("IDParametro", "R004AVA"))
            If dt.Rows.Count > 0 Then bo.Delete(dt)
        End Try
    End Sub

    <Test()> Public Sub UnRendimientoCeroDeLaOperacionInternaTomaElDelCentro()
        ' The internal operation's times as MntoTiposRuta opens them (modal) for the route type's
        ' operation on R004C, a centre with no performance of its own (100): the performance typed
        ' as 0, then the unit time.
        Dim f As New Cyrinex.Expertis.Application.ERP.Articulos.FrmOperacionInterna
        Dim rendimiento As Object = Nothing
        Dim cantidad100 As Object = Nothing
        Mensajes.Dialogos("FrmOperacionInterna") = Sub(d As Form)
                                                       d.BeginInvoke(New MethodInvoker(Sub()
                                                                                           Dim rend As NumericTextBox = DirectCast(Control(d, "NtbRendimiento"), NumericTextBox)
                                                                                           Dim tiempo As NumericTextBox = DirectCast(Control(d, "NtbTiempoEjecUnit"), NumericTextBox)
                                                                                           rend.Focus()
                                                                                           rend.Value = 0
                                                                                           tiempo.Focus()
                                                                                           tiempo.Value = 0.5
                                                                                           rend.Focus()
                                                                                           Application.DoEvents()
                                                                                           rendimiento = rend.Value
                                                                                           cantidad100 = DirectCast(Control(d, "NtbCantidadTiempo100"), NumericTextBox).Value
                                                                                           DirectCast(Control(d, "CmdCancel"), System.Windows.Forms.Button).PerformClick()
                                                                                       End Sub))
                                                   End Sub
        Try
            f.IDCentro = "R004C"
            f.DescCentro = "Torneado"
            f.IDRutaOp = 400401
            f.MBlnActualizar = True
            f.ShowDialog()
            Assert.AreEqual(0, Mensajes.Textos.Count, String.Join(" | ", Mensajes.Textos))
            Assert.AreEqual(100, CDbl(rendimiento))
            Assert.AreEqual(2, CDbl(cantidad100), 0.0001)
        Finally
            Mensajes.Dialogos.Remove("FrmOperacionInterna")
            f.Dispose()
        End Try
    End Sub

#Region " Ayudas "

    Private Shared Function Linea(ByVal id As Integer) As DataRow
        Return BusinessHelper.CreateBusinessObject("RutaProveedorLinea").SelOnPrimaryKey(id).Rows(0)
    End Function

    Private Shared Function Control(ByVal form As Object, ByVal nombre As String) As Object
        Dim t As Type = form.GetType()
        While t IsNot Nothing
            Dim p As Reflection.PropertyInfo = t.GetProperty(nombre, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.DeclaredOnly)
            If p IsNot Nothing Then Return p.GetValue(form, Nothing)
            t = t.BaseType
        End While
        Throw New ArgumentException(nombre)
    End Function

    Private Shared Sub Comando(ByVal form As Form, ByVal nombre As String)
        DirectCast(Control(form, nombre), Janus.Windows.UI.CommandBars.UICommand).PerformClick()
        Application.DoEvents()
    End Sub

    Private Shared Sub Accion(ByVal form As FormBase, ByVal nombre As String)
        Dim a As Cyrinex.Expertis.Engine.UI.Action = form.FormActions.OfType(Of Cyrinex.Expertis.Engine.UI.Action)().First(Function(x) x.ActionName = nombre)
        a.ActionSub.Invoke()
        Application.DoEvents()
    End Sub

    Private Shared Sub Valor(ByVal form As Form, ByVal nombre As String, ByVal v As Object)
        CallByName(Control(form, nombre), "Value", CallType.Let, v)
        Application.DoEvents()
    End Sub

    Private Shared Function Valores(ByVal grid As Grid, ByVal columna As String) As List(Of String)
        Return (From i As Integer In Enumerable.Range(0, grid.RowCount) Select CStr(grid.GetRow(i).Cells(columna).Value)).ToList()
    End Function

    Private Shared Sub Marcar(ByVal form As CIMnto, ByVal columna As String, ByVal valor As String, Optional ByVal cantidad As Object = Nothing)
        Dim grid As Grid = DirectCast(Control(form, "Grid"), Grid)
        Dim i As Integer = Valores(grid, columna).IndexOf(valor)
        Assert.GreaterOrEqual(i, 0, valor & " en " & columna & ": " & String.Join(",", Valores(grid, columna)))
        If cantidad IsNot Nothing Then grid.GetRow(i).Cells("CantidadMarca1").Value = cantidad
        form.CheckRecord(i)
        Application.DoEvents()
    End Sub

    Private Shared Sub Borrar(ByVal bo As BusinessHelper, ByVal ParamArray clave() As Object)
        Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
        If dt.Rows.Count > 0 Then bo.Delete(dt)
    End Sub

    Private Shared Sub Poner(ByVal bo As BusinessHelper, ByVal clave() As Object, ByVal campo As String, ByVal valor As Object)
        Dim dt As DataTable = bo.SelOnPrimaryKey(clave)
        dt.Rows(0)(campo) = valor
        bo.Update(dt)
    End Sub

#End Region

End Class
