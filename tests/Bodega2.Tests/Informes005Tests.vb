' 005 Bodega: the reports printed from the screens' print commands: the intakes' list with
' the query's dates as formulas, the planned operations by the ticked or current plan, the farm works
' ticked, and the intake's pallets' ticket a row a pallet.
Partial Public Class BodegaMaestrosTests

    Private Shared Function Seleccion() As String
        Return Ayudas.Documento().RecordSelectionFormula
    End Function

    <Test()> Public Sub InformeEntradasDeUvaConLasFechasDeLaConsulta()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("BDGCIENTRADAS"), CIMnto)
        Try
            Ayudas.Valor(form, "FwiFechaD", #9/1/2025#)
            Ayudas.Imprimir(form, "ENTUVAGEN")
            Dim documento As Object = Ayudas.Documento()
            StringAssert.Contains("2025", CStr(documento.DataDefinition.FormulaFields("fechadesde").Text))
            StringAssert.Contains("3000", CStr(documento.DataDefinition.FormulaFields("fechahasta").Text))
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub InformeOperacionesPlanificadasPorElPlan()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("BDGCIOPERPL"), CIMnto)
        Try
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "NOperacionPlan", "OPP098-D2")
            Ayudas.Imprimir(form, "BDGLSTPLANIF")
            StringAssert.Contains("OPP098-D2", Seleccion())
            Dim plan As SimpleMnto = DirectCast(Ayudas.Abrir("BDGOPERCNPL"), SimpleMnto)
            Ayudas.SinMensajes(Sub() plan.NavigateToPrimaryKey(New Object() {"OPP098-D2"}))
            Ayudas.Imprimir(plan, "BDGREGEMBOT")
            StringAssert.Contains("OPP098-D2", Seleccion())
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub InformeTrabajosDeFincasMarcados()
        Dim form As CIMnto = DirectCast(Ayudas.Abrir("BDGCITRABAJOSFINCAS"), CIMnto)
        Try
            Ayudas.SinMensajes(Sub() form.Execute())
            Ayudas.Marcar(form, "CodTrabajo", "PODA")
            Ayudas.Imprimir(form, "TRABFINCA")
            Assert.AreEqual({"PODA"}, (From r As DataRow In Ayudas.Informe().Rows Select CStr(r("CodTrabajo"))).ToArray())
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

    <Test()> Public Sub InformeTicketDePaletsUnaFilaPorPalet()
        Dim form As SimpleMnto = DirectCast(Ayudas.Abrir("BDGENTR"), SimpleMnto)
        Try
            Ayudas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {900510}))
            Ayudas.Imprimir(form, "ALBENTUVA")
            StringAssert.Contains("900510", Seleccion())
            Ayudas.Valor(form, "ntbNumeroPalets", 3)
            Ayudas.Imprimir(form, "BDGTKTPALET")
            Assert.AreEqual({"1/3", "2/3", "3/3"}, (From r As DataRow In Ayudas.Informe().Rows Select CStr(r("Palet"))).ToArray())
        Finally
            Ayudas.Cerrar()
        End Try
    End Sub

End Class
