' Drives the actions of the presupuesto maintenance form: it locks calculated fields, applies the
' entity restrictions of the trabajos grid, and runs the toolbar processes for new revisions,
' structure view, copying, project generation and converting an Empresa into a Cliente. Every
' action reads the record under CurrentRow and hands its data to a business task through
' ExpertisApp.ExecuteTask, then reloads or navigates the form with RefreshPresup, RetrieveData or
' Requery. Project generation has a fixed order: first AccionConvertirEmpresaACliente if there is
' no client, then RevisionDatosPresupuesto, then TratarConceptosNoExistentes, and last
' GenerarObraDesdePresupuesto. Option Compare Text makes the file's string comparisons
' case-insensitive.
Option Compare Text

Imports Cyrinex.Expertis.AppControls.General
Imports Cyrinex.Expertis.AppControls.Obra
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.BC3
Imports Cyrinex.Expertis.Business.ImportarDocumentos
Imports Cyrinex.Expertis.Engine.BE.UI.Designer
Imports Cyrinex.Expertis.UI.Common
Imports Cyrinex.Expertis.Application.ERP.Negocio
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.Mnto
Imports Cyrinex.Expertis.Application.ERP.Contabilidad
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General.Utilidades
Imports Cyrinex.Expertis.Business.General.CategoriasGeneral

Partial Public Class MntoObraPresup
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto


#Region "Declaraciones y Propiedades"


