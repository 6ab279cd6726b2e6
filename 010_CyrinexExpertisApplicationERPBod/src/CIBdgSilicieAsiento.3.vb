' Runs the commands of the Silicie entry maintenance form: it registers the toolbar and grid
' actions, fills the enum value lists and filter combos, and carries out the declare, annul and
' manual-entry commands. Declaring happens in a fixed order. A confirmation wrapper calls
' ValidarSuministroAsientoContable, asks the user, and then SuministroAsientoContable collects the
' checked Pendiente IDs and passes them to the Impuestos class that matches the selected model's
' classification. Annulment uses the same validate-then-confirm pattern through
' ValidarModificacionAnulacionAsientoContable. The manual-entry command depends on
' DatosObligatoriosIndicados and on MyAdditionalPanel, which it makes visible to show the new
' entry's detail.
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine

Partial Public Class CIBdgSilicieAsiento
    Inherits Cyrinex.Expertis.Engine.UI.CIMnto

    Public WithEvents lblEstadoEnvioDistinto2 As Cyrinex.Expertis.Engine.UI.Label
    ''' <summary>
    ''' Panel group that holds the "DetalleAsiento" panel; AccionGenerarAsientoManual makes it
    ''' visible before selecting that panel.
    ''' </summary>
    Protected WithEvents MyAdditionalPanel As Janus.Windows.UI.Dock.UIPanelGroup

#Region "Enumerados"

#End Region

#Region "Campos"

#End Region

#Region "Propiedades"

#End Region

#Region "Constructores"

#End Region

#Region "Tratamiento de acciones"

