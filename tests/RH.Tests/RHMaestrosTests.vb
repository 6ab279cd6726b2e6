' 054 RH: the human resources masters kept in a grid (GridMnto) save what is typed in their grid
' through their own business object: aptitudes, groups of workers, the trades with their company.
<TestFixture()> Public Class RHMaestrosTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub CerrarSesion()
        ShellSession.Close()
    End Sub

    <TestCase("MNTOAPTITUD", "IDAptitud", "DescAptitud", "APTO")>
    <TestCase("MNTOCOLECTIVO", "IDColectivo", "DescColectivo", "GEN")>
    Public Sub ElMaestroMuestraSusFilasYGuardaUnaNueva(ByVal [alias] As String, ByVal clave As String, ByVal descripcion As String, ByVal sembrada As String)
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram([alias]), GridMnto)
        Try
            Responder(Sub() form.Requery.InvokeOnClick(), Function(f As Form) DialogResult.OK)
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Assert.IsTrue(dt.Select(clave & " = '" & sembrada & "'").Length = 1)
            Dim r As DataRow = dt.NewRow()
            r(clave) = "TST"
            r(descripcion) = "Prueba"
            dt.Rows.Add(r)
            Dim dialogos As New List(Of String)
            Responder(Sub() form.UpdateData(), Function(f As Form)
                                                   dialogos.Add(Texto(f))
                                                   Return DialogResult.OK
                                               End Function)
            Assert.IsEmpty(dialogos, String.Join(" | ", dialogos))
            Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(form.EntityName)
            Dim guardada As DataTable = bo.SelOnPrimaryKey("TST")
            Assert.AreEqual("Prueba", guardada.Rows(0)(descripcion))
            bo.Delete(guardada)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>The code of a saved row is the record's key: its cell does not open for editing.</summary>
    <TestCase("MNTOGRUPOFORMACION", "IdGrupoFormacion", "DescGrupoFormacion")>
    <TestCase("MNTOAPTITUD", "IDAptitud", "DescAptitud")>
    <TestCase("MNTOMODALIDADFORMACION", "IDModalidad", "DescModalidad")>
    Public Sub ElCodigoDeUnaFilaGuardadaNoSeEdita(ByVal [alias] As String, ByVal clave As String, ByVal descripcion As String)
        Dim form As GridMnto = DirectCast(ShellSession.OpenProgram([alias]), GridMnto)
        Dim bo As BusinessHelper = BusinessHelper.CreateBusinessObject(form.EntityName)
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)(clave) = "TSTK"
        dt.Rows(0)(descripcion) = "Prueba"
        bo.Update(dt)
        Try
            Responder(Sub() form.Requery.InvokeOnClick(), Function(f As Form) DialogResult.OK)
            form.Grid.Row = Pantallas.Fila(form.Grid, clave, "TSTK")
            form.Grid.CurrentColumn = form.Grid.RootTable.Columns(clave)
            form.Grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
            Application.DoEvents()
            Assert.AreEqual(Janus.Windows.GridEX.EditMode.EditOff, form.Grid.EditMode)
        Finally
            ShellSession.CloseForms()
            bo.Delete(bo.SelOnPrimaryKey("TSTK"))
        End Try
    End Sub

End Class