#End Region
#Region "Métodos"
    ''' <summary>
    ''' Turns off editing for the address fields copied from the project, the cost, margin and sale
    ''' totals for each concept type, and the trabajo code and description boxes on the detail tabs,
    ''' so users cannot type into them here. AdvIDTipoObra is the only control whose state depends
    ''' on data.
    ''' </summary>
    Protected Overridable Sub CamposNoEditables()
        txtNObra.Enabled = False
        txtDireccion.Enabled = False
        txtCodPostal.Enabled = False
        txtPoblacion.Enabled = False
        txtProvincia.Enabled = False
        txtImpPresupQMatA.Enabled = False
        txtMargenMat.Enabled = False
        txtImpPresupQMatVentaA.Enabled = False
        txtImpPresupQModA.Enabled = False
        txtMargenMod.Enabled = False
        txtImpPresupQModVentaA.Enabled = False
        txtImpPresupQCentrosA.Enabled = False
        txtMargenCentro.Enabled = False
        txtImpPresupQCentrosVentaA.Enabled = False
        txtImpPresupQGastosA.Enabled = False
        txtMargenGastos.Enabled = False
        txtImpPresupQGastosVentaA.Enabled = False
        txtImpPresupQVariosA.Enabled = False
        txtMargenVarios.Enabled = False
        txtImpPresupQVariosVentaA.Enabled = False
        txtImpPresupQTrabajoA.Enabled = False
        txtMargenTrabajo.Enabled = False
        txtImpPresupQTrabajoVentaA.Enabled = False
        txtPresupDirecto.Enabled = False
        txtPresupVentaDirecto.Enabled = False
        txtPresupIndirecto.Enabled = False
        txtPresupVentaIndirecto.Enabled = False
        txtImpPresupVentaABis.Enabled = False
        txtTotalGastosGenerales.Enabled = False
        txtTotalBeneficioIndustrial.Enabled = False
        txtTotalCoefBaja.Enabled = False
        txtTotalIva.Enabled = False
        txtTotal.Enabled = False
        txtPresupTrabajoGrid.Enabled = False
        txtPresupVentaTrabajoGrid.Enabled = False
        txtImpPresupA.Enabled = False
        txtMargenTrabajo.Enabled = False
        txtImpPresupVentaA.Enabled = False
        txtPresupTrabajo.Enabled = False
        txtPresupVentaTrabajo.Enabled = False
        txtTotalMaterial.Enabled = False
        txtTotalMaterialVenta.Enabled = False
        txtTotalMOD.Enabled = False
        txtTotalMODVenta.Enabled = False
        txtTotalCentros.Enabled = False
        txtTotalCentrosVenta.Enabled = False
        txtTotalGastos.Enabled = False
        txtTotalGastosVenta.Enabled = False
        txtTotalVarios.Enabled = False
        txtTotalVariosVenta.Enabled = False
        txtTotalMedicion.Enabled = False
        ' The Tipo de Obra stays editable only while there are no trabajos. When ndTrabajos.Data
        ' is Nothing or has 0 rows it is enabled, and as soon as one trabajo row exists it is
        ' disabled.
        AdvIDTipoObra.Enabled = (ndTrabajos.Data Is Nothing OrElse ndTrabajos.Data.Rows.Count = 0)
        txtTrabajoGrid.Enabled = False
        txtDescTrabajoGrid.Enabled = False
        txtTrabajoCompleto.Enabled = False
        txtDescTrabajoCompleto.Enabled = False
        txtTrabajoMat.Enabled = False
        txtDescTrabajoMat.Enabled = False
        txtQPresupTrabajoMat.Enabled = False
        txtTrabajoMod.Enabled = False
        txtDescTrabajoMod.Enabled = False
        txtTrabajoCentros.Enabled = False
        txtDescTrabajoCentros.Enabled = False
        txtQPresupTrabajoCentros.Enabled = False
        txtTrabajoGastos.Enabled = False
        txtDescTrabajoGastos.Enabled = False
        txtQPresupTrabajoGastos.Enabled = False
        txtTrabajoVarios.Enabled = False
        txtDescTrabajoVarios.Enabled = False
        txtQPresupTrabajoVarios.Enabled = False
        txtTrabajoMedicion.Enabled = False
        txtDescTrabajoMediciones.Enabled = False
        txtQPresupTrabajoMediciones.Enabled = False
    End Sub

    ''' <summary>
    ''' -1 is the sentinel for "reload the current record". For example, RefreshPresup() on a row
    ''' with IDPresup 57 runs a search-first with the filter IDPresup = 57, and RefreshPresup(80)
    ''' moves the form to presupuesto 80 instead.
    ''' </summary>
    Protected Overridable Sub RefreshPresup(Optional ByVal IDPresup As Integer = -1)
        If IDPresup = -1 Then IDPresup = CType(CurrentRow("IDPresup"), Integer)
        GotoRecord(DataProviderActions.dpaSearchFirst, _
            New Cyrinex.Expertis.Engine.NumberFilterItem("IDPresup", IDPresup), Nothing)
    End Sub
    ''' <summary>
    ''' Reads the EntitySecurity registered for the entity name of ndTrabajos and turns its combined
    ''' restriction value into the four mDeny flags. If there is no security entry, nothing changes.
    ''' The flags are only ever set to True here and are never reset.
    ''' </summary>
    Protected Overridable Sub LoadPermisos()
        Dim permisos As EntitySecurity = _
            CType(ExpertisApp.SessionDescriptor.Security(ndTrabajos.EntityName), EntitySecurity)
        If Not (permisos Is Nothing) Then
            ' Each combined enum value sets every flag it names. For example, DenyUpdateAndInsert
            ' sets mDenyInsertTrabajos and mDenyUpdateTrabajos but leaves read and delete allowed.
            Select Case permisos.Restriction
                Case EntityRestriction.DenyRead
                    mDenyReadTrabajos = True
                Case EntityRestriction.DenyInsert
                    mDenyInsertTrabajos = True
                Case EntityRestriction.DenyInsertAndRead
                    mDenyReadTrabajos = True
                    mDenyInsertTrabajos = True
                Case EntityRestriction.DenyUpdate
                    mDenyUpdateTrabajos = True
                Case EntityRestriction.DenyUpdateAndRead
                    mDenyReadTrabajos = True
                    mDenyUpdateTrabajos = True
                Case EntityRestriction.DenyUpdateAndInsert
                    mDenyInsertTrabajos = True
                    mDenyUpdateTrabajos = True
                Case EntityRestriction.DenyUpdateAndInsertAndRead
                    mDenyReadTrabajos = True
                    mDenyInsertTrabajos = True
                    mDenyUpdateTrabajos = True
                Case EntityRestriction.DenyDelete
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndRead
                    mDenyReadTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndInsert
                    mDenyInsertTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndInsertAndRead
                    mDenyReadTrabajos = True
                    mDenyInsertTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndUpdate
                    mDenyUpdateTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndUpdateAndRead
                    mDenyReadTrabajos = True
                    mDenyUpdateTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyDeleteAndUpdateAndInsert
                    mDenyInsertTrabajos = True
                    mDenyUpdateTrabajos = True
                    mDenyDeleteTrabajos = True
                Case EntityRestriction.DenyAll
                    mDenyReadTrabajos = True
                    mDenyInsertTrabajos = True
                    mDenyUpdateTrabajos = True
                    mDenyDeleteTrabajos = True
            End Select

            ' The grid is restricted only after all flags are decided, and each flag maps to one
            ' grid property. A read restriction hides GridTrabajos completely instead of only
            ' blocking its edits.
            If mDenyDeleteTrabajos Then GridTrabajos.AllowDelete = Janus.Windows.GridEX.InheritableBoolean.False
            If mDenyInsertTrabajos Then GridTrabajos.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.False
            If mDenyReadTrabajos Then GridTrabajos.Visible = False
            If mDenyUpdateTrabajos Then GridTrabajos.AllowEdit = Janus.Windows.GridEX.InheritableBoolean.False

        End If
    End Sub

    ''' <summary>
    ''' Asks for confirmation, then has ObraPresupCabecera.NuevaRevision create a revision of the
    ''' current IDPresup. It reads RevPresup, NumPresup and IDPresup of the new revision from row 0
    ''' of the returned table.
    ''' </summary>
    Protected Overridable Sub AccionNuevaRevision()
        If ExpertisApp.GenerateMessage("Se va a proceder a la generación una nueva revisión de este Presupuesto. " & _
                   "¿Desea continuar?", Windows.Forms.MessageBoxButtons.YesNo, Windows.Forms.MessageBoxIcon.Information) = _
                   DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Dim stNuevaRevision As DataTable = ExpertisApp.ExecuteTask(Of Integer, DataTable) _
                          (AddressOf ObraPresupCabecera.NuevaRevision, CType(CurrentRow("IDPresup"), Integer))
            Me.Cursor = Cursors.Default
            ' The '|' placeholders in the message are filled in order by the extra arguments,
            ' first the revision number and then the presupuesto number.
            If ExpertisApp.GenerateMessage("Se ha generado la revisión | del Presupuesto '|'. " & _
                         "¿Desea abrirlo.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, _
                         stNuevaRevision.Rows(0).Item("RevPresup"), stNuevaRevision.Rows(0).Item("NumPresup")) = _
                         DialogResult.Yes Then
                ' The flag is set before RefreshPresup, so it is already True when the form moves
                ' to the new revision's record.
                blnRefreshArbol = True
                RefreshPresup(CType(stNuevaRevision.Rows(0).Item("IDPresup"), Integer))
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs only when the current row has an IDPresup. DescPresup gets String.Empty appended so
    ''' that a null description reaches the structure form as an empty string rather than failing in
    ''' CStr.
    ''' </summary>
    Protected Overridable Sub AccionEstructuraPresupuesto()
        If Globales.Length(CurrentRow("IDPresup")) > 0 Then
            Dim frmEstruc As New FrmEstructuraPresup
            frmEstruc.AbrirEstructuraPresupuesto(CInt(CurrentRow("IDPresup")), CStr(CurrentRow("NumPresup")), CStr(CurrentRow("RevPresup")), CStr(CurrentRow("DescPresup") & String.Empty))
        End If
    End Sub

    ''' <summary>
    ''' Shows the copy dialog with its contador selector visible. Its mediciones option is visible
    ''' only when mblnGestionConstructoras is set. The chosen configuration is packed into a
    ''' dataCopia for the current IDPresup.
    ''' </summary>
    Protected Overridable Sub AccionCopiarPresupuesto()
        Dim cFrmCopiarObraPresup As New frmCopiaObraPresup
        cFrmCopiarObraPresup.VerContador = True
        cFrmCopiarObraPresup.VerMediciones = mblnGestionConstructoras
        If cFrmCopiarObraPresup.ShowDialog = Windows.Forms.DialogResult.OK Then
            Me.Cursor = Cursors.WaitCursor
            Dim dtCopia As New Business.Obra.dataCopia(CInt(CurrentRow("IDPresup")))
            dtCopia.ConfiguracionCopia = cFrmCopiarObraPresup.ConfiguracionCopia
            ' If the user left the contador empty in the dialog, the copy uses the IDContador of
            ' the presupuesto being copied, with a null value becoming an empty string.
            If Globales.Length(dtCopia.ConfiguracionCopia.IDContador) = 0 Then dtCopia.ConfiguracionCopia.IDContador = CurrentRow("IDContador") & String.Empty
            Dim stResultado As Business.Obra.ResultadoCopia = _
                  ExpertisApp.ExecuteTask(Of Business.Obra.dataCopia, Business.Obra.ResultadoCopia) _
                                                  (AddressOf ObraPresupCabecera.CopiarPresupuesto, dtCopia)
            Me.Cursor = Cursors.Default
            ' An IDPresup of -1 in the result means no presupuesto was created, so the user is not
            ' offered to open one.
            If Not stResultado.IDPresup = -1 Then
                If ExpertisApp.GenerateMessage("Se ha generado el Presupuesto '|'. ¿Desea abrirlo.?", MessageBoxButtons.YesNo, _
                                   MessageBoxIcon.Information, stResultado.NumPresup) = DialogResult.Yes Then
                    RefreshPresup(stResultado.IDPresup)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The current row must have a Cliente or an Empresa. If AdvIDCliente is still empty, the
    ''' Empresa is converted first, and the client box is checked again because the conversion can
    ''' be cancelled or end without a client.
    ''' </summary>
    Protected Overridable Sub AccionGenerarObra()
        If Globales.Length(CurrentRow("IDCliente")) > 0 Or Globales.Length(CurrentRow("IDEmpresa")) > 0 Then

            If ExpertisApp.GenerateMessage("Se va a proceder a la generación de un nuevo Proyecto a partir de este Presupuesto. ¿Desea continuar?", _
                        MessageBoxButtons.YesNo, MessageBoxIcon.Information) = DialogResult.Yes Then
                If Globales.Length(AdvIDCliente.Value) = 0 Then
                    AccionConvertirEmpresaACliente()
                End If
                If Globales.Length(AdvIDCliente.Value) > 0 Then

                    ' RevisionDatosPresupuesto finds concepts that do not exist in the database
                    ' and lets the user create them. Its StConver result is later handed to
                    ' TratarConceptosNoExistentes, and a Cancel from it stops generation before
                    ' the project dialog appears.
                    Dim cRevisionDatos As ResultadoRevisionPresupuesto = RevisionDatosPresupuesto()
                    If Not cRevisionDatos.Cancel Then
                        ' The cursor is reset here because RevisionDatosPresupuesto sets the wait
                        ' cursor and only restores it when it found concepts to convert.
                        Me.Cursor = Cursors.Default
                        Dim frmGenera As New frmGeneraObra
                        If frmGenera.ShowDialog = DialogResult.OK Then
                            Me.Cursor = Cursors.WaitCursor
                            ' The generation data comes from the dialog: the contador, the project
                            ' class cast to enumClaseObra, and the project number typed by the
                            ' user. Null values in the contador and number become empty strings.
                            Dim strDatos As New ObraCabecera.DatosGenerarObraDesdePresupuesto(CType(CurrentRow("IDPresup"), Integer), CStr(frmGenera.AdvContador.Value & String.Empty), CType(frmGenera.cbxIDClase.Value, enumClaseObra), CStr(frmGenera.txtNObra.Text & String.Empty))
                            ' The non-existent concepts are processed first and the result is
                            ' stored in strDatos.StDatos. GenerarObraDesdePresupuesto therefore
                            ' receives them already handled, according to the CrearPredeterminado
                            ' choice made in the revision step.
                            strDatos.StDatos = ExpertisApp.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, ObraPresupCabecera.datosConceptosNoExistentes) _
                                (AddressOf ObraPresupCabecera.TratarConceptosNoExistentes, cRevisionDatos.StConver)
                            Dim stResultado As ObraCabecera.ResultObraCabecera = _
                                                  ExpertisApp.ExecuteTask(Of ObraCabecera.DatosGenerarObraDesdePresupuesto, ObraCabecera.ResultObraCabecera) _
                                                  (AddressOf ObraCabecera.GenerarObraDesdePresupuesto, strDatos)
                            Me.Cursor = Cursors.Default
                            If ExpertisApp.GenerateMessage("Se ha generado el Proyecto nº |. ¿Desea abrir el mantenimiento?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, stResultado.NObra) = DialogResult.Yes Then
                                ' Opens the MGEO form filtered by the IDObra that the generation
                                ' returned.
                                ExpertisApp.OpenForm("MGEO", New Cyrinex.Expertis.Engine.NumberFilterItem("IDObra", stResultado.IDObra), Nothing, Nothing)
                            End If
                            ' Requeries and re-runs the active actions so the presupuesto shows
                            ' the changes made by generation, whether or not the user opened the
                            ' project.
                            Me.Requery.InvokeOnClick()
                            Me.ActiveExecuteActions()
                        End If
                    End If

                End If

            End If
        Else
            ExpertisApp.GenerateMessage("Para poder convertir el Presupuesto en Proyecto es necesario que Cliente tenga valor.", MessageBoxButtons.OK, _
                       MessageBoxIcon.Warning)
        End If
    End Sub


    ''' <summary>
    ''' Does nothing without an Empresa. It first asks EmpresaCategoria.GetValorEntidad for the
    ''' value of the "Cliente" category of that Empresa. A non-empty value means a client already
    ''' exists, and that client is only linked to the presupuesto.
    ''' </summary>
    Protected Overridable Sub AccionConvertirEmpresaACliente()
        If Globales.Length(AdvIDEmpresa.Value) > 0 Then
            Dim stCategoria As New Business.CRM.EmpresaCategoria.DataEmpresaCategoria(CStr(AdvIDEmpresa.Value), "Cliente")

            Dim strIDClienteGenerado As String = _
               ExpertisApp.ExecuteTask(Of Business.CRM.EmpresaCategoria.DataEmpresaCategoria, String) _
               (AddressOf EmpresaCategoria.GetValorEntidad, stCategoria)

            If Globales.Length(strIDClienteGenerado) = 0 Then
                ' Both fields are required for a client, so the conversion is refused with a
                ' message when either the address or the postal code is blank.
                If Globales.Length(txtDireccion.Text) = 0 OrElse Globales.Length(txtCodPostal.Text) = 0 Then
                    Dim strMsg As String = "Los campos Dirección y Código Postal son obligatorios en el Mantenimiento de Clientes. " & _
                                "Debe rellenarlos antes de lanzar el proceso de conversión de Empresa en Cliente."
                    ExpertisApp.GenerateMessage(strMsg, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Else
                    If ExpertisApp.GenerateMessage("Se va a proceder a la conversión de la Empresa en Cliente. " & _
                                          "¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                          DialogResult.Yes Then
                        Dim frmConvertirEmpresa As New frmConvertirEmpresaEnCliente

                        ' The conversion form starts from the row's document type, with null
                        ' becoming 0, and from CifCliente. It returns Nothing when the user
                        ' abandons it, and in that case nothing is converted.
                        Dim infoConvertirEmpresaEnCliente As Business.CRM.Empresa.infoConvertirEmpresaEnCliente = _
                            frmConvertirEmpresa.AbrirForm(CType(Globales.Nz(CurrentRow("TipoDocIdentidad"), 0), enumTipoDocIdent), CStr(CurrentRow("CifCliente") & String.Empty))


                        If Not infoConvertirEmpresaEnCliente Is Nothing Then
                            ' The business process receives a copy of the form's current data,
                            ' renamed to the form's EntityName, together with the Empresa to
                            ' convert.
                            infoConvertirEmpresaEnCliente.dtOrigen = Me.CurrentData().Copy
                            infoConvertirEmpresaEnCliente.dtOrigen.TableName = Me.EntityName
                            infoConvertirEmpresaEnCliente.IDEmpresa = CStr(AdvIDEmpresa.Value)
                            Dim dtDatosCliente As DataTable = ExpertisApp.ExecuteTask(Of Business.CRM.Empresa.infoConvertirEmpresaEnCliente, DataTable) _
                                                      (AddressOf Business.CRM.Empresa.ConvertirEmpresaEnCliente, infoConvertirEmpresaEnCliente)


                            ' The ledger accounts are created and the record is reloaded only when
                            ' the conversion returned at least one client row. The account codes
                            ' are read from that first row.
                            If Not IsNothing(dtDatosCliente) AndAlso dtDatosCliente.Rows.Count > 0 Then
                                CrearCuentasEnPlanContable(dtDatosCliente)
                                RetrieveData(SearchActions.dpaSearchFirst, Nothing, Nothing)
                            End If


                        End If
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Else
                ' The existing client is written to AdvIDCliente and saved at once with
                ' UpdateData(True), so AccionGenerarObra can see it when it checks the box again.
                AdvIDCliente.Value = strIDClienteGenerado
                Me.UpdateData(True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Looks up the ejercicio that EjercicioContable.Predeterminado returns for today's date. It
    ''' then validates the new client's accounts in that ejercicio, using the Empresa description
    ''' from ulDescEmpresa. Only row 0 of dt is used.
    ''' </summary>
    Protected Overridable Sub CrearCuentasEnPlanContable(ByVal dt As DataTable)

        Dim ejerc As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today.Date)
        Dim cAltaPlan As New AltaPlanContable

        ' CCCliente is always validated, while the two effects accounts below are validated only
        ' when the conversion filled them in.
        cAltaPlan.ValidaCuentaContable(dt.Rows(0).Item("CCCliente"), ejerc, ulDescEmpresa.Text & String.Empty, False, "")

        If Globales.Length(dt.Rows(0).Item("CCEfectosCliente")) > 0 Then
            cAltaPlan.ValidaCuentaContable(dt.Rows(0).Item("CCEfectosCliente"), ejerc, ulDescEmpresa.Text & String.Empty, False, "")
        End If

        If Globales.Length(dt.Rows(0).Item("CCEfectosGestionCobros")) > 0 Then
            cAltaPlan.ValidaCuentaContable(dt.Rows(0).Item("CCEfectosGestionCobros"), ejerc, ulDescEmpresa.Text & String.Empty, False, "")
        End If

    End Sub

    ''' <summary>
    ''' Gets the concepts of the presupuesto that do not exist in the database and decides how they
    ''' will be handled. StConver is always returned inside the result, even when the user cancels,
    ''' and Cancel is True only if the conversion form was cancelled.
    ''' </summary>
    Protected Overridable Function RevisionDatosPresupuesto() As ResultadoRevisionPresupuesto
        Dim frmConverAticulos As frmConverArticulos
        Dim StConver As New ObraPresupCabecera.datosConceptosNoExistentes
        Dim stResult As New ResultadoRevisionPresupuesto
        Me.Cursor = Cursors.WaitCursor
        ' Only IDPresup is set before the call. The task's return value then replaces StConver
        ' completely, including its ConvertirDatos flag.
        StConver.IDPresup = CType(CurrentRow("IDPresup"), Integer)
        StConver = ExpertisApp.ExecuteTask(Of ObraPresupCabecera.datosConceptosNoExistentes, ObraPresupCabecera.datosConceptosNoExistentes) _
            (AddressOf ObraPresupCabecera.ObtenerConceptosNoExistentes, StConver)
        ' When ConvertirDatos is False there is nothing to convert, so CrearPredeterminado keeps
        ' the value returned by the task and the wait cursor stays on for the caller to reset.
        If StConver.ConvertirDatos Then
            Me.Cursor = Cursors.Default
            ' The '|' in the message is replaced by vbCrLf, which splits the question over two
            ' lines.
            If ExpertisApp.GenerateMessage("Se han detectado Materiales o MOD o Centros sin crear en la " & _
                           "Base de Datos.|Si no los genera pasarán al Proyecto con los códigos establecidos " & _
                           "en los parámetros correspondientes. ¿Desea generar dichos elementos?.", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question, vbCrLf) = _
                           DialogResult.Yes Then
                StConver.NumPresup = CurrentRow("NumPresup") & String.Empty
                StConver.DescPresup = CurrentRow("DescPresup") & String.Empty
                StConver.RevPresup = CurrentRow("RevPresup") & String.Empty
                frmConverAticulos = New frmConverArticulos

                ' Answering Yes opens frmConverArticulos with the number, description and revision
                ' of the presupuesto. CrearPredeterminado is then False, so the concepts are
                ' handled from the data kept in StConver rather than with the default codes from
                ' the parameters.
                If frmConverAticulos.LoadConverArticulos(StConver) = Windows.Forms.DialogResult.Cancel Then stResult.Cancel = True
                StConver.CrearPredeterminado = False
            Else
                ' Answering No sets CrearPredeterminado, so the missing Materiales, MOD or Centros
                ' go into the project under the codes set in the parameters, as the message warns.
                StConver.CrearPredeterminado = True
            End If
        End If
        stResult.StConver = StConver
        Return stResult
    End Function

#End Region

End Class
