Option Compare Text

Imports System.Reflection
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Business.BodegaModelos
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.WrappersForm
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Janus.Windows.GridEX
Imports Janus.Windows.UI.Dock

Partial Public Class CIBdgSilicieAsiento
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

#Region " Inicialización / Destrucción de Objetos "

#End Region

#Region " Declaraciones "

#End Region

#Region " Acciones "

    ''' <summary>
    ''' Recoge la acción de procesar el formulario
    ''' </summary>
    ''' <remarks> Se recogen los asientos a modificar / anular y se invoca
    ''' a la generación para ellos </remarks>
    Protected Overloads Overridable Sub AccionModificacionAsientoContable()
        If ValidarModificacionAnulacionAsientoContable() Then

            If ExpertisApp.GenerateMessage("Los asientos seleccionados serán Anulados y se generarán nuevos asientos Pendientes de Enviar. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then

                'llamada a proceso
                AnulacionModificacionAsientoContable(False, True)

            End If
        End If
    End Sub

    Protected Overridable Function ValidarModificacionAnulacionAsientoContable() As Boolean

        ' Checks a count first, so an empty selection never reaches the state query.
        If CheckedRecordsCount <= 0 Then
            ExpertisApp.GenerateMessage("Debe seleccionar los asientos para anular/modificar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        Dim tblAsientosContablesAModificar As System.Data.DataTable = CheckedRecords

        Dim asientos As Guid()

        If Not tblAsientosContablesAModificar Is Nothing OrElse tblAsientosContablesAModificar.Rows.Count > 0 Then

            ' Verificar que todos los asientos seleccionados están enviados
            asientos = (From e1 In tblAsientosContablesAModificar
                        Where e1.Field(Of Integer)("Estado") <> CInt(EstadoAsientoSilicie.Enviado)
                        Select e1.Field(Of Guid)("IdAsiento")).ToArray()

            If asientos.Count() > 0 Then

                ExpertisApp.GenerateMessage("Debe seleccionar sólo asientos con estado 'Enviado' para anular/modificar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Return False

            End If

        End If

        Return True

    End Function

    Protected Overloads Overridable Sub AnulacionModificacionAsientoContable(ByVal blnModoTest As Boolean, ByVal blnModificacion As Boolean)

        Dim tblAsientosContablesAAnular As System.Data.DataTable = CheckedRecords

        ' Obtener los asientos seleccionados con estado enviado
        Dim asientos As Guid() = (From e1 In tblAsientosContablesAAnular
                                  Where e1.Field(Of Integer)("Estado") = CInt(EstadoAsientoSilicie.Enviado)
                                  Select e1.Field(Of Guid)("IdAsiento")).ToArray()

        If asientos.Count() > 0 Then

            Dim frmMotivo As New frmMotivoAnulacion
            If frmMotivo.AbrirFormulario() <> DialogResult.OK Then Exit Sub
            Dim dataControl As Cyrinex.Expertis.Business.General.LogProcess = Nothing

            Try

                Cursor = Cursors.WaitCursor

                ' The operation type is always Anulado. blnModificacion decides whether new
                ' pending entries are generated after the annulment, as the confirmation message
                ' in AccionModificacionAsientoContable describes.
                Dim objDataEnviado As New DataAsientoEnvioAnulacion(asientos.ToArray(), SilicieTipoOperacion.Anulado, _
                                                                    blnModoTest, frmMotivo.GetMotivoAnulacion, frmMotivo.GetObservaciones, blnModificacion)

                dataControl = AnulacionModificacionAsiento.AnulacionModificacionAsientoContable(objDataEnviado)

                ' Unchecking and requerying run only when the process returns without an
                ' exception. On failure the selection stays as it was so the user can retry.
                UncheckAll.InvokeOnClick()
                ExecuteQuery.InvokeOnClick()

            Catch ex As Exception

                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally

                Cursor = Cursors.Default

            End Try

            ' dataControl is set only when the process call returns. If it throws, no log window
            ' opens. If the refresh afterwards throws, the log is still shown.
            If Not dataControl Is Nothing Then

                Dim f As New frmMostrarLog
                f.Abrir(dataControl.Errors, dataControl.CreatedElements, "")

            End If

        End If

    End Sub

    ''' <summary>
    ''' Recoge la acción de mostrar la ventana de parámetros
    ''' </summary>
    Protected Overridable Sub AccionVerParametros()

        Dim frm As New frmParametros
        If frm.AbrirFormulario() = Windows.Forms.DialogResult.OK Then
            If frm.CambioEnModoPruebas Then
                ' The test-mode banner is recomputed only when the parameters changed the
                ' test-mode setting.
                Me.pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas()
            End If
        End If

    End Sub

    Protected Overridable Sub AccionCargarMovimientosApertura()
        CargarMovimientos(True)
        ' Only opening-movement loads enable the execute actions afterwards. Regular loads leave
        ' them as they were.
        Me.ActiveExecuteActions()

    End Sub

    Protected Overridable Sub AccionCargarMovimientos()
        CargarMovimientos(False)
    End Sub

    Protected Overridable Sub CargarMovimientos(ByVal esMovimientoApertura As Boolean)

        ' Cargar los movimentos del modelo.
        If DatosObligatoriosIndicados() Then

            Dim IDModelo As String = Me.advIDModelo.Value
            Dim nif As String = Me.txtNif.Text
            Dim SYNOLOR As String = CStr(cboSynolor.Value)

            Dim frm As New frmCargarMovimientosSilicie
            frm.Apertura = esMovimientoApertura
            frm.IDModelo = IDModelo
            frm.NIF = nif
            frm.SYNOLOR = SYNOLOR

            ' The requery and the reference number reload below run after any OK from the dialog,
            ' even when the load failed and only the error message was shown.
            If (frm.ShowDialog = Windows.Forms.DialogResult.OK) Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    Dim obj As New BdgSilicieAsiento.dataGetMovimientosModeloSilicie(frm.IDModelo, _
                                                                                     frm.Apertura, _
                                                                                     frm.FechaDesde, _
                                                                                     frm.FechaHasta, _
                                                                                     frm.IDTipos, _
                                                                                     frm.NIF, _
                                                                                     frm.SYNOLOR)
                    ' The dialog's values are used instead of the ones set on it before it opened,
                    ' so changes made in the dialog are what gets loaded.
                    ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.dataGetMovimientosModeloSilicie)(AddressOf BdgSilicieAsiento.CargarMovimientosSilicie, obj)
                    ExpertisApp.GenerateMessage("Proceso finalizado.")
                Catch ex As Exception

                    ExpertisApp.GenerateMessage("Error en el Proceso:" & vbNewLine & ex.Message)
                Finally
                    Me.Cursor = Cursors.Default
                End Try
                Me.ExecuteQuery.InvokeOnClick()
                LoadNumeroReferenciaInterno()
            End If
        End If

    End Sub

    Protected Overridable Sub AccionHistoricoCarga()
        If DatosObligatoriosIndicados() Then


            Dim filtro As New Filter
            filtro.Add(New StringFilterItem("IDModelo", Me.advIDModelo.Value))

            Dim frm As New frmHistoricoCargaSilicie
            frm.FilterCriteria = filtro
            ' The history is filtered by model through FilterCriteria, while the SYNOLOR is passed
            ' separately when the window opens.
            If frm.AbrirFormulario(CStr(Me.cboSynolor.Value)) = Windows.Forms.DialogResult.OK Then
                Me.ExecuteQuery.InvokeOnClick()
                Me.ActiveExecuteActions()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir DAA
    ''' </summary>
    Protected Overridable Sub AccionAbrirDAA()
        ' The active row must carry a value in IDDocumentoGuid, because a DBNull cell cannot be
        ' cast to Guid. The other Abrir actions have the same requirement for their columns.
        GeneralSilicie.AbrirDAA(CType(GridActivo.GetValue("IDDocumentoGuid"), Guid))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir abarán
    ''' </summary>
    Protected Overridable Sub AccionAbrirAlbaran()
        GeneralSilicie.AbrirAlbaran(CType(GridActivo.GetValue("IDDocumentoInt"), Integer))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir Entrada de Vino
    ''' </summary>
    Protected Overridable Sub AccionAbrirEntradaVino()
        GeneralSilicie.AbrirEntradaVino(CType(GridActivo.GetValue("NDocumento"), Integer))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir Entrada de Uva
    ''' </summary>
    Protected Overridable Sub AccionAbrirEntradaUva()
        GeneralSilicie.AbrirEntradaUva(CType(GridActivo.GetValue("NDocumento"), String))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir Operación
    ''' </summary>
    Protected Overridable Sub AccionAbrirOperacion()
        GeneralSilicie.AbrirOperacion(CType(GridActivo.GetValue("NDocumento"), String))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir albarán de compra
    ''' </summary>
    Protected Overridable Sub AccionAbrirAlbaranCompra()
        GeneralSilicie.AbrirAlbaranCompra(CType(GridActivo.GetValue("IDDocumentoInt"), Integer))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir movimiento de stock
    ''' </summary>
    Protected Overridable Sub AccionAbrirMovimiento()
        GeneralSilicie.AbrirMovimientoStock(CType(GridActivo.GetValue("IDDocumentoInt"), Integer))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir artículo
    ''' </summary>
    Protected Overridable Sub AccionAbrirArticulo()
        GeneralSilicie.AbrirArticulo(CStr(GridActivo.GetValue("IDArticulo")))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir cliente
    ''' </summary>
    Protected Overridable Sub AccionAbrirCliente()
        GeneralSilicie.AbrirCliente(CStr(GridActivo.GetValue("IDCliente")))
    End Sub


    ''' <summary>
    ''' Recoge la acción de exportar a excel los datos del grid de movimientos
    ''' </summary>
    Protected Overridable Sub AccionExportarGridMovimientos()

        GeneralSilicie.ExportarExcel(GridActivo)

    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir el fichero enviado
    ''' </summary>
    Protected Overridable Sub AccionGridEstadoAbrirFicheroEnviado()
        ' Concatenating String.Empty turns a DBNull cell into an empty string, so CStr does not
        ' fail on rows without a file.
        GeneralSilicie.MostrarFichero(CStr(GridEstados.GetValue("FicheroEnviado") & String.Empty))
    End Sub

    ''' <summary>
    ''' Recoge la acción de abrir el fichero recibido
    ''' </summary>
    Protected Overridable Sub AccionGridEstadoAbrirFicheroRecibido()
        GeneralSilicie.MostrarFichero(CStr(GridEstados.GetValue("FicheroRecibido") & String.Empty))
    End Sub

    ''' <summary>
    ''' Recoge la acción de filtrar asientos por "Num. Asiento previo conjunto" o "Número de asiento"
    ''' </summary>
    Protected Overridable Sub AccionFiltrarPorNumAsientoPrevioConjunto()

        Dim numAsientoPrevioConjuntoFiltracion As String = String.Empty

        ' Primero miro si tiene guardado el campo "NumAsientoPrevio"
        If Length(GridActivo.GetValue("NumAsientoPrevio")) > 0 Then

            numAsientoPrevioConjuntoFiltracion = GridActivo.GetValue("NumAsientoPrevio")

        Else

            If Length(GridActivo.GetValue("NumAsiento")) > 0 Then
                numAsientoPrevioConjuntoFiltracion = GridActivo.GetValue("NumAsiento")
            End If

        End If

        ' A continuación muestra la pantalla de asientos contables, filtrado por el num asiento previo
        If Length(numAsientoPrevioConjuntoFiltracion) > 0 Then

            ' The filter is cleared before the new value is written, because clearing afterwards
            ' would erase it. The lower date bound is removed so older entries are not hidden by
            ' the default one-year window.
            ClearFilter.InvokeOnClick()
            cbxFechaMovimientoDesde.Value = DBNull.Value
            txtNumAsientoPrevioConjunto.Text = numAsientoPrevioConjuntoFiltracion
            ExecuteQuery.InvokeOnClick()

        End If

    End Sub

    ''' <summary>
    ''' Recoge la acción de filtrar asientos por "Num. Operación de Transformacion"
    ''' </summary>
    Protected Overridable Sub AccionFiltrarPorNumOpTransformacion()

        Dim numOpTransformacionFiltracion As String = String.Empty

        ' Primero miro si tiene guardado el campo "NumOpTransformacion"
        If Length(GridActivo.GetValue("NumOpTransformacion")) > 0 Then

            numOpTransformacionFiltracion = GridActivo.GetValue("NumOpTransformacion")

        End If

        ' A continuación muestra la pantalla de asientos contables, filtrado por el numOpTransformacion
        If Length(numOpTransformacionFiltracion) > 0 Then

            ClearFilter.InvokeOnClick()
            ' The same ordering as the previous-entry filter applies: clear, drop the date lower
            ' bound, set the value, then query.
            cbxFechaMovimientoDesde.Value = DBNull.Value
            txtNumOpTransformacion.Text = numOpTransformacionFiltracion
            ExecuteQuery.InvokeOnClick()

        End If

    End Sub

    ''' <summary>
    ''' Recoge la acción de filtrar asientos por "NDocumento"
    ''' </summary>
    Protected Overridable Sub AccionFiltrarPorNDocumento()

        Dim iDDocumentoFiltracion As String = String.Empty

        ' Primero miro si tiene guardado el campo "NDocumento"
        If Length(GridActivo.GetValue("NDocumento")) > 0 Then

            iDDocumentoFiltracion = GridActivo.GetValue("NDocumento")

        End If

        ' A continuación muestra la pantalla de asientos contables, filtrado por el NDocumento
        If Length(iDDocumentoFiltracion) > 0 Then

            ClearFilter.InvokeOnClick()
            ' The same ordering applies here: the document number must be set after ClearFilter
            ' and before the query.
            cbxFechaMovimientoDesde.Value = DBNull.Value
            txtDocumento.Text = iDDocumentoFiltracion
            ExecuteQuery.InvokeOnClick()

        End If

    End Sub

    ''' <summary>
    ''' Recoge la acción de exportar a excel los datos del grid de totales
    ''' </summary>
    Protected Overridable Sub AccionExportarGridTotales()

        GeneralSilicie.ExportarExcel(GridTotales)

    End Sub

    ''' <summary>
    ''' Recoge la acción de exportar a excel los datos del grid de agregados
    ''' </summary>
    Protected Overridable Sub AccionExportarGridAgregados()

        GeneralSilicie.ExportarExcel(GridAgregados)

    End Sub

    Protected Overridable Sub AccionGenerarAgregado()
        ' Cursor
        Me.Cursor = Cursors.WaitCursor

        ' Creación objeto
        Dim objData As New BdgSilicieAsiento.DataGeneraRegistrosAgregados(Me.GridAgregados.SelectedRows, Me.CheckedRecords)
        Dim strSalida As String = ExpertisApp.ExecuteTask(Of BdgSilicieAsiento.DataGeneraRegistrosAgregados, String)(AddressOf BdgSilicieAsiento.GeneraRegistrosAgregados, objData)

        ' The length is used as the condition, so any non-empty result counts as true. An empty
        ' result leaves the checks and the grid as they are, with no message and no refresh.
        If Length(strSalida) Then
            ExpertisApp.GenerateMessage(strSalida, MessageBoxButtons.OK, MessageBoxIcon.Information)
            Grid.UnCheckAllRecords()
            Execute()
        End If

        ' Cursor
        Me.Cursor = Cursors.Default
    End Sub

    Protected Overridable Sub AccionEliminarAgregado()
        ' Only rows marked EsAgregado can be removed. The IdAsiento cell is passed to
        ' EliminarAgregado as a Guid.
        If (GridActivo.GetValue("EsAgregado") = True) Then
            Dim strSalida As String = ExpertisApp.ExecuteTask(Of Guid, String)(AddressOf BdgSilicieAsiento.EliminarAgregado, GridActivo.GetValue("IdAsiento"))
            ExpertisApp.GenerateMessage(strSalida, MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' Checks are cleared before the refresh so that no check carries over to rows that no
            ' longer exist.
            Grid.UnCheckAllRecords()
            Execute()
        Else
            ExpertisApp.GenerateMessage("No es un asiento agregado", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

#End Region

#Region " Refrescos "


#End Region

#Region " Carga de Datos del Formulario "

    Protected Overridable Sub LoadAdditionalPanel()

        ' The detail panel group is a private field of CIMntoBase, found by reflection under the
        ' name "_uiAdditionalPanel". If that field is renamed, the loop matches nothing,
        ' MyAdditionalPanel stays Nothing and the Panels.Add call below throws.
        Dim fieldInfos() As FieldInfo = GetType(CIMntoBase).GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
        Dim pnlDetalle As UIPanel
        For Each campo As FieldInfo In fieldInfos
            If campo.Name = "_uiAdditionalPanel" Then
                MyAdditionalPanel = DirectCast(campo.GetValue(Me), Janus.Windows.UI.Dock.UIPanelGroup)

                MyAdditionalPanel.DockStyle = CType(3, Janus.Windows.UI.Dock.PanelDockStyle)

                Exit For
            End If
        Next

        Me.AsientoDetalle = New BdgSilicieAsientoDetalle()
        AsientoDetalle.Dock = DockStyle.Fill

        pnlDetalle = New UIPanel("DetalleAsiento")
        pnlDetalle.Tag = "DetalleAsiento"
        ' ImageList1 must hold at least two images, or this index is out of range.
        pnlDetalle.Image = ImageList1.Images(1)
        ' The panel must already be in the group before AsientoDetalle is placed in its inner
        ' container.
        MyAdditionalPanel.Panels.Add(pnlDetalle)
        pnlDetalle.InnerContainer.Controls.Add(AsientoDetalle)

        MyAdditionalPanel.Visible = False
    End Sub

    Protected Overridable Sub LoadAdditionalPanelWidth()
        ' cnNAME_CONTROL is the key under which the panel width is stored. If it is left unset,
        ' the lookup uses Nothing.
        Dim panelWidth As Integer = GeneralSilicie.GetSizePanel(Me.cnNAME_CONTROL)
        ' A zero or negative stored width keeps the designer width.
        If (panelWidth > 0) Then
            Me.MyAdditionalPanel.Width = panelWidth
        End If
    End Sub

    Protected Overridable Sub LoadModeloPredeterminado()
        advIDModelo.Value = GeneralSilicie.ModeloPredeterminado()
    End Sub

    Protected Overridable Sub LoadNifEstablecimiento()
        Me.txtNif.Text = ExpertisApp.ExecuteTask(Of Object, String)(AddressOf BdgSilicieGeneral.GetCifDatosEmpresa, Nothing)
    End Sub

    Protected Overridable Sub LoadSynolorEstablecimiento()
        Me.cboSynolor.DataSource = ExpertisApp.ExecuteTask(Of Object, System.Data.DataTable)(AddressOf BdgSilicieGeneral.GetCaes, Nothing)
    End Sub

    Protected Overridable Sub LoadInitFilterCriteria()

        ' The SYNOLOR is auto-selected only when exactly one is configured. With several, the user
        ' must choose one before loading movements.
        If Not Me.cboSynolor.DataSource Is Nothing AndAlso DirectCast(Me.cboSynolor.DataSource, DataTable).Rows.Count = 1 Then
            Me.cboSynolor.SelectedIndex = 0
        End If

        'Fecha desde: 1 año antes de la fecha actual
        Me.cbxFechaMovimientoDesde.Text = System.DateTime.Today.AddYears(-1)

        Me.cboAgregado.Value = enumBoolean.Todos

        cbxActivo.Value = enumBoolean.Todos

    End Sub

    Protected Overridable Sub CleanFilterCriteria()
        cbxFechaMovimientoDesde.Value = DBNull.Value
        cbxFechaMovimientoHasta.Value = DBNull.Value
        cboEstadoEnvio.Value = DBNull.Value
        cboEstadoEnvioDistinto.Value = DBNull.Value
        cboEstadoEnvioDistinto2.Value = DBNull.Value
        advTipoMovimiento.Value = DBNull.Value
        advCodigoNC.Value = DBNull.Value
        ' DBNull.Value.ToString returns an empty string, so each of these lines empties the text.
        ' advCodigoNC has both its value and its text cleared.
        advCodigoNC.Text = DBNull.Value.ToString
        txtRefProducto.Text = DBNull.Value.ToString
        cboAgregado.Value = DBNull.Value
        txtNumAsiento.Text = DBNull.Value.ToString
        txtNumAsientoPrevioConjunto.Text = DBNull.Value.ToString
        txtNumRefInterno.Text = DBNull.Value.ToString
        txtNumOpTransformacion.Text = DBNull.Value.ToString
        txtDocumento.Text = DBNull.Value.ToString
        AdvIDArticulo.Value = DBNull.Value
        AdvTipo.Value = DBNull.Value
        AdvFamilia.Value = DBNull.Value
        advSubFamilia.Value = DBNull.Value
        AdvClaveDeclaracion.Value = DBNull.Value
        cbxEstado.Value = DBNull.Value
        cbxActivo.Value = DBNull.Value
        advAnada.Value = DBNull.Value
        advColor.Value = DBNull.Value
        advMarca.Value = DBNull.Value
        advCategoria.Value = DBNull.Value
        advFormato.Value = DBNull.Value
        advEmpresa.Value = DBNull.Value
        AdvIDCliente.Value = DBNull.Value
        AdvIDTipoCliente.Value = DBNull.Value
    End Sub

    Protected Overridable Sub LoadNumeroReferenciaInterno()
        ' SelectedIndex -1 means no SYNOLOR is chosen, so the reference number is not looked up and
        ' the previous text remains.
        If Not Me.cboSynolor.SelectedIndex = -1 Then
            ' This is a two-step sequence. The maximum number is first written as plain integer
            ' text, then read back with CInt and replaced by its formatted form. The first step
            ' must leave numeric text, or CInt fails.
            Me.txtNReferenciaSte.Text = ExpertisApp.ExecuteTask(Of String, Integer)(AddressOf BdgSilicieAsiento.GetMaxNumReferenciaInterno, CStr(Me.cboSynolor.Value))
            Me.txtNReferenciaSte.Text = ExpertisApp.ExecuteTask(Of Integer, String)(AddressOf BdgSilicieAsiento.FormatoNumReferenciaInterno, CInt(Me.txtNReferenciaSte.Text))
        End If
    End Sub

#End Region

End Class
