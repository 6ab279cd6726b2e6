' 005 Bodega: the grape tariffs (Bodega > Vendimia > Tarifas de Uva), opened from their menu item.
Partial Public Class BodegaMaestrosTests

    ''' <summary>A tariff by formula is saved with the formula typed, and its "Validar" finds the syntax correct.</summary>
    <Test()> Public Sub TarifasGuardaUnaTarifaPorFormulaYValidaSuFormula()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTARIFA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "NewRow"))
            form.CurrentRow("IDTarifa") = "B005X"
            form.CurrentRow("DescTarifa") = "Uva por grado y acidez"
            Dim tipo As Cyrinex.Expertis.Engine.UI.ComboBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbTipoTarifa")
            tipo.Value = BdgTarifa.enumBdgTipoTarifa.Formula
            Pantallas.Salir(tipo)
            Dim formula As Cyrinex.Expertis.Engine.UI.TextBox = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtTextoFormula")
            formula.Text = "Grado * 0.04 + (Acidez > 5 ? 0.02 : 0)"
            Pantallas.Salir(formula)
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim saved As DataRow = New BdgTarifa().SelOnPrimaryKey("B005X").Rows(0)
            Assert.AreEqual("Grado * 0.04 + (Acidez > 5 ? 0.02 : 0)", saved("TextoFormula"))
            Assert.AreEqual(CInt(BdgTarifa.enumBdgTipoTarifa.Formula), CInt(saved("TipoTarifa")))

            Dim textos As List(Of String) = Pantallas.Responder(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmdValidate").PerformClick())
            CollectionAssert.AreEqual(New String() {"Comprobación de sintaxis correcta."}, textos)
        Finally
            Pantallas.Cerrar()
            Borrar(New BdgTarifa, "B005X")
        End Try
    End Sub

    ''' <summary>A formula that does not parse, or an empty one, is refused, and the correct-syntax message is not shown.</summary>
    <Test()> Public Sub UnaTarifaRechazaUnaFormulaMalEscrita()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTARIFA"), SimpleMnto)
        Try
            form.NavigateToPrimaryKey(New Object() {"B005F"})
            Application.DoEvents()
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtTextoFormula").Text = "Grado * (0.05 +"
            Dim ex As Exception = Assert.Catch(Sub() Pantallas.Responder(Sub() Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(form, "cmdValidate").PerformClick()))
            StringAssert.Contains("Error de sintaxis en la fórmula de la tarifa", ex.Message)
        Finally
            Pantallas.Cerrar()
        End Try
        Dim vacia As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of BdgTarifa.StScriptValidate)(AddressOf BdgTarifa.ScriptValidate, New BdgTarifa.StScriptValidate("B005F", " ")))
        StringAssert.Contains("está vacía", vacia.Message)
    End Sub

    ''' <summary>A tariff shows only the page of its type: the steps tariff its grades, and a change to a variables' type the variables' page.</summary>
    <Test()> Public Sub UnaTarifaMuestraSoloLaPaginaDeSuTipo()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGTARIFA"), SimpleMnto)
        Try
            Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {"B005T"}))
            Application.DoEvents()
            Dim tab As Cyrinex.Expertis.Engine.UI.Tab = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Tab)(form, "TabConfiguraTarifa")
            Dim visibles As Func(Of List(Of String)) = Function() (From p As Janus.Windows.UI.Tab.UITabPage In tab.TabPages Where p.TabVisible Select p.Key).ToList()
            CollectionAssert.AreEqual(New String() {"TabPageGrado"}, visibles())
            Dim grados As Grid = Pantallas.Control(Of Grid)(form, "GridBdgTarifaGrado")
            CollectionAssert.AreEqual(New String() {"12", "13"}, Pantallas.Columna(grados, "Grado").Select(Function(g) CStr(CDbl(g))).ToList())

            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cmbTipoTarifa").Value = BdgTarifa.enumBdgTipoTarifa.VariablesTramo
            Application.DoEvents()
            CollectionAssert.AreEqual(New String() {"TabPageVariables"}, visibles())
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
