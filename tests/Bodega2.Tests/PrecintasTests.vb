' 005 Bodega: the seals' returns to the Consejo and the seals' history (Bodega > Embotellado), opened from their menu items.
Partial Public Class BodegaMaestrosTests

    Private Shared ReadOnly DevolucionPR26 As New Guid("c0050000-0000-0000-0000-0000000000b1")

    ''' <summary>The seeded lot PR26 of the seals (its stock and seal range) as a test found it, or put back.</summary>
    Private Shared Function LotePR26(Optional ByVal stock As Double = -1, Optional ByVal desde As Double = 0) As DataRow
        Dim f As New Filter
        f.Add(New StringFilterItem("IDArticulo", "P005-PREC"))
        f.Add(New StringFilterItem("Lote", "PR26"))
        Dim bo As New Cyrinex.Expertis.Business.Negocio.ArticuloAlmacenLote
        Dim dt As DataTable = bo.Filter(f)
        If stock >= 0 Then
            dt.Rows(0)("StockFisico") = stock
            dt.Rows(0)("NPrecintaDesde") = desde
            bo.Update(dt)
            Dim boAA As New Cyrinex.Expertis.Business.Negocio.ArticuloAlmacen
            Dim aa As DataTable = boAA.SelOnPrimaryKey("P005-PREC", "A005")
            aa.Rows(0)("StockFisico") = stock
            boAA.Update(aa)
        End If
        Return dt.Rows(0)
    End Function

    ''' <summary>The returns show; "Deshacer devolución" on the one ticked puts its 50 seals back into lot PR26 and drops it.</summary>
    <Test()> Public Sub DevolucionesDePrecintasDeshaceLaDevolucionMarcada()
        Dim bo As New BdgDevolucionesPrecinta
        Dim devolucion As DataTable = bo.SelOnPrimaryKey(DevolucionPR26)
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEVPRECINTAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"PR26", "PR25"}, Pantallas.Columna(form.Grid, "Lote"))
            Assert.AreEqual("Precintas D.O. 0,75 l", form.Grid.GetRow(0).Cells("DescArticulo").Value)

            Pantallas.Marcar(form, "Lote", "PR26")
            Dim textos As List(Of String) = Pantallas.Accion(form, "Deshacer devolución",
                Function(f As Form, texto As String) If(texto.StartsWith("¿Desea"), DialogResult.Yes, DialogResult.OK))
            Assert.AreEqual(0, bo.SelOnPrimaryKey(DevolucionPR26).Rows.Count, String.Join(" | ", textos))
            Dim lote As DataRow = LotePR26()
            Assert.AreEqual(1000, CDbl(lote("StockFisico")))
            Assert.AreEqual(1001, CDbl(lote("NPrecintaDesde")))
            Assert.AreEqual(2000, CDbl(lote("NPrecintaHasta")))
            CollectionAssert.AreEquivalent(New String() {"PR25"}, Pantallas.Columna(form.Grid, "Lote"))
        Finally
            Pantallas.Cerrar()
            If bo.SelOnPrimaryKey(DevolucionPR26).Rows.Count = 0 Then
                devolucion.Rows(0).SetAdded()
                bo.Update(devolucion)
                LotePR26(950, 1051)
            End If
        End Try
    End Sub

    ''' <summary>Nothing ticked, or a date before the return ticked: the undo is refused and the return stays.</summary>
    <Test()> Public Sub DeshacerDevolucionSinMarcasOConFechaAnteriorSeRechaza()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEVPRECINTAS"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            Dim textos As List(Of String) = Pantallas.Accion(form, "Deshacer devolución", Function(f As Form, texto As String) DialogResult.OK)
            CollectionAssert.AreEqual(New String() {"No se han seleccionado registros."}, textos)

            Pantallas.Marcar(form, "Lote", "PR25")
            textos = Pantallas.Accion(form, "Deshacer devolución",
                Function(f As Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmFechas Then Pantallas.Control(Of CalendarBox)(f, "CldTrabajo").Value = #3/19/2026#
                    Return If(texto.StartsWith("¿Desea"), DialogResult.Yes, DialogResult.OK)
                End Function)
            Assert.AreEqual("No se puede deshacer la devolución de una precinta en una fecha anterior a la misma.", textos.Last())
            Assert.AreEqual(1, New BdgDevolucionesPrecinta().SelOnPrimaryKey(New Guid("c0050000-0000-0000-0000-0000000000b2")).Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A return that is gone, or whose seals' article no longer exists, fails alone: its result tells why and it stays.</summary>
    <Test()> Public Sub DeshacerDevolucionesErroneasLasDejaComoEstaban()
        Dim bo As New BdgDevolucionesPrecinta
        Dim id As Guid = Guid.NewGuid()
        Dim dt As DataTable = bo.AddNewForm()
        dt.Rows(0)("IDDevolucionPrecinta") = id
        dt.Rows(0)("Fecha") = Today
        dt.Rows(0)("IDArticulo") = "P005-NOEXISTE"
        dt.Rows(0)("IDAlmacen") = "A005"
        dt.Rows(0)("Cantidad") = 5
        bo.Update(dt)
        Try
            Dim r As Cyrinex.Expertis.Business.Negocio.StockUpdateData() = ExpertisApp.ExecuteTask(Of BdgDevolucionesPrecinta.stDeshacerDevoluciones, Cyrinex.Expertis.Business.Negocio.StockUpdateData())(
                AddressOf BdgDevolucionesPrecinta.DeshacerDevoluciones, New BdgDevolucionesPrecinta.stDeshacerDevoluciones(New Guid() {Guid.NewGuid(), id}, Today))
            Assert.AreEqual(2, r.Length)
            Assert.IsTrue(r.All(Function(x) x.Estado = Cyrinex.Expertis.Business.Negocio.EstadoStock.Erroneo))
            StringAssert.Contains("no existe", r(1).Detalle)
            Assert.AreEqual(1, bo.SelOnPrimaryKey(id).Rows.Count)
        Finally
            bo.Delete(bo.SelOnPrimaryKey(id))
        End Try
    End Sub

    ''' <summary>Answers frmFecha with a year, a period and (marking) a presentation date or none; any other dialog with OK.</summary>
    Private Shared Function Periodo(ByVal año As String, ByVal numero As String, Optional ByVal presentada As Object = Nothing) As Func(Of Form, String, DialogResult)
        Return Function(f As Form, texto As String)
                   If TypeOf f Is Cyrinex.Expertis.Application.ERP.Bodega.frmFecha Then
                       Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtAño").Text = año
                       Pantallas.Control(Of System.Windows.Forms.Control)(f, "txtPeriodo").Text = numero
                       If presentada IsNot Nothing Then Pantallas.Control(Of CalendarBox)(f, "CldFechaPresentacion").Value = presentada
                   End If
                   Return DialogResult.OK
               End Function
    End Function

    ''' <summary>The history shows by year; period 2026/1 is marked as presented, then unmarked; a filed one can't be marked again.</summary>
    <Test()> Public Sub HistoricoDePrecintasMarcaYDesmarcaLaDeclaracion()
        Dim bo As New BdgHistoricoPrecintas
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIHISTPRECINTAS"), CIMnto)
        Try
            Pantallas.Control(Of System.Windows.Forms.Control)(form, "txtEjercicio").Text = "2026"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"PR26", "PR25"}, Pantallas.Columna(form.Grid, "Lote"))

            Dim textos As List(Of String) = Pantallas.Accion(form, "Marcar/desmarcar Declaración como presentada", Periodo("2026", "1", #4/10/2026#))
            Assert.AreEqual("Declaración marcada como presentada correctamente.", textos.Last())
            Assert.AreEqual(#4/10/2026#, CDate(bo.SelOnPrimaryKey(New Guid("c0050000-0000-0000-0000-0000000000c2")).Rows(0)("FechaPresentacion")))
            textos = Pantallas.Accion(form, "Marcar/desmarcar Declaración como presentada", Periodo("2026", "1", #4/11/2026#))
            Assert.AreEqual("La declaración ya ha sido presentada.", textos.Last())

            textos = Pantallas.Accion(form, "Marcar/desmarcar Declaración como presentada", Periodo("2026", "1", DBNull.Value))
            Assert.AreEqual("Declaración desmarcada como presentada correctamente.", textos.Last())
            Assert.IsTrue(IsDBNull(bo.SelOnPrimaryKey(New Guid("c0050000-0000-0000-0000-0000000000c2")).Rows(0)("FechaPresentacion")))
            textos = Pantallas.Accion(form, "Marcar/desmarcar Declaración como presentada", Periodo("2026", "1", DBNull.Value))
            Assert.AreEqual("La declaración todavía no ha sido presentada.", textos.Last())
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A filed period and one with no rows are not deleted; an unfiled one is.</summary>
    <Test()> Public Sub HistoricoDePrecintasSoloEliminaDeclaracionesNoPresentadas()
        Dim bo As New BdgHistoricoPrecintas
        Dim f As New Filter
        f.Add(New NumberFilterItem("Año", 2026))
        Dim periodo2026 As DataTable = bo.Filter(f)
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIHISTPRECINTAS"), CIMnto)
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Eliminar Declaración", Periodo("2025", "4"))
            Assert.AreEqual("La declaración ha sido presentada y no se puede eliminar.", textos.Last())
            textos = Pantallas.Accion(form, "Eliminar Declaración", Periodo("2024", "1"))
            Assert.AreEqual("No existen registros para el año y periodo indicados.", textos.Last())

            textos = Pantallas.Accion(form, "Eliminar Declaración", Periodo("2026", "1"))
            Assert.AreEqual("Histórico borrado correctamente.", textos.Last())
            Assert.AreEqual(0, bo.Filter(f).Rows.Count)
            CollectionAssert.AreEquivalent(New String() {"PR25"}, Pantallas.Columna(form.Grid, "Lote"))
        Finally
            Pantallas.Cerrar()
            If bo.Filter(f).Rows.Count = 0 Then
                For Each r As DataRow In periodo2026.Rows
                    r.SetAdded()
                Next
                bo.Update(periodo2026)
            End If
        End Try
    End Sub

End Class
