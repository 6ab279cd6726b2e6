' 023 Diario with 072 Ficheros: the journal's "Exportación para el Registro Mercantil" opens the
' export dialog (frmRegistroMercantil), which shows the file parameters and, of them, the columns
' that the RM model's rows name ("{NIFDeclarante}", "{RazonSocialDeclarante}").
Partial Public Class DiarioTests

    <Test()> Public Sub LaExportacionAlRegistroMercantilMuestraLosParametrosDeSuModelo()
        Dim diario As FormBase = DirectCast(Pantallas.Abrir("CIDIARIO"), FormBase)
        Dim visibles As New List(Of String)
        Dim nif As String = Nothing
        Pantallas.Accion(diario, "Exportación para el Registro Mercantil",
            Function(f As Form, texto As String)
                If f.GetType().Name = "frmRegistroMercantil" Then
                    Dim grid As Cyrinex.Expertis.Engine.UI.Grid = Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(f, "grdParametros")
                    Dim dt As DataTable = DirectCast(grid.DataSource, DataTable)
                    nif = CStr(dt.Rows(0)("NIFDeclarante"))
                    For Each c As Janus.Windows.GridEX.GridEXColumn In grid.RootTable.Columns
                        If c.Visible Then visibles.Add(c.Key)
                    Next
                End If
                Return DialogResult.Cancel
            End Function)
        Assert.AreEqual("B12345678", nif)
        CollectionAssert.AreEquivalent(New String() {"NIFDeclarante", "RazonSocialDeclarante"}, visibles)
    End Sub

End Class

' The entry editor (MASINUE) is opened by the journal's actions with the year and the kind of
' entry (its menu item is hidden): "Asiento Nuevo" opens it empty for the journal's year.
Partial Public Class DiarioTests

    <Test()> Public Sub ElAsientoNuevoSeAbreDesdeElDiario()
        Dim diario As FormBase = DirectCast(Pantallas.Abrir("CIDIARIO"), FormBase)
        Dim textos As List(Of String) = Pantallas.Accion(diario, "Asiento Nuevo", Function(f As Form, texto As String) DialogResult.OK)
        Assert.IsEmpty(textos, String.Join(" | ", textos))
        Assert.IsTrue(ExpertisApp.IsFormOpen("MASINUE"))
        Dim asiento As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = "AsientoNuevo")
        Assert.AreEqual(0, DirectCast(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(asiento, "Grid").DataSource, DataTable).Rows.Count)
    End Sub

    ' A new predefined entry (MASINUE opened without the journal's parameters) takes the year the
    ' journal windows share; the simulation opened alone shows only its designer's tab, which holds
    ' no year, so the entry gets none: the tab's name is no year.
    <Test()> Public Sub ElAsientoPredefinidoNoTomaComoEjercicioElNombreDeUnaPestana()
        Pantallas.Responder(Sub() ShellSession.OpenProgram("CISIMUCONT"))
        Dim textos As List(Of String) = Pantallas.Responder(Sub() ShellSession.OpenProgram("MASINUE"))
        Assert.AreEqual("El Ejercicio Contable '' no existe.", textos(0))
        Dim asiento As Form = Application.OpenForms.Cast(Of Form)().First(Function(f) f.GetType().Name = "AsientoNuevo")
        Assert.AreEqual(String.Empty, Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Grid)(asiento, "Grid").Columns("IDEjercicio").DefaultValue & String.Empty)
    End Sub

End Class
