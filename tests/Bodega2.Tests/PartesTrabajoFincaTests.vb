' 005 Bodega: the vineyards' work reports (Bodega > Campo > Partes de Trabajo de Fincas), opened from its menu
' item; "Generar Partes" writes a report for each operator of a crew through 064 BdgPartesTrabajoFinca.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly DiaPartes As New Date(2026, 3, 5)

    Private Shared Sub BorrarPartes(ByVal fecha As Date)
        Dim bo As New BdgPartesTrabajoFinca
        Dim dt As DataTable = bo.Filter(New DateFilterItem("Fecha", fecha))
        If dt.Rows.Count > 0 Then bo.Delete(dt)
    End Sub

    ''' <summary>"Generar Partes" with frmGenerarParte filled for crew CU007 pruning F005-1's sub-vineyard F005-2.</summary>
    Private Shared Function GenerarPartes(ByVal form As CIMnto, ByVal borrarExistentes As DialogResult) As List(Of String)
        Return Pantallas.Accion(form, "Generar Partes",
            Function(f As Form, texto As String)
                If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmGenerarParte Then
                    Pantallas.Control(Of CalendarBox)(f, "cbxFecha").Value = DiaPartes
                    Pantallas.Control(Of AdvSearch)(f, "advIDGrupo").Text = "CU007"
                    Pantallas.Control(Of AdvSearch)(f, "advIDSubTipoTrabajo").Text = "B005PODA"
                    Pantallas.Control(Of AdvSearch)(f, "advIDFinca").Text = "F005-1"
                    Pantallas.Control(Of AdvSearch)(f, "advIDFincaHija").Text = "F005-2"
                    Pantallas.Control(Of AdvSearch)(f, "advIDObjetivoCampo").Text = "B005PODA"
                    Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbAceptar").PerformClick()
                    Return f.DialogResult
                End If
                Return borrarExistentes
            End Function)
    End Function

    ''' <summary>The seeded report of 2 March shows with its vineyards and operator; its overtime changed in the grid is saved.</summary>
    <Test()> Public Sub PartesTrabajoFincaMuestraYGuardaElParte()
        Dim bo As New BdgPartesTrabajoFinca
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIPARTESTRABAJOFINCA"), CIMnto)
        Try
            Pantallas.Control(Of CalendarBox)(form, "cbxFechaDesde").Value = #3/2/2026#
            Pantallas.Control(Of CalendarBox)(form, "cbxFechaHasta").Value = #3/2/2026#
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim fila As Integer = Pantallas.Fila(form.Grid, "IDPartesTrabajoFinca", "90050201")
            Assert.AreEqual("F005-1", form.Grid.GetRow(fila).Cells("CFinca").Value)
            Assert.AreEqual("F005-2", form.Grid.GetRow(fila).Cells("CFincaHija").Value)
            Assert.AreEqual("Viticultor de La Loma", form.Grid.GetRow(fila).Cells("DescOperario").Value)

            Pantallas.SinMensajes(Sub() Pantallas.Escribir(form.Grid, fila, "HorasExtra", "2"))
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(2, CDbl(bo.SelOnPrimaryKey(90050201).Rows(0)("HorasExtra")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(90050201)
            dt.Rows(0)("HorasExtra") = 0
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>
    ''' "Generar Partes" writes a report for each of the crew's two operators, for F005-1's campaign project, and
    ''' the grid shows the day; generated again, with the day's reports deleted, the day still holds two.
    ''' </summary>
    <Test()> Public Sub PartesTrabajoFincaGeneraUnPartePorOperario()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIPARTESTRABAJOFINCA"), CIMnto)
        Try
            Dim textos As List(Of String) = GenerarPartes(form, DialogResult.Yes)
            Assert.AreEqual(1, textos.Count, String.Join(" | ", textos))
            Dim partes As DataTable = New BdgPartesTrabajoFinca().Filter(New DateFilterItem("Fecha", DiaPartes))
            CollectionAssert.AreEquivalent(New String() {"OP007A", "OP007B"}, (From r As DataRow In partes.Rows Select CStr(r("IDOperario"))).ToArray())
            For Each r As DataRow In partes.Rows
                Assert.AreEqual(90050002, CInt(r("IDObra")))
                Assert.AreEqual("B005PODA", r("IDSubtipoTrabajo"))
                Assert.AreEqual(New Guid("00500000-0000-0000-0000-0000000000f2"), r("IDFincaHija"))
            Next
            CollectionAssert.AreEquivalent(New String() {"OP007A", "OP007B"}, Pantallas.Columna(form.Grid, "IDOperario"))

            textos = GenerarPartes(form, DialogResult.Yes)
            Assert.AreEqual(2, textos.Count, String.Join(" | ", textos))
            StringAssert.StartsWith("¿Desea borrar los partes existentes", textos(1))
            Assert.AreEqual(2, New BdgPartesTrabajoFinca().Filter(New DateFilterItem("Fecha", DiaPartes)).Rows.Count)
        Finally
            Pantallas.Cerrar()
            BorrarPartes(DiaPartes)
        End Try
    End Sub

    ''' <summary>The dialog names the fields left empty (the sub-vineyard too: reports are kept by sub-vineyard) and stays open.</summary>
    <Test()> Public Sub GenerarParteExigeLosCamposObligatorios()
        Dim dlg As New Cyrinex.Expertis.Application.ERP.Bodega.frmGenerarParte
        Dim textos As List(Of String) = Pantallas.Responder(
            Sub()
                dlg.Show()
                Pantallas.Control(Of CalendarBox)(dlg, "cbxFecha").Value = DiaPartes
                Pantallas.Control(Of AdvSearch)(dlg, "advIDSubTipoTrabajo").Text = "B005PODA"
                Pantallas.Control(Of AdvSearch)(dlg, "advIDObjetivoCampo").Text = "B005PODA"
                Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "cmbAceptar").PerformClick()
            End Sub)
        Try
            CollectionAssert.AreEqual(New String() {"Los campos Finca, Finca Hija, Grupo son obligatorios."}, textos)
            Assert.AreNotEqual(DialogResult.OK, dlg.DialogResult)
        Finally
            dlg.Dispose()
        End Try
    End Sub

    ''' <summary>A vineyard without a campaign project generates no report.</summary>
    <Test()> Public Sub GenerarPartesSinObraCampañaFalla()
        Dim datos As New BdgPartesTrabajoFinca.dataGenerarPartesTrabajoFinca(DiaPartes, "CU007", "GEN", "B005LAB", "B005PODA", New Guid("00500000-0000-0000-0000-0000000000f2"), Nothing, "B005PODA")
        Dim ex As Exception = Assert.Catch(Sub() ExpertisApp.ExecuteTask(Of BdgPartesTrabajoFinca.dataGenerarPartesTrabajoFinca)(AddressOf BdgPartesTrabajoFinca.GenerarPartesTrabajoFinca, datos))
        StringAssert.Contains("no tiene Obra Campaña", ex.Message)
        Assert.AreEqual(0, New BdgPartesTrabajoFinca().Filter(New DateFilterItem("Fecha", DiaPartes)).Rows.Count)
    End Sub

End Class
