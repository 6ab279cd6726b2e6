' 010 BodegaSilicie: the SILICIE screens (Impuestos especiales > SILICIE) opened from their menu items
' in the fixture's Shell session: each master's SILICIE codes shown and one saved through the
' master's own entity, the code lists with the agency's service addresses, and the ledger with its
' seeded entries and their states.
<TestFixture()> Public Class PantallasSilicieTests

    <OneTimeSetUp()> Public Sub Abrir()
        ShellSession.Open()
    End Sub

    <OneTimeTearDown()> Public Sub Cerrar()
        ShellSession.Close()
    End Sub

    Private Shared Function Consultar(ByVal [alias] As String) As CIMnto
        Dim form As CIMnto = DirectCast(Pantallas.Abrir([alias]), CIMnto)
        Pantallas.SinMensajes(Sub() form.Execute())
        Application.DoEvents()
        Return form
    End Function

    ''' <summary>
    ''' The screen shows the seeded master row; a SILICIE code typed on it is saved in the master's table
    ''' (and put back).
    ''' </summary>
    Private Shared Sub GuardaCodigo(ByVal [alias] As String, ByVal tabla As String, ByVal clave As String, ByVal valorClave As String, ByVal columna As String, ByVal nuevo As String)
        Dim form As CIMnto = Consultar([alias])
        Try
            Dim dt As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = dt.Select(clave & " = '" & valorClave & "'")
            Assert.AreEqual(1, filas.Length, valorClave & " en " & [alias])
            Dim anterior As Object = filas(0)(columna)
            filas(0)(columna) = nuevo
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Dim guardado As DataTable = New DataEngine().Filter(tabla, New StringFilterItem(clave, valorClave))
            Assert.AreEqual(nuevo, guardado.Rows(0)(columna))
            filas = DirectCast(form.Grid.DataSource, DataTable).Select(clave & " = '" & valorClave & "'")
            filas(0)(columna) = anterior
            Pantallas.SinMensajes(Sub() form.UpdateData())
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub AlmacenesSilicieGuardanElSynolor()
        GuardaCodigo("BDGSILALM", "tbMaestroAlmacen", "IDAlmacen", "S066ALM", "IDCAE", "ES00001V1000Z")
    End Sub

    <Test()> Public Sub ClientesSilicieGuardanSuTipoDeDocumento()
        GuardaCodigo("BDGSILCLI", "tbMaestroCliente", "IDCliente", "S066CLI", "TipoDocumentoIdentSilicie", "OTR")
    End Sub

    <Test()> Public Sub TiposDeAlbaranSilicieGuardanSuJustificante()
        GuardaCodigo("BDGSILTALB", "tbMaestroTipoAlbaran", "IDTipoAlbaran", "S066TA", "TipoJustificanteSilicie", "J02")
    End Sub

    <Test()> Public Sub TiposDeArticuloSilicieGuardanSuClave()
        GuardaCodigo("BDGSILTART", "tbMaestroTipoArticulo", "IDTipo", "S066TP", "ClaveProductoSilicie", "V2")
    End Sub

    ''' <summary>An article type picked in the filter lists that type only.</summary>
    <Test()> Public Sub TiposDeArticuloSilicieFiltranPorElTipoElegido()
        Dim form As CIMnto = DirectCast(Pantallas.Abrir("BDGSILTART"), CIMnto)
        Try
            Pantallas.Campo(Of AdvSearch)(form, "AdvIDTipo").Value = "S066TP"
            Pantallas.SinMensajes(Sub() form.Execute())
            Application.DoEvents()
            CollectionAssert.AreEqual({"S066TP"}, Pantallas.Columna(form.Grid, "IDTipo"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    <Test()> Public Sub TiposDeClienteSilicieGuardanSuTipoDeDocumento()
        GuardaCodigo("BDGSILTCLI", "tbMaestroTipoCliente", "IDTipoCliente", "S066TC", "TipoDocumentoIdentSilicie", "OTR")
    End Sub

    <Test()> Public Sub TiposDeIvaSilicieGuardanSuRegimen()
        GuardaCodigo("BDGSILTIVA", "tbMaestroTipoIva", "IDTipoIva", "S066IV", "RegimenSilicie", "R01")
    End Sub

    <Test()> Public Sub TiposDeMovimientoSilicieGuardanSuDiferenciaDeMenos()
        GuardaCodigo("BDGSILTMOV", "tbMaestroTipoMovimiento", "IDTipoMovimiento", "9661", "DifMenosSilicie", "D01")
    End Sub

    <Test()> Public Sub TiposDeOperacionSilicieGuardanSuMovimientoDeMerma()
        GuardaCodigo("BDGSILTOPE", "tbBdgTipoOperacion", "IDTipoOperacion", "S066OP", "TipoMovimientoMermaSilicie", "A02")
    End Sub

    ''' <summary>With no codes in the operation types list (A5), the screen still opens and its drop-down offers none.</summary>
    <Test()> Public Sub TiposDeOperacionSilicieAbrenConUnaListaSinCodigos()
        Dim lineas As New BdgSilicieListaCodigosLinea
        Dim guardadas As DataTable = lineas.Filter(New StringFilterItem("IDLista", "A5"))
        Dim restaurar As DataTable = guardadas.Clone()
        For Each r As DataRow In guardadas.Rows
            restaurar.Rows.Add(r.ItemArray)
        Next
        lineas.Delete(guardadas)
        Try
            Dim form As CIMnto = Consultar("BDGSILTOPE")
            Assert.AreEqual(0, DirectCast(DirectCast(form.Grid.DropDowns("DropDownTipoOperacionSilicie"), Janus.Windows.GridEX.GridEX).DataSource, DataTable).Rows.Count)
        Finally
            ShellSession.CloseForms()
            lineas.Update(restaurar)
        End Try
    End Sub

    <Test()> Public Sub UnidadesDeMedidaSilicieGuardanSuUnidad()
        GuardaCodigo("BDGSILUDM", "tbMaestroUdMedida", "IDUdMedida", "S066L", "UdMedidaSilicie", "KGM")
    End Sub

    <Test()> Public Sub TiposDeDocumentoSilicieGuardanSuTipoDeDireccion()
        GuardaCodigo("BDGSILTDOC", "tbMaestroTipoDocumento", "IDTipoDocumento", "S066TD", "TipoDireccionSilicie", "D1")
    End Sub

    ''' <summary>The code lists show the agency's service addresses (list LC); an address changed in its grid is saved through the list's lines.</summary>
    <Test()> Public Sub ListasDeCodigosMuestranLasDireccionesYGuardanUnCambio()
        Dim form As SimpleMnto = DirectCast(Pantallas.Abrir("BDGSILLISTAS"), SimpleMnto)
        Dim lineas As New BdgSilicieListaCodigosLinea
        Dim anterior As String = CStr(lineas.SelOnPrimaryKey("LC", "ConsultaExistencias").Rows(0)("DescCodigo"))
        Try
            form.GotoRecord("LC", New StringFilterItem("IDLista", "LC"))
            Application.DoEvents()
            Assert.AreEqual("LC", form.CurrentRow("IDLista"))
            Dim codigos As Grid = Pantallas.Control(Of Grid)(form, "grdCodigos")
            Pantallas.Fila(codigos, "IDCodigo", "ConsultaExistencias")
            Dim linea As DataRow = DirectCast(codigos.DataSource, DataTable).Select("IDCodigo = 'ConsultaExistencias'")(0)
            StringAssert.EndsWith("/IESX3V1", CStr(linea("DescCodigo")))
            linea("DescCodigo") = "http://localhost:18467/silicie/IESX3V1"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("http://localhost:18467/silicie/IESX3V1", lineas.SelOnPrimaryKey("LC", "ConsultaExistencias").Rows(0)("DescCodigo"))
        Finally
            ShellSession.CloseForms()
            Dim g As DataTable = lineas.SelOnPrimaryKey("LC", "ConsultaExistencias")
            g.Rows(0)("DescCodigo") = anterior
            lineas.Update(g)
        End Try
    End Sub

    ''' <summary>
    ''' The SILICIE ledger lists the establishment's pending entries of the default model (the NIF of the
    ''' company, its warehouses' SYNOLOR) with their state; an observation written on an entry is saved
    ''' through the entries' entity. The engine's first query on opening runs before the screen has read the
    ''' company's NIF: its message is answered as a user would (see README).
    ''' </summary>
    <Test()> Public Sub LibroSilicieMuestraLosAsientosPendientesYGuardaUnaObservacion()
        Dim id As New Guid("e0660000-0000-0000-0000-000000000002")
        Dim bo As New BdgSilicieAsiento
        Dim form As CIMnto = Nothing
        Dim mensajes As List(Of String) = Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILASIENTO"), CIMnto))
        CollectionAssert.AreEqual({"Es necesario especificar el NIF."}, mensajes)
        Try
            Assert.AreEqual("A00000000", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNif").Text)
            Pantallas.Responder(Sub() form.Execute())
            Dim datos As DataTable = DirectCast(form.Grid.DataSource, DataTable)
            Dim filas() As DataRow = datos.Select("NumRefInterno = '0000000002'")
            Assert.AreEqual(1, filas.Length)
            Assert.AreEqual(CInt(SilicieEstadoEnvioMvto.NoEnviado), CInt(filas(0)("EstadoEnvio")))
            filas(0)("Observaciones") = "Revisado en la pantalla"
            Pantallas.SinMensajes(Sub() form.UpdateData())
            Assert.AreEqual("Revisado en la pantalla", bo.SelOnPrimaryKey(id).Rows(0)("Observaciones"))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' The ledger's "Cargar Asientos" loads the period's stock movements of the establishment (its dialog
    ''' given the period and accepted) as pending entries, which the ledger then lists.
    ''' </summary>
    <Test()> Public Sub LibroCargaLosMovimientosDelPeriodoComoAsientosPendientes()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILASIENTO"), CIMnto))
        Try
            Dim textos As List(Of String) = Pantallas.Accion(form, "Cargar Asientos",
                Function(f, texto)
                    If TypeOf f Is Cyrinex.Expertis.Application.ERP.BodegaSilicie.frmCargarMovimientosSilicie Then
                        Pantallas.Campo(Of CalendarBox)(f, "cbxFechaDesde").Value = #5/1/2026#
                        Pantallas.Campo(Of CalendarBox)(f, "cbxFechaHasta").Value = #5/31/2026#
                        Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.Button)(f, "BtnAceptar").PerformClick()
                    End If
                    Return DialogResult.OK
                End Function)
            CollectionAssert.Contains(textos, "Proceso finalizado.")
            Dim filas() As DataRow = DirectCast(form.Grid.DataSource, DataTable).Select("TipoDocumento = " & CInt(enumBdgTipoDocumento.bdgtpdoMovimiento))
            CollectionAssert.AreEquivalent({"A01", "A02"}, filas.Select(Function(r) CStr(r("TipoMovimiento"))))
            Assert.IsTrue(filas.All(Function(r) CInt(r("EstadoEnvio")) = CInt(SilicieEstadoEnvioMvto.NoEnviado)))
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' "Ver detalle" ticked on the ledger, the entry under the cursor opens in the detail panel
    ''' (vBdgCtrlSilicieAsientoDetalle): its establishment and internal number, editable while not sent.
    ''' </summary>
    <Test()> Public Sub LibroMuestraElDetalleDelAsiento()
        Dim form As CIMnto = Nothing
        Pantallas.Responder(Sub() form = DirectCast(ShellSession.OpenProgram("BDGSILASIENTO"), CIMnto))
        Try
            Pantallas.Responder(Sub() form.Execute())
            form.Grid.Row = Pantallas.Fila(form.Grid, "NumRefInterno", "0000000002")
            Application.DoEvents()
            Pantallas.SinMensajes(Sub() Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.CheckBox)(form, "chkVerDetalle").Checked = True)
            Dim detalle As Control = Pantallas.Campo(Of Control)(form, "AsientoDetalle")
            Dim fila As DataRow = DirectCast(form.Grid.DataSource, DataTable).Select("NumRefInterno = '0000000002'")(0)
            Assert.AreEqual("0000000002", Pantallas.Campo(Of Control)(detalle, "txtNumeroReferenciaInterno").Text)
            Assert.AreEqual(CStr(fila("SYNOLOREs")), Pantallas.Campo(Of Control)(detalle, "txtSynolorEstablecimiento").Text)
            Assert.IsTrue(Pantallas.Campo(Of Control)(detalle, "pnlMain").Enabled)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>A new entry of another establishment passes the duplicate reference check with that establishment's first reference, which the first establishment also uses.</summary>
    <Test()> Public Sub UnAsientoNuevoDeOtroEstablecimientoNoDuplicaSuReferencia()
        Dim detalle As New Cyrinex.Expertis.Application.ERP.BodegaSilicie.BdgSilicieAsientoDetalle
        Dim host As New Form
        Try
            host.Controls.Add(detalle)
            host.Show()
            Pantallas.SinMensajes(Sub() detalle.GetAsientoNuevo("ES00002V2000B", "S066ALM"))
            Dim referencia As String = CStr(detalle.CurrentRow("NumRefInterno"))
            Assert.AreEqual(1, New BdgSilicieAsiento().Filter(New StringFilterItem("NumRefInterno", referencia)).Rows.Count, "The first establishment already uses " & referencia)
            Dim valida As Boolean
            Pantallas.SinMensajes(Sub() valida = CBool(detalle.GetType().GetMethod("ValidarOperacion", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(detalle, Nothing)))
            Assert.IsTrue(valida)
        Finally
            host.Dispose()
        End Try
    End Sub

    ''' <summary>The query of entries at the agency opens with the company's NIF and the establishment's SYNOLOR chosen.</summary>
    <Test()> Public Sub ConsultaDeAsientosAbreConElEstablecimiento()
        Dim form As Form = Pantallas.Abrir("BDGSILCONSASI")
        Try
            Assert.AreEqual("A00000000", Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.TextBox)(form, "txtNif").Text)
            Assert.AreEqual(0, Pantallas.Campo(Of Cyrinex.Expertis.Engine.UI.ComboBox)(form, "cboSynolor").SelectedIndex)
        Finally
            ShellSession.CloseForms()
        End Try
    End Sub

    ''' <summary>
    ''' "Abrir Tipos de ..." opens the master's own screen by the alias GeneralSilicie names (MTALB, MTIVA,
    ''' MNTOTC; BDGTIPOOP on the row's operation type), which lists the row's type.
    ''' </summary>
    <Test()> Public Sub LosTiposSilicieAbrenSuMaestro()
        For Each c As String() In {New String() {"BDGSILTALB", "Abrir Tipos de Albarán", "IDTipoAlbaran", "S066TA", "MTALB"},
                                   New String() {"BDGSILTIVA", "Abrir Tipos de IVA", "IDTipoIva", "S066IV", "MTIVA"},
                                   New String() {"BDGSILTCLI", "Abrir Tipos de Cliente", "IDTipoCliente", "S066TC", "MNTOTC"},
                                   New String() {"BDGSILTOPE", "Abrir Tipos de Operación", "IDTipoOperacion", "S066OP", "BDGTIPOOP"}}
            Try
                Dim form As CIMnto = Consultar(c(0))
                form.Grid.Row = Pantallas.Fila(form.Grid, c(2), c(3))
                Pantallas.SinMensajes(Sub() Pantallas.AccionDeRejilla(form.Grid, c(1)).Invoke())
                Dim maestro As FormBase = Pantallas.Abierto(Of FormBase)(c(4))
                If TypeOf maestro Is SimpleMnto Then
                    Assert.AreEqual(c(3), CStr(DirectCast(maestro, SimpleMnto).CurrentRow(c(2))), c(4))
                Else
                    CollectionAssert.Contains(Pantallas.Columna(DirectCast(maestro, GridMnto).Grid, c(2)), c(3), c(4))
                End If
            Finally
                ShellSession.CloseForms()
            End Try
        Next
    End Sub

End Class
