' Maintains a purchase offer: the header edited on the form and one grid line per supplier, with
' toolbar actions to close, duplicate, e-mail, turn into a purchase order, or jump to the related
' request or order. Saving runs through RecordUpdating, which allows at most one awarded supplier
' line, then RecordUpdated, which reports a change of state against the value stored before the
' save. Before the grid's entity is called, BusinessCalling fills the context with header values.
' LoadDefaultValues copies other header values into new grid lines. Text comparison mode makes
' entity-name and column-key checks ignore case.
Option Compare Text
Imports Cyrinex.Expertis
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataInfoAttributes
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Compra
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Application.ERP.CommonClasses.CommonMembers


Partial Public Class MntoOfertaCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region "Eventos"

    ''' <summary>
    ''' When the form is reactivated with its records in Modified state, a requery reloads them so
    ''' the form shows the stored data.
    ''' </summary>
    Private Sub MntoOfertaCompra_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        With Me
            If .RecordsState = Engine.UI.RecordsState.Modified Then
                .Requery.InvokeOnClick()
            End If
        End With
    End Sub

    ''' <summary>
    ''' The DesignMode guard keeps enum loading and action registration from running inside the
    ''' designer.
    ''' </summary>
    Private Sub MntoOfertaCompra_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Not Me.DesignMode Then
            LoadEnums()

            LoadToolbarActions()

            LoadGridActions()
        End If
    End Sub

    ''' <summary>
    ''' Binds the state and origin combos to their enum views; cbxEstado's value is later compared
    ''' with enumOfertaCabecera members in GenerarPedidoCompra and RecordUpdated.
    ''' </summary>
    Private Sub LoadEnums()
        'Estado
        Me.cbxEstado.DataSource = EnumData.EnumView("enumOfertaCabecera")
        'Origen
        Me.cbxOrigen.DataSource = EnumData.EnumView("enumofOrigen")
    End Sub

    Private Sub LoadGridActions()
        Me.GridOfertas.Actions.Add("Abrir Proveedor", AddressOf AbrirProveedor, ExpertisApp.GetIcon("xProveedores.ico"))
    End Sub

    Private Sub AbrirProveedor()
        With Me.GridOfertas
            ' Opens the supplier form only when the selected grid line has a supplier, so an empty
            ' value never becomes a filter.
            If Length(.Value("IDProveedor")) > 0 Then
                ExpertisApp.OpenForm("MPROV", New StringFilterItem("IDProveedor", .Value("IDProveedor")))
            End If
        End With
    End Sub

    Private Sub LoadToolbarActions()
        ' Toolbar entries appear in the order added, and the two separators split them into three
        ' groups: offer processing, e-mail, and navigation to related documents.
        Me.FormActions.Add("Generar Pedido de Compra", AddressOf GenerarPedidoCompra, ExpertisApp.GetIcon("xPedidoCompra.ico"))
        Me.FormActions.Add("Duplicar la Oferta", AddressOf DuplicarOferta, ExpertisApp.GetIcon("copy.ico"))
        Me.FormActions.Add("Cerrar Oferta", AddressOf CerrarOferta, ExpertisApp.GetIcon("Lock.ico"))
        MyBase.AddSeparator()
        Me.FormActions.Add("Enviar la Oferta por e-Mail", AddressOf EnviarMailOferta, ExpertisApp.GetIcon("mail_forward.ico"))
        MyBase.AddSeparator()
        Me.FormActions.Add("Ver Solicitud de Compra relacionada", AddressOf AccionVerSolicitud, ExpertisApp.GetIcon("xSolicitudes.ico"))
        Me.FormActions.Add("Ver Pedido de Compra relacionado", AddressOf AccionVerPedido, ExpertisApp.GetIcon("xComprasObra.ico"))
    End Sub

    'Cerramos la Oferta cambiando su estado
    Public Sub CerrarOferta()
        ' Closing sets the state combo and then clicks Ok, so the save goes through
        ' RecordUpdating; if that check cancels, the offer stays open, and if it succeeds
        ' RecordUpdated reports the closed state.
        If ExpertisApp.GenerateMessage("Se cerrará la Oferta nº. " & CurrentRow("IDOferta") & ". ¿Desea continuar.?", MessageBoxButtons.YesNo, MessageBoxIcon.Information) = Windows.Forms.DialogResult.Yes Then
            Me.Cursor = Cursors.WaitCursor
            Me.cbxEstado.Value = enumOfertaCabecera.enumofCerrada
            Me.Cursor = Cursors.Default
            Me.Ok.InvokeOnClick()
        End If
    End Sub

    'Enviamos un mail de la Oferta al Proveedor
    Private Sub EnviarMailOferta()
        ' The wait cursor is reset on both paths, including when no lines are found.
        Me.Cursor = Cursors.WaitCursor
        'Obtenemos el dataSet a enviar y comprobamos que tenga datos
        Dim Ofertas As DataTable = New OfertaLinea().Filter(New FilterItem("IDOferta", FilterOperator.Equal, txtIDOferta.Text))
        ' Mail is sent only when the offer has lines; the requery afterwards reloads the record so
        ' the form reflects whatever the send changed.
        If Not Ofertas Is Nothing AndAlso Ofertas.Rows.Count > 0 Then
            OfertaCompraGeneral.EnviarMail(Ofertas)
            Me.Requery.InvokeOnClick()
        Else
            ExpertisApp.GenerateMessage("No existen datos suficientes. No se podrá ejecutar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
        Me.Cursor = Cursors.Default
    End Sub

    ' Metodos para Duplicar Ofertas.
    Public Sub DuplicarOferta()
        ' The offer number is passed as an extra argument next to the message text; nothing is
        ' duplicated unless the user answers Yes.
        If ExpertisApp.GenerateMessage("Se duplicará la Oferta nº. |. ¿Desea continuar?", MessageBoxButtons.YesNo, MessageBoxIcon.Information, Me.CurrentRow("IDOferta")) = DialogResult.Yes Then ' Preguntamos al usario si quiere continuar
            Me.Cursor = Cursors.WaitCursor
            ' Creamos Oferta, y almacenamos el registro generado en la variable DtDatos
            Dim DtDatos As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf OfertaCabecera.DuplicarOferta, Me.CurrentRow("IDOferta"))

            ' The new offer's number is read from the first row of the table returned by the
            ' duplication task, and the user may then move the form to it.
            If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then
                ' Mostramos mensaje de la nueva Oferta y preguntamos al usuario si quiere ir a ella.
                If ExpertisApp.GenerateMessage("Se ha generado la Oferta nº |. ¿Desea abrirla?", MessageBoxButtons.YesNo, MessageBoxIcon.Question, DtDatos.Rows(0)("IDOferta")) = Windows.Forms.DialogResult.Yes Then
                    Me.GotoRecord(Cyrinex.Expertis.Engine.DataProviderActions.GoTo, New StringFilterItem("IDOferta", DtDatos.Rows(0)("IDOferta")), Me.CurrentData)
                End If
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' An order is generated only when the offer is Adjudicada and has no IdPedido yet; otherwise
    ''' the else branch explains which condition failed.
    ''' </summary>
    Private Sub GenerarPedidoCompra()
        ' Obtenemos las lineas de la oferta actual que estén adjudicadas
        If cbxEstado.Value = enumOfertaCabecera.enumofAdjudicada And Length(CurrentRow("IdPedido")) = 0 Then
            ' Only awarded lines are fetched; each one yields its line id and purchase quantity
            ' for the order process.
            Dim LineasAdjudicadas As DataTable = ExpertisApp.ExecuteTask(Of String, DataTable)(AddressOf OfertaCabecera.GetLineaOfertaAdjudicada, Me.txtIDOferta.Text)

            If Not LineasAdjudicadas Is Nothing AndAlso LineasAdjudicadas.Rows.Count > 0 Then
                Me.Cursor = Cursors.WaitCursor

                ' Paso de las lineas de pedido
                Dim Lineas As DataOfertaCompra() = New DataOfertaCompra() {}
                Dim Linea As DataOfertaCompra
                For Each Dr As DataRow In LineasAdjudicadas.Rows
                    Linea = New DataOfertaCompra(Dr("IDLineaOferta"), Dr("QCompra"))
                    ' The array grows by one slot per row and the new line goes in the last slot;
                    ' with three awarded rows the length goes 0→1→2→3, filling indexes 0, 1 and 2.
                    ReDim Preserve Lineas(Lineas.Length)
                    Lineas(Lineas.Length - 1) = Linea
                Next
                ' Creamos los datos para el proceso.
                Dim DataPrc As New DataPrcCrearPedidoCompraOfertaCompra(Lineas)
                ' Lanzamos el proceso.
                Dim Log As LogProcess = New DataEngine().RunProcess(GetType(PrcCrearPedidoCompraOfertaCompra), DataPrc)
                ' The cursor is restored before TratarLog so any dialog it raises shows the normal
                ' cursor; the requery then reloads the record, so CurrentRow reflects what the
                ' process stored.
                Me.Cursor = Cursors.Default
                TratarLog(Log)

                Me.Requery.InvokeOnClick()
            Else
                Me.Cursor = Cursors.Default
                ExpertisApp.GenerateMessage("No hay datos para realizar el proceso.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End If
        Else
            ' If both conditions fail, the existing-order message wins; the state message shows
            ' only when IdPedido is empty.
            If Length(CurrentRow("IdPedido")) <> 0 Then
                ExpertisApp.GenerateMessage("Ya se ha creado anteriormente un pedido contra esta oferta. Se cancelará la acción", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ElseIf cbxEstado.Value <> enumOfertaCabecera.enumofAdjudicada Then
                ExpertisApp.GenerateMessage("La oferta debe estar en estado adjudicada para lanzar el pedido", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End If
    End Sub

    ' Ver la solicitud relacionada con la linea de oferta actual.
    Public Sub AccionVerSolicitud()

        ' Si la linea de oferta está relacionada con una solicitud...
        If Length(CurrentRow("IDLineaSolicitud")) > 0 Then
            ' Obtenemos la solicitud de la linea de oferta 
            Dim DtDatos As DataTable = New SolicitudCompraLinea().Filter(New FilterItem("IDLineaSolicitud", FilterOperator.Equal, CurrentRow("IDLineaSolicitud")))
            ' Si encontramos una solicitud, la mostramos.
            If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then
                ' A request line id is mapped to its request header through SolicitudCompraLinea,
                ' and the form opens filtered by that IDSolicitud; an empty link and a missing
                ' line give the same message.
                ExpertisApp.OpenForm("MntoSolici", New FilterItem("IDSolicitud", FilterOperator.Equal, DtDatos.Rows(0)("IDSolicitud")))
            Else
                ' Mostramos mensaje de que no hay solicitud relacionada con esta oferta.
                ExpertisApp.GenerateMessage("La oferta actual no tiene solicitud relacionada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        Else
            ' Mostramos mensaje de que no hay solicitud relacionada con esta oferta.
            ExpertisApp.GenerateMessage("La oferta actual no tiene solicitud relacionada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ' Ver pedido relacionado con la linea de oferta actual.
    Public Sub AccionVerPedido()
        ' Obtenemos el pedido de la linea de oferta 
        Dim DtDatos As DataTable = New PedidoCompraLinea().Filter(New FilterItem("IDOferta", FilterOperator.Equal, CurrentRow("IDOferta")))
        ' Si encontramos un pedido, lo mostramos.
        If Not DtDatos Is Nothing AndAlso DtDatos.Rows.Count > 0 Then
            ' Order lines are searched by the offer id; if several match, only the first row's
            ' IDPedido is opened.
            ExpertisApp.OpenForm("MPEDC", New FilterItem("IDPedido", FilterOperator.Equal, DtDatos.Rows(0)("IDPedido")))
        Else
            ' Mostramos mensaje de que no hay pedido relacionado con esta oferta.
            ExpertisApp.GenerateMessage("La oferta actual no tiene pedido relacionado.", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    ''' <summary>
    ''' The context is cleared on every call, so values from an earlier call never reach a later
    ''' one; the header's own entity gets an empty context.
    ''' </summary>
    Private Sub MntoOfertaCompra_BusinessCalling(ByVal sender As Object, ByVal e As Engine.UI.BusinessCallingEventArgs) Handles Me.BusinessCalling
        With e.Data.Context
            .Clear()
            If e.EntityName = Me.EntityName Then
                Return
            ElseIf e.EntityName = GridOfertas.EntityName Then
                ' For the grid entity, the context carries the header's article, offered quantity,
                ' units, state and delivery date for use on the lines.
                .Item("IDArticulo") = CurrentRow("IDArticulo")
                .Item("QOferta") = txtQOferta.Value
                '## CAMBIO EN LAS CONDICIONES ECONOMICAS
                If blnConfirmadoChanged AndAlso GridOfertas.Value("confirmado") = False Then
                    If ExpertisApp.GenerateMessage("¿Desea confirmar las condiciones económicas indicadas en la cabecera de la oferta?. Si responde NO, se mantendrán las del proveedor.", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        .Item("IDFormaPago") = AdvIDFormaPago.Text
                        .Item("IDCondicionPago") = AdvIDCondicionPago.Text
                        .Item("IDDiaPago") = AdvIDDiaPago.Text
                        .Item("IDFormaEnvio") = AdvIDFormaEnvio.Text
                        .Item("IDCondicionEnvio") = AdvIDCondicionEnvio.Text
                    End If
                End If
                .Item("IDUDInterna") = ulbIDUdInterna.Text
                .Item("IDUDCompra") = AdvIDUdCompra.Text
                .Item("Estado") = CurrentRow("Estado")
                .Item("FechaEntrega") = CurrentRow("FechaEntrega")
            End If
        End With
    End Sub

    Private Sub MntoOfertaCompra_Navigated(ByVal sender As Object, ByVal e As Engine.UI.NavigatedEventArgs) Handles Me.Navigated
        ' Runs TratarEstadoOferta on every navigation. Only a new record turns on adding grid
        ' lines. Grid defaults are then reloaded from the header just reached.
        TratarEstadoOferta()
        If e.Action = Cyrinex.Expertis.Engine.DataProviderActions.AddNew Then
            Me.GridOfertas.AllowAddNew = Janus.Windows.GridEX.InheritableBoolean.True
        End If
        LoadDefaultValues()
    End Sub

    Private Sub MntoOfertaCompra_RecordUpdating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.RecordUpdating
        ' Works on a copy of the grid's lines, so applying the row filter leaves the grid's data
        ' alone.
        Dim Lineas As DataTable = Me.GridOfertas.DataSource
        If Not Lineas Is Nothing AndAlso Lineas.Rows.Count > 0 Then
            Dim Ofertas As New DataView(Lineas.Copy)
            Ofertas.RowFilter = "Adjudicado<>0"
            ' Two or more lines with Adjudicado set cancel the save. A single awarded line must
            ' have a non-zero QCompra, with null counted as 0 by Nz, and an IDUDCompra.
            If Ofertas.Count > 1 Then
                ExpertisApp.GenerateMessage("La Oferta sólo se puede adjudicar a un Proveedor.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                e.Cancel = True
            ElseIf Ofertas.Count = 1 Then
                If Not (Nz(Ofertas(0)("QCompra"), 0) <> 0 AndAlso Length(Ofertas(0)("IDUDCompra")) <> 0) Then
                    ExpertisApp.GenerateMessage("Debe indicar una Unidad y Cantidad de compra para el proveedor adjudicado.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    e.Cancel = True
                End If
            End If
        End If
        ' The state is recorded only for saves that go ahead, so RecordUpdated compares against
        ' the value from just before this save.
        If Not e.Cancel Then intEstadoAntesActualizar = Me.cbxEstado.Value
    End Sub

    Private Sub MntoOfertaCompra_RecordUpdated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.RecordUpdated
        ' TratarEstadoOferta runs first, and the state is then compared with the stored value. For
        ' example, after CerrarOferta changes Adjudicada to Cerrada, the "cerrada" message
        ' appears. An unchanged state, or one not listed below, shows nothing.
        TratarEstadoOferta()
        If intEstadoAntesActualizar <> Me.cbxEstado.Value Then
            Select Case CInt(Me.cbxEstado.Value)
                Case enumOfertaCabecera.enumOfertaEnCurso
                    ExpertisApp.GenerateMessage("La oferta esta en curso", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case enumOfertaCabecera.enumofCompletadas
                    ExpertisApp.GenerateMessage("La oferta esta completada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case enumOfertaCabecera.enumofAdjudicada
                    ExpertisApp.GenerateMessage("La oferta esta adjudicada", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Case enumOfertaCabecera.enumofCerrada
                    ExpertisApp.GenerateMessage("La oferta esta cerrada", MessageBoxButtons.OK, MessageBoxIcon.Information)
            End Select
        End If
    End Sub

#End Region

#Region "Grid de Ofertas"

    Private Sub GridOfertas_AdvSearchSetPredefinedFilter(ByVal sender As Object, ByVal e As Engine.UI.GridAdvSearchFilterEventArgs) Handles GridOfertas.AdvSearchSetPredefinedFilter
        With Me.GridOfertas
            ' For the IDRefProv lookup, the search is narrowed by the header article and the
            ' current line's supplier; each filter is added only when its value is non-empty, so
            ' with neither the search is unrestricted.
            Select Case e.Key
                Case "IDRefProv"
                    If Length(AdvIDArticulo.Text) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDArticulo", AdvIDArticulo.Text))
                    End If
                    If Length(.Value("IDProveedor")) > 0 Then
                        e.Filter.Add(New StringFilterItem("IDProveedor", .Value("IDProveedor")))
                    End If
            End Select
        End With
    End Sub

    Private Sub GridOfertas_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridOfertas.EditingCell
        With Me.GridOfertas
            Select Case e.Column.Key
                Case "IDProveedor", "IDEmpresa"
                    ' Supplier and company can be edited, and the drop-down button is shown, only
                    ' when the grid row index is -1; on any other row the edit is cancelled and
                    ' the button removed.
                    If .Row <> -1 Then
                        e.Cancel = True
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                    Else
                        .Columns(e.Column.Key).ButtonStyle = Janus.Windows.GridEX.ButtonStyle.DropDown
                    End If

                Case "Enviado"
                    ' The three flags form a chain: Enviado, then Confirmado, then Adjudicado.
                    ' Here e.Value is the cell's value before the edit, so True means the user is
                    ' clearing Enviado, which is refused while the line is confirmed or awarded.
                    If CBool(e.Value) Then
                        If .Value("Confirmado") Or .Value("Adjudicado") Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Esta oferta está adjudicada. Debe desmarcar primero el proveedor al que está adjudicada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                Case "Confirmado"
                    ' Setting Confirmado needs Enviado already set; clearing it is refused while
                    ' the line is awarded.
                    If Not e.Value Then
                        If Not .Value("Enviado") Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Debe marcar antes la línea como enviada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    Else
                        If CBool(.Value("Adjudicado")) Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Debe desmarcar antes la adjudicación de la línea.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

                Case "Adjudicado"
                    ' Setting Adjudicado needs both Enviado and Confirmado; clearing it is never
                    ' blocked here.
                    If Not e.Value Then
                        If Not .Value("Enviado") Or Not .Value("Confirmado") Then
                            e.Cancel = True
                            ExpertisApp.GenerateMessage("Debe marcar antes la línea como enviada y confirmada.", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        End If
                    End If

            End Select
        End With
    End Sub

    Private Sub GridOfertas_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridOfertas.GotFocus
        ' Runs on every focus so new lines pick up header values changed since the last
        ' navigation.
        LoadDefaultValues()
    End Sub

    Private Sub LoadDefaultValues()
        With Me.GridOfertas
            ' New grid lines start at price 0, with the header's units, and with QOfertaInterna as
            ' their purchase quantity. The delivery-date default is replaced only when the header
            ' has a date, so an empty header date keeps the previous default.
            .Columns("PrecioOfertado").DefaultValue = 0
            If Length(cbxFechaEntrega.Value) > 0 Then
                .Columns("FechaEntr").DefaultValue = cbxFechaEntrega.Value
            End If
            .Columns("IDUDCompra").DefaultValue = CurrentRow("IDUDCompra")
            .Columns("QCompra").DefaultValue = CurrentRow("QOfertaInterna")
            .Refresh()
        End With
    End Sub

#End Region

End Class