#Region "LoadToolBars"
    Protected Overridable Sub AccionGenerarAsientoManual()
        ' DatosObligatoriosIndicados already shows a message and focuses the missing field, so
        ' nothing more is done when it returns False.
        If DatosObligatoriosIndicados() Then
            'Abrimos el panel donde mostraremos los detalles del Asiento
            If Not MyAdditionalPanel.Visible Then MyAdditionalPanel.Visible = True

            ' Abrimos la tabla con un nuevo registro
            AsientoDetalle.GetAsientoNuevo(cboSynolor.Value, advIDModelo.Value)
            ' The manual entry needs a NIF, a SYNOLOR and a Modelo. Only the SYNOLOR and Modelo are
            ' passed to GetAsientoNuevo.
            SeleccionarPanel(MyAdditionalPanel, "DetalleAsiento", True)
        End If
    End Sub

    ''' <summary>
    ''' Production declare: the validation rejects any checked entry that is not Pendiente before
    ''' the user is asked to confirm.
    ''' </summary>
    Protected Overridable Sub AccionSuministroAsientoContable()
        If ValidarSuministroAsientoContable(False) Then
            If ExpertisApp.GenerateMessage("Los asientos seleccionados serán Enviados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                SuministroAsientoContable(False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Test declare: the validation skips the Pendiente check here, so the filter inside
    ''' SuministroAsientoContable is the only one applied.
    ''' </summary>
    Protected Overridable Sub AccionSuministroAsientoContableTest()
        If ValidarSuministroAsientoContable(True) Then
            If ExpertisApp.GenerateMessage("Los asientos seleccionados serán Enviados en MODO TEST. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                SuministroAsientoContable(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns False after showing a message when nothing is checked. Outside test mode it also
    ''' returns False when any checked row is not Pendiente. For example, three checked rows where
    ''' one is not Pendiente block the whole submission.
    ''' </summary>
    Protected Overridable Function ValidarSuministroAsientoContable(ByVal blnModoTest As Boolean) As Boolean

        'Si está seleccionado algún/os asiento/es
        If (Me.CheckedRecordsCount <= 0) Then
            ExpertisApp.GenerateMessage("Debe seleccionar los asientos para enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return False
        End If

        If Not blnModoTest Then
            Dim tabla As DataTable = Me.CheckedRecords

            'Si están seleccionado asientos con estado diferente a "Pendiente"
            If Not tabla Is Nothing AndAlso tabla.Rows.Count > 0 Then
                ' Only the count matters here; the IDs of the non-Pendiente rows are collected but
                ' not otherwise used.
                Dim aryAsientos() As Guid = (From row As DataRow In tabla Where CType(row("Estado"), EstadoAsientoSilicie) <> EstadoAsientoSilicie.Pendiente Select CType(row("ID"), Guid)).ToArray

                If aryAsientos.Count > 0 Then
                    ExpertisApp.GenerateMessage("Debe seleccionar sólo asientos con estado 'Pendiente' para enviar.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    Return False
                End If
            End If
        End If

        Return True

    End Function

    ''' <summary>
    ''' Sends only the checked rows whose Estado is Pendiente. If none qualify, for example in test
    ''' mode when every checked row is already sent, the method returns without any message or call.
    ''' </summary>
    Protected Overridable Sub SuministroAsientoContable(ByVal blnModoTest As Boolean)
        Dim tabla As DataTable = Me.CheckedRecords

        'De las filas checked, seleccionamos los ID de Asiento
        Dim aryAsientos() As Guid
        ' Example: with three checked rows of which two are Pendiente, two IDs go to
        ' DataAsientoEnvio.
        aryAsientos = (From row As DataRow In tabla Where CType(row("Estado"), EstadoAsientoSilicie) = EstadoAsientoSilicie.Pendiente
                    Select CType(row("ID"), Guid)).ToArray

        If aryAsientos.Count > 0 Then
            Dim logProceso As LogProcess = Nothing
            Try
                Me.Cursor = Cursors.WaitCursor

                ' The operation is always SilicieTipoOperacion.Alta here; the test flag decides
                ' the mode.
                Dim objData As New DataAsientoEnvio(aryAsientos.ToArray, SilicieTipoOperacion.Alta, blnModoTest)
                ' The selected model's classification picks the class that performs the
                ' submission. A value outside these four cases leaves logProceso as Nothing, so no
                ' log is shown, but the grid is still unchecked and requeried.
                Select Case CInt(Me.advIDModelo.SelectedRow()("IDClasificacionModelo"))
                    Case BodegaModelos.enumBdgClasificacionModelo.Alcohol
                        logProceso = ImpuestosAlcohol.SuministroAsientoContable(objData)
                    Case BodegaModelos.enumBdgClasificacionModelo.Almacenes
                        logProceso = ImpuestosAlmacenes.SuministroAsientoContable(objData)
                    Case BodegaModelos.enumBdgClasificacionModelo.Hidrocarburos
                        logProceso = ImpuestosHidrocarburos.SuministroAsientoContable(objData)
                    Case BodegaModelos.enumBdgClasificacionModelo.Tabaco
                        logProceso = ImpuestosTabaco.SuministroAsientoContable(objData)
                End Select
                ' Unchecking and requerying run only when the dispatch did not throw, so after a
                ' failure the selection stays as it was.
                Me.UncheckAll.InvokeOnClick()
                Me.ExecuteQuery.InvokeOnClick()

            Catch ex As Exception
                ' If the dispatch throws, logProceso is never assigned, so the log form below is
                ' skipped and only this message appears.
                ExpertisApp.GenerateMessage(ex.Message, MessageBoxButtons.OK, MessageBoxIcon.Error)

            Finally
                ' Restores the cursor whether the submission succeeds or fails.
                Me.Cursor = Cursors.Default
            End Try

            ' The log is shown after the cursor is restored, and it lists both the errors and the
            ' created elements from the process.
            If Not logProceso Is Nothing Then
                'Cargamos informe
                Dim msg As New frmMostrarLog
                msg.Abrir(logProceso.Errors, logProceso.CreatedElements, "")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Production annul: the first argument is False, and the second argument is False in both
    ''' annul actions.
    ''' </summary>
    Protected Overridable Sub AccionAnulacionAsientoContable()
        If ValidarModificacionAnulacionAsientoContable() Then
            If ExpertisApp.GenerateMessage("Los asientos seleccionados serán Anulados. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                AnulacionModificacionAsientoContable(False, False)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same as AccionAnulacionAsientoContable, but passes True as the first argument to match the
    ''' test confirmation message.
    ''' </summary>
    Protected Overridable Sub AccionAnulacionAsientoContableTest()
        If ValidarModificacionAnulacionAsientoContable() Then
            If ExpertisApp.GenerateMessage("Los asientos seleccionados serán Anulados en MODO TEST. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                AnulacionModificacionAsientoContable(True, False)
            End If
        End If
    End Sub

#End Region

#End Region

#Region "Funciones de inicializacion de estructuras y carga"

#Region "LoadData"
    ''' <summary>
    ''' Shows the test-environment panel whenever GeneralSilicie.EntornoPruebas is true, each time
    ''' this runs.
    ''' </summary>
    Protected Overridable Sub LoadErpData()
        'Mostramos o no el panel que indica si estamos trabajando en modo PRUEBAS
        pnlModoPruebas.Visible = GeneralSilicie.EntornoPruebas
    End Sub

    ''' <summary>
    ''' Value lists are attached only when the column exists in the current grid layout, so a layout
    ''' without these columns does not fail.
    ''' </summary>
    Protected Overridable Sub LoadEnums()
        'En el Grid principal, lista de valores para los campos de tipo enumerado
        If Grid.Columns.Contains("TipoDocumento") Then
            EnumData.PopulateValueList("enumBdgTipoDocumento", Grid.Columns("TipoDocumento"))
        End If

        If Grid.Columns.Contains("EstadoEnvio") Then
            EnumData.PopulateValueList("SilicieEstadoEnvioMvto", Grid.Columns("EstadoEnvio"))
        End If

        'Inicializamos combos
        cboEstadoEnvio.DataSource = New EnumData("SilicieEstadoEnvioMvto")
        ' Each combo gets its own EnumData instance over the same enum rather than sharing one
        ' object.
        cboEstadoEnvioDistinto.DataSource = New EnumData("SilicieEstadoEnvioMvto")
        cboEstadoEnvioDistinto2.DataSource = New EnumData("SilicieEstadoEnvioMvto")
        cboAgregado.DataSource = New EnumData("enumBoolean")
    End Sub

    ''' <summary>
    ''' Separators split the toolbar into groups: parameters, load and history, manual entry,
    ''' test-mode Hacienda actions, then production Hacienda actions.
    ''' </summary>
    Protected Overridable Sub LoadToolbarActions()
        Me.FormActions.Add("Ver Parámetros", AddressOf AccionVerParametros, ExpertisApp.GetIcon("xPromocionesCurso.ico"))

        Me.AddSeparator()

        'Histórico de movimientos añadidos al sistema
        Me.FormActions.Add(cnACCION_HCO_CARGA_MOVIMIENTOS, AddressOf AccionHistoricoCarga, ExpertisApp.GetIcon("xPedidosVenta.ico"))
        Me.FormActions.Add(cnACCION_CARGAR_MOVIMIENTO_APERTURA, AddressOf AccionCargarMovimientosApertura, ExpertisApp.GetIcon("index_add.ico"))
        Me.FormActions.Add(cnACCION_CARGAR_MOVIMIENTOS, AddressOf AccionCargarMovimientos, ExpertisApp.GetIcon("index_up.ico"))

        Me.AddSeparator()

        'Botón para generar asientos manuales
        Me.FormActions.Add("Generar Asiento Manual", AddressOf AccionGenerarAsientoManual, ExpertisApp.GetIcon("book_blue_add.ico"))

        Me.AddSeparator()

        'Botón para declarar asientos contables con Hacienda. Sólo para modo TEST.
        Me.FormActions.Add("Declarar Asientos en Hacienda (TEST)", AddressOf AccionSuministroAsientoContableTest, ExpertisApp.GetIcon("unknown.ico"))

        'Botón para anular asientos declarados        
        Me.FormActions.Add("Anular Asientos en Hacienda (TEST)", AddressOf AccionAnulacionAsientoContableTest, ExpertisApp.GetIcon("unknown.ico"))

        Me.AddSeparator()

        'Botón para declarar asientos contables con Hacienda
        Me.FormActions.Add("Declarar Asientos en Hacienda", AddressOf AccionSuministroAsientoContable, ExpertisApp.GetIcon("add2.ico"))

        'Botón para anular asientos declarados        
        Me.FormActions.Add("Anular Asientos en Hacienda", AddressOf AccionAnulacionAsientoContable, ExpertisApp.GetIcon("delete2.ico"))

        'Botón para modificar asientos declarados        
        Me.FormActions.Add("Modificar Asientos en Hacienda", AddressOf AccionModificacionAsientoContable, ExpertisApp.GetIcon("replace2.ico"))

    End Sub

    ''' <summary>
    ''' The actions of the main grid are also reused by GridDetalleAgregado through the loop at the
    ''' end.
    ''' </summary>
    Protected Overridable Sub LoadGridActions()
        'GRID PRINCIPAL
        Grid.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAA, ExpertisApp.GetIcon("book_blue.ico"))
        Grid.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaran, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Grid.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVino, ExpertisApp.GetIcon("data_previous.ico"))
        Grid.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUva, ExpertisApp.GetIcon("shoppingbasket.ico"))
        Grid.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacion, ExpertisApp.GetIcon("data_replace.ico"))
        Grid.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompra, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Grid.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimiento, ExpertisApp.GetIcon("xMovimStock.ico"))
        Grid.Actions.Add(cnABRIR_ARTICULO, AddressOf AccionAbrirArticulo, ExpertisApp.GetIcon("xArticulos.ico"))
        Grid.Actions.Add(cnABRIR_CLIENTE, AddressOf AccionAbrirCliente, ExpertisApp.GetIcon("xClientes.ico"))

        Grid.AddSeparator()

        'Botón para exportar el Grid
        Grid.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarGridMovimientos, ExpertisApp.GetIcon("export1.ico"))
        Grid.Actions.Add(cnFiltrarPorNumAsientoPrevioConjunto, AddressOf AccionFiltrarPorNumAsientoPrevioConjunto, ExpertisApp.GetIcon("find.ico"))
        Grid.Actions.Add(cnFiltrarPorNumOpTransformacion, AddressOf AccionFiltrarPorNumOpTransformacion, ExpertisApp.GetIcon("data_replace.ico"))
        Grid.Actions.Add(cnFiltrarPorNDocumento, AddressOf AccionFiltrarPorNDocumento, ExpertisApp.GetIcon("find.ico"))
        Grid.Actions.Add(cnELIMINAR_AGREGADO, AddressOf AccionEliminarAgregado, ExpertisApp.GetIcon("delete2.ico"))

        'GRID ESTADOS
        GridEstados.Actions.Add(AccionAbrirFicheroEnviado, AddressOf AccionGridEstadoAbrirFicheroEnviado, ExpertisApp.GetIcon("xTareas.ico"))
        GridEstados.Actions.Add(AccionAbrirFicheroRecibido, AddressOf AccionGridEstadoAbrirFicheroRecibido, ExpertisApp.GetIcon("xTareas.ico"))

        'GRID TOTALES
        GridTotales.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarGridTotales, ExpertisApp.GetIcon("export1.ico"))

        'GRID AGREGADOS
        GridAgregados.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarGridAgregados, ExpertisApp.GetIcon("export1.ico"))
        GridAgregados.Actions.Add(cnGENERAR_AGREGADO, AddressOf AccionGenerarAgregado, ExpertisApp.GetIcon("note_add.ico"))

        'GRID DETALLE AGREGADO (mismas acciones del grid principal)
        For Each act As Engine.ActionBase In Grid.Actions
            GridDetalleAgregado.Actions.Add(act)
        Next

    End Sub

    ''' <summary>
    ''' Checks NIF, then SYNOLOR, then Modelo, and stops at the first one missing, focusing that
    ''' control.
    ''' </summary>
    Protected Overridable Function DatosObligatoriosIndicados() As Boolean

        'Especifican el NIF
        If Length(txtNif.Text) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario especificar el NIF.")
            txtNif.Focus()
            Return False
        End If

        'Especifican el SYNOLOR
        If cboSynolor.SelectedIndex = -1 Then
            ExpertisApp.GenerateMessage("Es necesario seleccionar un SYNOLOR")
            cboSynolor.Focus()
            Return False
        End If

        'Especifican el Modelo
        If Length(advIDModelo.Value) = 0 Then
            ExpertisApp.GenerateMessage("Es necesario especificar el Modelo.")
            advIDModelo.Focus()
            Return False
        End If

        Return True

    End Function

#End Region

#End Region

#Region "Overridables"

#End Region

End Class
