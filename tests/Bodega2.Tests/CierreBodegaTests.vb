' 005 Bodega: the deposits' query with its winery closing and the closings' query (Bodega > Depósitos), opened from
' their menu items. Building N094 holds N94B (400 l, D094A) and N94C (600 l, D094B), and N94A no more (0 l); the
' closing of 31 December 2025 ("Cierre 2025") archived N94B.
Partial Public Class BodegaMaestrosTests

    Private Shared Function LotesCierre(ByVal fecha As Date) As String()
        Dim f As New Filter
        f.Add(New DateFilterItem("FechaCierreBodega", FilterOperator.GreaterThanOrEqual, fecha))
        f.Add(New DateFilterItem("FechaCierreBodega", FilterOperator.LessThan, fecha.AddDays(1)))
        Return New BdgCierreBodegaCabecera().Filter(f).AsEnumerable().Select(Function(r) CStr(r("Lote"))).ToArray()
    End Function

    ''' <summary>N094's deposits show their wines; "Cierre de Bodega" on 31 January 2030 archives the wines the
    ''' deposits hold (N94B and N94C, not N94A at 0) under the date and description given.</summary>
    <Test()> Public Sub DepositosMuestraLosVinosYCierraLaBodega()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEPOSITOS"), CIMnto)
        Try
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxIDNave").Value = "N094"
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEquivalent(New String() {"N94B", "N94C"}, Pantallas.Columna(form.Grid, "Lote"))

            Dim textos As List(Of String) = Pantallas.Accion(form, "Cierre de Bodega",
                Function(f As Form, texto As String)
                    If f.GetType().Name = "frmConfigCierreBodega" Then
                        Pantallas.Control(Of CalendarBox)(f, "cbxlFechaCierre").Value = #1/31/2030#
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.TextBox)(f, "txtDescCierreBodega").Text = "Cierre enero"
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbAceptar").PerformClick()
                        Return DialogResult.OK
                    End If
                    Return DialogResult.Yes
                End Function)
            Assert.AreEqual("Proceso finalizado.", textos.Last())
            Dim lotes As String() = LotesCierre(#1/31/2030#)
            CollectionAssert.IsSubsetOf(New String() {"N94B", "N94C"}, lotes)
            CollectionAssert.DoesNotContain(lotes, "N94A")
            Dim r As DataRow = New BdgCierreBodegaCabecera().Filter(New StringFilterItem("Lote", "N94C")).AsEnumerable().First(Function(x) CDate(x("FechaCierreBodega")) = #1/31/2030#)
            Assert.AreEqual("Cierre enero", r("DescCierreBodega"))
            Assert.AreEqual("D094B", r("IDDeposito"))
            Assert.AreEqual(600.0, CDbl(r("OcupacionUDArt")), 0.000001)
        Finally
            Pantallas.Cerrar()
            ExpertisApp.ExecuteTask(Of Date)(AddressOf BdgCierreBodegaCabecera.DeleteCierre, #1/31/2030#)
        End Try
    End Sub

    ''' <summary>The closings show the seeded closing's row, alone when its date is chosen; "Borrar Cierre" of 28 February 2030 deletes that day's
    ''' closing and leaves the others.</summary>
    <Test()> Public Sub CierreBodegaMuestraElCierreYLoBorra()
        ExpertisApp.ExecuteTask(Of BdgCierreBodegaCabecera.StCierreBodega)(AddressOf BdgCierreBodegaCabecera.CierreBodega, New BdgCierreBodegaCabecera.StCierreBodega(#2/28/2030#, "Cierre febrero"))
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCICIERREBODEGA"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.Contains(Pantallas.Columna(form.Grid, "DescCierreBodega"), "Cierre febrero")
            ' The closing's date chosen, only that closing's rows show.
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cbxFechaCierreBodega").Value = #12/31/2025#
            Pantallas.SinMensajes(Sub() Pantallas.Comando(form, "ExecuteQuery"))
            CollectionAssert.AreEqual(New String() {"Cierre 2025"}, Pantallas.Columna(form.Grid, "DescCierreBodega"))
            Assert.AreEqual("N94B", form.Grid.GetRow(0).Cells("Lote").Value)
            Assert.AreEqual(400.0, CDbl(form.Grid.GetRow(0).Cells("OcupacionUDArt").Value), 0.000001)

            Dim textos As List(Of String) = Pantallas.Accion(form, "Borrar Cierre",
                Function(f As Form, texto As String)
                    If f.GetType().Name = "frmFechaBorradoCierre" Then
                        Pantallas.Control(Of CalendarBox)(f, "cbxFechaCierre").Value = #2/28/2030#
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbAceptar").PerformClick()
                        Return DialogResult.OK
                    End If
                    Return DialogResult.Yes
                End Function)
            Assert.AreEqual("Proceso finalizado.", textos.Last())
            Assert.IsEmpty(LotesCierre(#2/28/2030#))
            CollectionAssert.AreEqual(New String() {"N94B"}, LotesCierre(#12/31/2025#))
        Finally
            Pantallas.Cerrar()
            ExpertisApp.ExecuteTask(Of Date)(AddressOf BdgCierreBodegaCabecera.DeleteCierre, #2/28/2030#)
        End Try
    End Sub

    ''' <summary>The closing's dialog asks for the date: accepted without one it says so and stays open.</summary>
    <Test()> Public Sub ConfigCierreBodegaPideLaFecha()
        Using dlg As New Cyrinex.Expertis.Application.ERP.Bodega.frmConfigCierreBodega
            dlg.Show()
            Dim aceptar As Cyrinex.Expertis.Engine.UI.Button = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "cmbAceptar")
            CollectionAssert.AreEqual(New String() {"La Fecha del Cierre es un campo Obligatorio"}, Pantallas.Responder(Sub() aceptar.PerformClick()))
            dlg.Close()
            Assert.IsTrue(dlg.Visible)
            Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "cmbCancelar").PerformClick()
            dlg.Close()
            Assert.IsFalse(dlg.Visible)
        End Using
    End Sub

    ''' <summary>The closing's dialog cancelled, the closing is cancelled and nothing is archived.</summary>
    <Test()> Public Sub CierreDeBodegaCanceladoNoArchiva()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGCIDEPOSITOS"), CIMnto)
        Dim antes As Integer = New BdgCierreBodegaCabecera().Filter().Rows.Count
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Cierre de Bodega",
                Function(f As Form, texto As String)
                    If f.GetType().Name = "frmConfigCierreBodega" Then
                        Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(f, "cmbCancelar").PerformClick()
                        Return DialogResult.Cancel
                    End If
                    Return DialogResult.Yes
                End Function)
            Assert.AreEqual("Proceso cancelado.", textos.Last())
            Assert.AreEqual(antes, New BdgCierreBodegaCabecera().Filter().Rows.Count)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>The deleting's date dialog, accepted without a date, stays open through the close that accept brings,
    ''' and its close box then closes it.</summary>
    <Test()> Public Sub FechaBorradoCierreSeCierraTrasAceptarSinFecha()
        Using dlg As New Cyrinex.Expertis.Application.ERP.Bodega.frmFechaBorradoCierre
            dlg.Show()
            Dim aceptar As Cyrinex.Expertis.Engine.UI.Button = Pantallas.Control(Of Cyrinex.Expertis.Engine.UI.Button)(dlg, "cmbAceptar")
            CollectionAssert.AreEqual(New String() {"La Fecha del Cierre es un campo Obligatorio"}, Pantallas.Responder(Sub() aceptar.PerformClick()))
            dlg.Close()
            Assert.IsTrue(dlg.Visible)
            dlg.Close()
            Assert.IsFalse(dlg.Visible)
        End Using
    End Sub

End Class
