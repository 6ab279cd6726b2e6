' 214's order receipt (RECPEDC) with the parameter BODEGAS on: the note it makes for a supplier with
' an excise number (E025PROV, db/app/seed/63_025_VincularDAAAlbaran.sql) is offered in 025's
' frmVincularDAAAlbaran beside the DAAs received from that supplier without a note; the DAA chosen
' in the grid is saved on the note.
<TestFixture()> Public Class VincularDAAAlbaranTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function NuevoID() As Integer
        Using TestSession.EnterCall()
            Return AdminData.GetAutoNumeric()
        End Using
    End Function

    ''' <summary>Sets the parameter BODEGAS; Nothing drops its row.</summary>
    Private Shared Sub FijarBodegas(ByVal valor As String)
        Dim p As New Cyrinex.Expertis.Business.General.Parametro
        Dim dt As DataTable = p.SelOnPrimaryKey("BODEGAS")
        If valor Is Nothing Then
            If dt.Rows.Count > 0 Then p.Delete(dt)
            Return
        End If
        If dt.Rows.Count = 0 Then
            dt.Rows.Add(dt.NewRow())
            dt.Rows(0)("IDParametro") = "BODEGAS"
        End If
        dt.Rows(0)("Valor") = valor
        p.Update(dt)
    End Sub

    <Test()> Public Sub LaRecepcionConBodegasVinculaSuAlbaranAlDAARecibido()
        Dim dtAnterior As DataTable = New Cyrinex.Expertis.Business.General.Parametro().SelOnPrimaryKey("BODEGAS")
        Dim anterior As String = If(dtAnterior.Rows.Count = 0, Nothing, dtAnterior.Rows(0)("Valor") & String.Empty)
        ' An order line of the supplier and a DAA received from it.
        Dim idPedido As Integer = NuevoID(), linea As Integer = NuevoID()
        Dim cab As New PedidoCompraCabecera, lin As New PedidoCompraLinea
        Dim dt As DataTable = cab.AddNew()
        Dim dr As DataRow = dt.NewRow()
        dr("IDPedido") = idPedido : dr("NPedido") = "PT-" & idPedido : dr("FechaPedido") = Today : dr("IDProveedor") = "E025PROV"
        dr("IDMoneda") = "EUR" : dr("CambioA") = 1 : dr("CambioB") = 1 : dr("Estado") = 0
        dt.Rows.Add(dr)
        cab.Update(dt)
        dt = lin.AddNew()
        dr = dt.NewRow()
        dr("IDLineaPedido") = linea : dr("IDPedido") = idPedido : dr("IDArticulo") = "E025-VINO" : dr("DescArticulo") = "Vino"
        dr("IDAlmacen") = "A111ALM" : dr("IDUdMedida") = "A111U" : dr("QPedida") = 4 : dr("QServida") = 0 : dr("Precio") = 2
        dr("Importe") = 8 : dr("ImporteA") = 8 : dr("ImporteB") = 8 : dr("UdValoracion") = 1 : dr("Estado") = CInt(Cyrinex.Expertis.Business.BusinessEnum.enumpclEstado.pclpedido)
        dt.Rows.Add(dr)
        lin.Update(dt)
        Dim idDaa As Guid = Guid.NewGuid(), ndaa As String = "DAART-" & linea
        Dim daa As New BdgDAACabecera
        dt = daa.AddNew()
        dr = dt.NewRow()
        dr("IDDaa") = idDaa : dr("NDaa") = ndaa : dr("AadReferenceCode") = "ARC" & linea : dr("DaaRecepcion") = True : dr("TestEMCS") = False
        dr("SYNOLORExpedidor") = "ES00000000025E" : dr("IDTipoDocumento") = "OTR" : dr("NumeroDocumento") = "EB-" & linea : dr("FechaDespacho") = Today
        dt.Rows.Add(dr)
        daa.Update(dt)

        FijarBodegas("S")
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("RECPEDC"), CIMnto)
        Try
            Pantallas.SinMensajes(Sub() form.Execute())
            Pantallas.Marcar(form, "IDLineaPedido", CStr(linea))
            Dim ofrecidos As List(Of String) = Nothing, proveedor As String = Nothing
            Dim textos As List(Of String) = Pantallas.Accion(form, "Generar Albarán",
                Function(f As System.Windows.Forms.Form, texto As String)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.EMCS.frmVincularDAAAlbaran Then
                        ' The note without a DAA in the grid; its DAA typed as a user picks it from the list.
                        Dim grid As Grid = Pantallas.Control(Of Grid)(f, "GridVinculo")
                        proveedor = CStr(grid.GetRow(0).Cells("SYNOLORProveedorALB").Value)
                        grid.Row = 0
                        grid.CurrentColumn = grid.RootTable.Columns("NDaa")
                        grid.EditMode = Janus.Windows.GridEX.EditMode.EditOn
                        ofrecidos = Pantallas.Columna(DirectCast(grid.RootTable.Columns("NDaa").DropDown, Janus.Windows.GridEX.GridEX), "NDaa")
                        grid.EditTextBox.Text = ndaa
                        grid.UpdateData()
                        Pantallas.Control(Of System.Windows.Forms.Button)(f, "cmdAceptar").PerformClick()
                    End If
                    Return If(texto IsNot Nothing AndAlso texto.Contains("¿Desea continuar"), System.Windows.Forms.DialogResult.Yes, System.Windows.Forms.DialogResult.OK)
                End Function)

            Assert.AreEqual("ES00000000025E", proveedor, String.Join(" | ", textos))
            CollectionAssert.Contains(ofrecidos, ndaa)
            Dim idAlbaran As Object = New AlbaranCompraLinea().Filter(New NumberFilterItem("IDLineaPedido", linea)).Rows(0)("IDAlbaran")
            Dim nota As DataRow = New AlbaranCompraCabecera().SelOnPrimaryKey(idAlbaran).Rows(0)
            Assert.AreEqual(idDaa, nota("IDDAA"))
            Assert.AreEqual(ndaa, nota("NDAA"))
            Assert.AreEqual("ARC" & linea, nota("AadReferenceCode"))
            Assert.AreEqual(0, New DataEngine().Filter("vEMCSDAASinAlbaranCompra", New GuidFilterItem("ID", idDaa)).Rows.Count)
        Finally
            FijarBodegas(anterior)
            Pantallas.Cerrar()
        End Try
    End Sub

End Class
