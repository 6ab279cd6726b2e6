' 005 Bodega: the deposits' diagram (Bodega > Depósitos > BDGDIAGRAMA). The diagram 99001 (99_005_BodegaTanquesDiagrama)
' holds the tanks D099A, D099B, D099C (the wine T99C) and D099K; the intake E-9902 (300 kg) is still to go into a deposit.
Partial Public Class BodegaMaestrosTests

    Private Shared Function Diagrama099() As SimpleMnto
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGDIAGRAMA"), SimpleMnto)
        Pantallas.SinMensajes(Sub() form.NavigateToPrimaryKey(New Object() {99001}))
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>The diagram draws its four tanks; a tank moved on the drawing keeps its place, saved through BdgDiagramaDeposito.</summary>
    <Test()> Public Sub DiagramaDibujaSusDepositosYGuardaSuSitio()
        Dim bo As New BdgDiagramaDeposito
        Dim form As SimpleMnto = Diagrama099()
        Try
            Assert.AreEqual("Diagrama 099", CStr(form.CurrentRow("DescDiagrama")))
            Dim panel As ScrollableControl = Pantallas.Control(Of ScrollableControl)(form, "PaintPanel")
            CollectionAssert.AreEquivalent(New String() {"D099A", "D099B", "D099C", "D099K"}, panel.Controls.Cast(Of Control)().Where(Function(c) c.Name.StartsWith("D099")).Select(Function(c) c.Name).ToArray())
            panel.Controls("D099B").Left = 200 + panel.AutoScrollPosition.X
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual(200, CInt(bo.SelOnPrimaryKey(99001, "D099B").Rows(0)("X")))
        Finally
            Pantallas.Cerrar()
            Dim dt As DataTable = bo.SelOnPrimaryKey(99001, "D099B")
            dt.Rows(0)("X") = 80
            bo.Update(dt)
        End Try
    End Sub

    ''' <summary>A tank sent to a planned operation's origin goes to the planned operations' control, not the real one.</summary>
    <Test()> Public Sub DiagramaEnviaAlControlDeOperacionesPlanificadas()
        Dim form As SimpleMnto = Diagrama099()
        Try
            Dim panel As Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito)(form, "PaintPanel")
            Dim plan As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico)(form, "BdgCtrlOperacionGraficoPlan")
            Dim real As Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.BdgCtrlOperacionGrafico)(form, "BdgCtrlOperacionGraficoReal")
            panel.IDTipoOperacion = "B099TRA"
            Pantallas.SinMensajes(Sub() panel.AccionEnviar(Cyrinex.Expertis.Business.BusinessEnum.BdgClaseOperacion.Planificacion, Cyrinex.Lornezo.Application.ERP.Bodega.enumTipoEnvio.Origen, "D099C"))
            CollectionAssert.AreEqual(New String() {"D099C"}, Pantallas.Columna(plan.GridOrigen, "IDDeposito"))
            Assert.AreEqual("B099TRA", CStr(plan.CurrentRow("IDTipoOperacion")))
            Assert.IsNull(real.CurrentRow)
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A pending intake dropped on a tank goes into it (064 BdgDiagramaDeposito.AsignarEntradaADeposito), once asked.</summary>
    <Test()> Public Sub DiagramaLlevaLaEntradaSoltadaAlDeposito()
        Dim form As SimpleMnto = Diagrama099()
        Try
            Dim panel As Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito = Pantallas.Campo(Of Cyrinex.Expertis.Application.ERP.Bodega.CtrlPaintPanelDeposito)(form, "PaintPanel")
            ' The intakes' panel keeps the latest vintage it was given on load; the drop reloads its pending intakes.
            Assert.AreEqual(2025, CInt(Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "fwiVendimiaDeposito").Value))
            Dim entrada As New Cyrinex.Expertis.Application.ERP.Bodega.DataOrigenDragDrop
            entrada.Origen = Cyrinex.Lornezo.Application.ERP.Bodega.OrigenDragDrop.EntradaDepositoPendiente
            entrada.ID = "990994"
            entrada.NOrigen = "E-9902"
            entrada.EjecutarProceso = True
            Dim soltar As Reflection.MethodInfo = panel.GetType().GetMethod("CtrlDeposito_DragDrop", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Dim args As New DragEventArgs(New DataObject(entrada), 0, 0, 0, DragDropEffects.All, DragDropEffects.Move)
            Dim textos As List(Of String) = Pantallas.Responder(Sub()
                                                                      Try
                                                                          soltar.Invoke(panel, New Object() {panel.Controls("D099K"), args})
                                                                      Catch ex As Reflection.TargetInvocationException
                                                                          Assert.Fail(ex.InnerException.ToString())
                                                                      End Try
                                                                  End Sub, DialogResult.Yes)
            CollectionAssert.AreEqual(New String() {"¿Desea llevar la entrada 'E-9902' al depósito 'D099K'?", "Proceso finalizado correctamente."}, textos)
            Dim lineas As DataTable = New BdgEntradaDeposito().Filter(New NumberFilterItem("IDEntrada", FilterOperator.Equal, 990994))
            Assert.AreEqual("D099K", CStr(lineas.Rows(0)("IDDeposito")))
            Assert.AreEqual(300, CDbl(lineas.Rows(0)("Cantidad")))
        Finally
            Pantallas.Cerrar()
        End Try
    End Sub

    ''' <summary>A breakdown tank whose lots all hold nothing paints its empty outline.</summary>
    <Test()> Public Sub DesgloseConLotesVaciosSePinta()
        Using ctrl As New Cyrinex.Expertis.Application.ERP.Bodega.CtrlDepositoDesglose, bmp As New System.Drawing.Bitmap(60, 100), g As System.Drawing.Graphics = System.Drawing.Graphics.FromImage(bmp)
            ctrl.Size = New System.Drawing.Size(60, 100)
            ctrl.Volumenes = New Cyrinex.Expertis.Application.ERP.Bodega.Volumen() {
                New Cyrinex.Expertis.Application.ERP.Bodega.Volumen(Guid.NewGuid(), 0, System.Drawing.Color.Red, "T1"),
                New Cyrinex.Expertis.Application.ERP.Bodega.Volumen(Guid.NewGuid(), 0, System.Drawing.Color.Blue, "T2")}
            Dim pintar As Reflection.MethodInfo = GetType(Control).GetMethod("OnPaint", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Try
                pintar.Invoke(ctrl, New Object() {New PaintEventArgs(g, New System.Drawing.Rectangle(0, 0, 60, 100))})
            Catch ex As Reflection.TargetInvocationException
                Assert.Fail(ex.InnerException.ToString())
            End Try
        End Using
    End Sub

    ''' <summary>A tank tells its leave (MouseLeaveCtrl, which empties the hover popup) when the pointer leaves it, not when it enters.</summary>
    <Test()> Public Sub DepositoAvisaDeLaSalidaDelRatonAlSalir()
        Using ctrl As New Cyrinex.Expertis.Application.ERP.Bodega.CtrlDepositoDesglose
            Dim avisos As Integer = 0
            AddHandler ctrl.MouseLeaveCtrl, Sub(sender As Object, e As EventArgs) avisos += 1
            Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
            ctrl.GetType().GetMethod("OnMouseEnter", flags).Invoke(ctrl, New Object() {EventArgs.Empty})
            Assert.AreEqual(0, avisos)
            ctrl.GetType().GetMethod("OnMouseLeave", flags).Invoke(ctrl, New Object() {EventArgs.Empty})
            Assert.AreEqual(1, avisos)
        End Using
    End Sub

    ''' <summary>The new analysis opened for D099C, whose only wine is T99C, takes that wine: accepted with the template
    ''' B005AN it writes T99C's analysis.</summary>
    <Test()> Public Sub NuevoAnalisisDelDepositoConUnVinoCreaElAnalisis()
        Dim vino As New Guid("c0990000-0000-0000-0000-000000000001")
        Try
            Using frm As New Cyrinex.Expertis.Application.ERP.Bodega.frmNuevoAnalisis
                frm.IDDeposito = "D099C"
                Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.AdvSearch)(frm, "AdvIDAnalisis").Value = "B005AN"
                Pantallas.Campo(Of CalendarBox)(frm, "clbFechaAnalisis").Value = Date.Now
                Dim aceptar As Reflection.MethodInfo = frm.GetType().GetMethod("cmdAceptar_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                CollectionAssert.IsEmpty(Pantallas.Responder(Sub() aceptar.Invoke(frm, New Object() {frm, EventArgs.Empty})))
            End Using
            Assert.AreEqual(1, New DataEngine().Filter("tbBdgVinoAnalisis", New GuidFilterItem("IDVino", vino)).Rows.Count)
        Finally
            Pantallas.Cerrar()
            Dim ba As New BdgVinoAnalisis
            For Each r As DataRow In ba.Filter(New GuidFilterItem("IDVino", vino)).Rows
                Dim bv As New BdgVinoVariable
                bv.Delete(bv.Filter(New GuidFilterItem("IDVinoAnalisis", r("IDVinoAnalisis"))))
                ba.Delete(ba.SelOnPrimaryKey(r("IDVinoAnalisis")))
            Next
        End Try
    End Sub

End Class
