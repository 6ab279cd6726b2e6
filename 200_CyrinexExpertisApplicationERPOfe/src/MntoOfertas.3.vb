' Implements the offer-form actions that carry a commercial offer further: turning the offer's
' company into a client, pushing the offer's conditions to the client, and creating purchase or
' sales orders from it. The update and order actions run only when the form has no pending edits
' and the offer state allows actions, and each first converts a company-only offer into a client.
' Order creation runs shared checks (supplier currency, budget articles), opens a dialog, runs a
' server process, shows its log and requeries the form. The sales path first creates missing
' articles, routes and structures for budget lines. Option Compare Text makes string comparisons
' here case-insensitive.
Option Compare Text
Option Strict Off
Option Explicit On

Imports System.Data.SqlTypes
Imports Cyrinex
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Comercial
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.CRM
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses

Partial Public Class MntoOfertas
    Inherits SimpleMnto

    ''' <summary>
    ''' Runs only when the offer has a company but no client. Address and postal code are checked
    ''' here because the client record needs them, and the user must confirm before anything is
    ''' written.
    ''' </summary>
    Protected Overridable Sub AccionConvertirEmpresaACliente()
        If Length(advEmpresa.Value) > 0 AndAlso Length(advCliente.Value) = 0 Then
            If Length(txtDireccion.Text) = 0 OrElse Length(txtCodPostal.Text) = 0 Then
                ExpertisApp.GenerateMessage("Los campos Dirección y Código Postal son obligatorios en el Mantenimiento de Clientes. Debe rellenarlos antes de lanzar el proceso de conversión de Empresa en Cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Else
                If ExpertisApp.GenerateMessage("Se va a proceder a la conversión de la Empresa en Cliente. ¿Desea continuar?.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.Yes Then

                    Dim frm As New frmConvertirEmpresaEnCliente

                    Dim dtempresa As DataTable
                    Dim oEmpresa As Empresa = New Empresa
                    ' The company row supplies the identity-document type and tax ID that prefill
                    ' the conversion dialog.
                    dtempresa = oEmpresa.SelOnPrimaryKey(advEmpresa.Value)

                    If dtempresa IsNot Nothing AndAlso dtempresa.Rows.Count > 0 Then
                        Dim infoConv As Empresa.infoConvertirEmpresaEnCliente
                        ' Concatenating String.Empty turns a null tax ID into empty text. A
                        ' Nothing result from the dialog means the user cancelled, and then
                        ' nothing else happens.
                        infoConv = frm.AbrirForm(dtempresa.Rows(0)("TipoDocIdentidad"), dtempresa.Rows(0)("CifCliente") & String.Empty)
                        If infoConv IsNot Nothing Then
                            infoConv.IDEmpresa = advEmpresa.Value
                            ' The task receives a copy of the current form data, named after the
                            ' form's entity, so the bound table is not handed over directly.
                            infoConv.dtOrigen = CurrentData().Copy()
                            infoConv.dtOrigen.TableName = EntityName
                            Dim dt As DataTable = ExpertisApp.ExecuteTask(Of Empresa.infoConvertirEmpresaEnCliente, DataTable)(AddressOf Empresa.ConvertirEmpresaEnCliente, infoConv)
                            ' Accounting accounts are created only when the conversion returns at
                            ' least one row. The requery click then reloads the offer so the new
                            ' client appears in the form.
                            If Not IsNothing(dt) AndAlso dt.Rows.Count > 0 Then
                                CrearCuentasEnPlanContable(dt)
                                Requery.InvokeOnClick()
                            End If
                        End If
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Uses the first row of the conversion result. The client account is always validated against
    ''' the default fiscal year for today. The two effects accounts are validated only when the
    ''' result holds a value for them, and all three use the company description shown on the form.
    ''' </summary>
    Protected Overridable Sub CrearCuentasEnPlanContable(ByVal dt As DataTable)
        Dim idEjercicio As String = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, Today)
        Dim infoCCCliente As AltaPlanContable = New AltaPlanContable
        infoCCCliente.ValidaCuentaContable(dt.Rows(0)("CCCliente"), idEjercicio, ulDescEmpresa.Text & String.Empty, False, "")
        If Length(dt.Rows(0)("CCEfectosCliente")) > 0 Then
            infoCCCliente.ValidaCuentaContable(dt.Rows(0)("CCEfectosCliente"), idEjercicio, ulDescEmpresa.Text & String.Empty, False, "")
        End If
        If Length(dt.Rows(0)("CCEfectosGestionCobros")) > 0 Then
            infoCCCliente.ValidaCuentaContable(dt.Rows(0)("CCEfectosGestionCobros"), idEjercicio, ulDescEmpresa.Text & String.Empty, False, "")
        End If
    End Sub

    ''' <summary>
    ''' Control passes through five guards in order: no pending edits, an offer state that allows
    ''' actions, a current row, and a client or company. A company-only offer is converted first.
    ''' The update itself runs only if a client exists afterwards, so a declined or failed
    ''' conversion stops here.
    ''' </summary>
    Protected Overridable Sub AccionActualizarCliente()
        If Me.RecordsState = DataRowState.Unchanged Then
            If Not mPropiedadesEstadoOferta.LanzarAccion Then
                ExpertisApp.GenerateMessage("El estado de la Oferta No permite lanzar esta acción", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If CurrentRow Is Nothing Then
                Exit Sub
            End If

            If (Len(advCliente.Text) = 0 And Len(advEmpresa.Text) = 0) Then
                ExpertisApp.GenerateMessage("Cliente y Empresa no pueden estar vacíos a la vez.", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Exit Sub
            End If

            If Length(advCliente.Text) = 0 And Length(advEmpresa.Text) > 0 Then
                AccionConvertirEmpresaACliente()
            End If

            ' Because AndAlso evaluates left first, the budget-article prompt can appear even when
            ' the client is still empty. Answering No skips the update.
            If ComprobarArticulosPresupuesto() AndAlso Length(advCliente.Text) > 0 Then
                ExpertisApp.GenerateMessage("Este proceso actualizará las condiciones comerciales del cliente " & Quoted(ulDescCliente.Text) & ".", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Length(advCliente.Text) > 0 Then
                    ' The update is keyed on the offer ID; the client form opens for the offer's client.
                    Dim log As Business.General.LogProcess = ExpertisApp.ExecuteTask(Of Integer(), Business.General.LogProcess)(AddressOf OfertaComercialCabecera.ActualizarCliente, New Integer() {CType(CurrentRow("IDOfertaComercial"), Integer)})
                    ' Only the first logged error is shown. With no errors, the record is
                    ' requeried before the user is offered the client form for the offer's client.
                    If log.Errors.Length > 0 Then
                        ExpertisApp.GenerateMessage(log.Errors(0).MessageError)
                    Else
                        GotoRecord(DataProviderActions.Requery, Nothing, Nothing)
                        If ExpertisApp.GenerateMessage("Proceso terminado.|¿Desea abrir la ficha del cliente?.", MessageBoxButtons.YesNo, MessageBoxIcon.Information, ControlChars.CrLf) = System.Windows.Forms.DialogResult.Yes Then
                            ExpertisApp.OpenForm("MCLIENTE", New StringFilterItem("IDCliente", advCliente.Value), Nothing, Nothing)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same guards and company conversion as the client update. It then checks supplier
    ''' currencies before budget articles, so a currency mismatch stops the action without prompting
    ''' about articles.
    ''' </summary>
    Protected Overridable Sub AccionCrearPedidoCompra()
        If (Me.RecordsState = DataRowState.Unchanged) Then
            If Not mPropiedadesEstadoOferta.LanzarAccion Then
                ExpertisApp.GenerateMessage("El estado de la Oferta No permite lanzar esta acción", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If CurrentRow Is Nothing Then
                Exit Sub
            End If

            If Length(advCliente.Text) = 0 And Length(advEmpresa.Text) > 0 Then
                AccionConvertirEmpresaACliente()
            End If

            If Not ComprobarMonedaProveedor() Then
                Exit Sub
            End If

            If Not ComprobarArticulosPresupuesto() Then
                Exit Sub
            End If

            Dim info As LanzarPedidoInfo = New LanzarPedidoInfo(CurrentRow)
            If Not info.DatosValidos Then
                Exit Sub
            End If

            Dim frm As New LanzarPedidoCompra(info)
            ' Any result other than OK ends the action. The dialog is disposed on both paths, and
            ' on the OK path only after its counter has been read.
            If frm.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                Exit Sub
            End If

            Dim ofertas(0) As DataOfertaComercial
            ' Purchase orders carry no customer order number or delivery date, so both are passed
            ' as Nothing. The single-element array holds just this offer.
            ofertas(0) = New DataOfertaComercial(CurrentRow("IDOfertaComercial"), Nothing, Nothing)
            Dim DataProc As New DataPrcCrearPedidoOfertaComercial(ofertas, frm.IDContador, False)
            frm.Dispose()
            Dim DataEng As New DataEngine
            Dim oLog As LogProcess = DataEng.RunProcess(GetType(PrcCrearPedidoCompraOfertaComercial), DataProc)
            CommonMembers.TratarLog(oLog, enumTipoDocumentoCreado.PedidoCompra, True, True, Nothing)

            GotoRecord(DataProviderActions.Requery, Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Same guards as the purchase action, but without the currency check. Before the order process
    ''' runs, every article referenced by the budget grid must exist, and each must have a route and
    ''' structure where defaults allow it.
    ''' </summary>
    Protected Overridable Sub AccionCrearPedidoVenta()
        If (Me.RecordsState = DataRowState.Unchanged) Then
            If Not mPropiedadesEstadoOferta.LanzarAccion Then
                ExpertisApp.GenerateMessage("El estado de la Oferta No permite lanzar esta acción", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            If CurrentRow Is Nothing Then
                Exit Sub
            End If

            If Length(advCliente.Text) = 0 And Length(advEmpresa.Text) > 0 Then
                AccionConvertirEmpresaACliente()
            End If

            If Not ComprobarArticulosPresupuesto() Then
                Exit Sub
            End If

            Dim info As LanzarPedidoInfo = New LanzarPedidoInfo(CurrentRow)
            If Not info.DatosValidos Then
                Exit Sub
            End If

            Dim frm As New LanzarPedidoVenta(info)
            If frm.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
                frm.Dispose()
                Exit Sub
            End If

            ' The default route and structure come from parameters and are used below only when
            ' they are non-empty.
            Dim dtArticulos As DataTable = CType(grxPresupuesto.DataSource, DataTable)
            Dim aIDArticulos() As Object = New Object() {}
            Dim oParam = New Parametro()
            Dim IDRuta As String = oParam.RutaDefecto
            Dim IDEstructura As String = oParam.EstrucDefecto

            Dim drCabecera As DataRow
            Dim drPresComponentes As DataRow

            For Each drCabecera In dtArticulos.Rows
                If (Length(drCabecera("IDArticulo")) > 0) Then
                    ' The array starts empty, so UBound is -1 and the first ReDim makes it one
                    ' slot long at index 0. Duplicates are collected here and filtered out below.
                    ReDim Preserve aIDArticulos(UBound(aIDArticulos) + 1)
                    aIDArticulos(UBound(aIDArticulos)) = drCabecera("idArticulo")
                End If
                If (Length(drCabecera("idPresupuesto")) <> 0) Then
                    Dim oPresupuestoCosteMaterial As PresupuestoCosteMaterial = New Negocio.PresupuestoCosteMaterial
                    ' For a budget line, the IDs of its material components are added too, so
                    ' components also get created when missing.
                    Dim dtPresComponentes As DataTable = oPresupuestoCosteMaterial.Filter(New NumberFilterItem("IdPresupuesto", drCabecera("idPresupuesto")), Nothing, Nothing)
                    For Each drPresComponentes In dtPresComponentes.Rows
                        If (Length(drPresComponentes("IDComponente")) > 0) Then
                            ReDim Preserve aIDArticulos(UBound(aIDArticulos) + 1)
                            aIDArticulos(UBound(aIDArticulos)) = drPresComponentes("IDComponente")
                        End If
                    Next
                End If

            Next

            ' Builds a work table holding only the IDs that are absent from the article master.
            ' For example, collected IDs {A, B, A} with only A in the master give a single row B.
            If aIDArticulos.Length > 0 Then
                Dim oArticulo As Articulo = New Articulo
                Dim dtQry As DataTable
                Dim dtArticulosWork As DataTable = oArticulo.AddNew
                dtQry = oArticulo.Filter(New InListFilterItem("IdArticulo", aIDArticulos, FilterType.String), Nothing, Nothing)
                If Not dtQry Is Nothing AndAlso dtQry.Rows.Count > 0 Then
                    dtQry.DefaultView.Sort = "IdArticulo"
                    For Each sIDArticulo As String In aIDArticulos
                        ' Find relies on the view being sorted by IdArticulo and returns a
                        ' negative index when the ID is absent. The Select check keeps a repeated
                        ' missing ID from being added twice.
                        Dim k As Integer = dtQry.DefaultView.Find(sIDArticulo)
                        ' Quotes are doubled so an ID containing an apostrophe stays valid inside
                        ' the Select expression.
                        If k < 0 AndAlso dtArticulosWork.Select("IdArticulo = '" & sIDArticulo.Replace("'", "''") & "'").Length = 0 Then
                            Dim dr As DataRow = dtArticulosWork.NewRow
                            dr!IdArticulo = sIDArticulo
                            dtArticulosWork.Rows.Add(dr)
                        End If
                    Next
                Else
                    ' When the master query returns nothing, every collected ID counts as missing
                    ' and is added once.
                    For Each sIDArticulo As String In aIDArticulos
                        If dtArticulosWork.Select("IdArticulo = '" & sIDArticulo.Replace("'", "''") & "'").Length = 0 Then
                            Dim dr As DataRow = dtArticulosWork.NewRow
                            dr!IdArticulo = sIDArticulo
                            dtArticulosWork.Rows.Add(dr)
                        End If
                    Next
                End If
                If dtArticulosWork.Rows.Count > 0 Then
                    Dim frmArt As New AltaArticulos
                    frmArt.Origen = dtArticulosWork
                    ' OK saves the articles entered in the dialog. Cancel disposes both dialogs
                    ' and ends the action, so no order is created.
                    If frmArt.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
                        oArticulo.Update(frmArt.Origen)
                        frmArt.Dispose()
                    Else
                        ExpertisApp.GenerateMessage("Proceso cancelado", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        frmArt.Dispose()
                        frm.Dispose()
                        Exit Sub
                    End If
                End If

                Dim oArticuloPresupuesto As Articulo = New Negocio.Articulo
                Dim dRowGrxPresupuesto As DataRow
                Dim dtDatosGrid As DataTable = CType(grxPresupuesto.DataSource, DataTable)
                For Each dRowGrxPresupuesto In dtDatosGrid.Rows
                    Dim oRuta As Negocio.Ruta = New Negocio.Ruta
                    Dim dtResultRutaEstructur As DataTable
                    ' Each grid row with an article gets a route built from the default route, but
                    ' only if it has none and the row has a budget ID. A structure follows the
                    ' same rule and also needs the default structure.
                    If Length(dRowGrxPresupuesto("IDArticulo")) > 0 Then
                        dtResultRutaEstructur = oRuta.Filter(New StringFilterItem("IdArticulo", dRowGrxPresupuesto("IdArticulo")), Nothing, Nothing)
                        If dtResultRutaEstructur Is Nothing OrElse dtResultRutaEstructur.Rows.Count <= 0 Then
                            If Len(IDRuta) > 0 AndAlso Length(dRowGrxPresupuesto("idpresupuesto")) > 0 Then

                                CrearRuta(dRowGrxPresupuesto("IdArticulo"), IDRuta, CType(dRowGrxPresupuesto("idpresupuesto"), Integer))
                            End If
                        End If

                        Dim oEstructura As Negocio.Estructura = New Negocio.Estructura
                        dtResultRutaEstructur = oEstructura.Filter(New StringFilterItem("IdArticulo", dRowGrxPresupuesto("IdArticulo")), Nothing, Nothing)

                        If dtResultRutaEstructur Is Nothing OrElse dtResultRutaEstructur.Rows.Count <= 0 Then
                            If Len(IDRuta) > 0 And Len(IDEstructura) > 0 AndAlso Length(dRowGrxPresupuesto("idpresupuesto")) > 0 Then
                                CrearEstructura(dRowGrxPresupuesto("IdArticulo"), IDEstructura, IDRuta, CType(dRowGrxPresupuesto("idpresupuesto"), Integer))
                            End If
                        End If
                    End If
                Next
            End If

            Dim ofertas(0) As DataOfertaComercial
            ' Unlike the purchase path, the sales order takes the customer order number and
            ' delivery date from the dialog. They are read before the dialog is disposed.
            ofertas(0) = New DataOfertaComercial(CurrentRow("IDOfertaComercial"), frm.PedidoCliente, frm.FechaEntrega)
            Dim DataProc As New DataPrcCrearPedidoOfertaComercial(ofertas, frm.IDContador, False)
            frm.Dispose()
            Dim DataEng As New DataEngine
            Dim oLog As LogProcess = DataEng.RunProcess(GetType(PrcCrearPedidoVentaOfertaComercial), DataProc)
            CommonMembers.TratarLog(oLog, enumTipoDocumentoCreado.PedidoVenta, True, True, Nothing)

            GotoRecord(DataProviderActions.Requery, Nothing, Nothing)

        End If
    End Sub

    ''' <summary>
    ''' Scans the article grid for lines whose supplier currency differs from the supplier master's,
    ''' comparing nulls as empty text. Each supplier is reported once. For example, mismatches on
    ''' P1, P2, P1 give "P1, P2" and a count of 2, which selects the plural message. Returns False
    ''' when any mismatch exists.
    ''' </summary>
    Private Function ComprobarMonedaProveedor() As Boolean
        Dim sAux As String = String.Empty
        Dim iCont As Integer = 0
        Dim htProv As New Hashtable

        Dim dr As DataRow
        For Each dr In CType(grxArticulo.DataSource, DataTable).Rows
            If (dr("IDMonedaProveedor") & String.Empty) <> (dr("MonedaProv") & String.Empty) Then
                ' The hashtable only tracks which suppliers are already listed, so the count
                ' equals the number of distinct suppliers.
                If Not htProv.ContainsKey(dr("IDProveedor")) Then
                    If Length(sAux) > 0 Then
                        sAux = sAux & ", "
                    End If
                    sAux = sAux + dr("IDProveedor")
                    htProv(dr("IDProveedor")) = dr("IDProveedor")
                    iCont = iCont + 1
                End If
            End If
        Next

        If Length(sAux) > 0 Then
            If iCont > 1 Then
                ExpertisApp.GenerateMessage("Los Proveedores | tienen una moneda diferente en el detalle de la Oferta y en el maestro Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Warning, sAux)
            Else
                ExpertisApp.GenerateMessage("El Proveedor | tiene una moneda diferente en el detalle de la Oferta y en el maestro Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Warning, sAux)
            End If
            Return False
        End If
        Return True
    End Function

    ''' <summary>
    ''' An empty or missing budget grid passes. Otherwise each row's article is looked up by primary
    ''' key. The first missing article prompts the user, and that answer is returned without
    ''' checking the remaining rows.
    ''' </summary>
    Private Function ComprobarArticulosPresupuesto() As Boolean
        Dim dtDatosGrid As DataTable = CType(grxPresupuesto.DataSource, DataTable)
        If Not dtDatosGrid Is Nothing AndAlso dtDatosGrid.Rows.Count > 0 Then

            Dim oArticuloPresupuesto As Articulo = New Negocio.Articulo
            Dim dRowGrxPresupuesto As DataRow
            For Each dRowGrxPresupuesto In dtDatosGrid.Select
                Dim dtResult As DataTable = oArticuloPresupuesto.SelOnPrimaryKey(dRowGrxPresupuesto("IDArticulo"))
                If dtResult Is Nothing OrElse dtResult.Rows.Count = 0 Then
                    Dim msg As String = "Existen presupuestos cuyos artículos no están creados. Si continua estos datos de presupuestos no se generarán.|¿Desea Continuar?"
                    If ExpertisApp.GenerateMessage(msg, MessageBoxButtons.YesNo, MessageBoxIcon.Question, ControlChars.CrLf) = System.Windows.Forms.DialogResult.Yes Then
                        Return True
                    Else
                        Return False
                    End If
                End If
            Next

            Return True
        End If
        Return True
    End Function

    ''' <summary>
    ''' Opens the commercial query form with the client ID passed through a parameter hashtable.
    ''' With no client, it only shows a notice.
    ''' </summary>
    Protected Overridable Sub AccionInformacionCliente()
        If Len(advCliente.Text) > 0 Then
            Dim oHT As New Hashtable
            oHT("IDCliente") = advCliente.Text
            ExpertisApp.OpenForm("CONSCOMER", Nothing, oHT, Nothing)
        Else
            ExpertisApp.GenerateMessage("La oferta no está asociada a ningún cliente.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

End Class
