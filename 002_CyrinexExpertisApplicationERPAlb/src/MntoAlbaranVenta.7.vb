' Backs a sales delivery note form: it opens the dialogs for new addresses, invoices, packing
' lists, analytic distribution and sales representatives, and it keeps the line grid and the
' header fields in step. Most methods read or write `GridLineaAlbaran.DataSource` as a
' `DataTable`, and several read `CurrentRow` or `CurrentData.Rows(0)`, so the header must be
' loaded before they run. `ComponenteEliminarLineas` uses `mArrLineasPadre` and then clears
' `MBlnEliminarLineasHijas`. `EjercicioPredeterminado` fills `mstrEjercicio`. `Option Compare
' Text` makes string `=`, `<>` and `Select Case` comparisons ignore case.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Application.ERP.CommonClasses


Partial Public Class MntoAlbaranVenta
    Inherits SimpleMnto

#Region "Variables Miembro"


#End Region

#Region "Definiciones"

    ''' <summary>
    ''' Fills the add-address dialog with the customer's id, name and CIF, and the dialog hands back
    ''' the new id through the ByRef `IDDireccion`. An invoicing address goes to
    ''' `AdvDirecFra.Value`, and every other type goes to the shipping-address text.
    ''' </summary>
    Private Sub NuevaDireccion(ByVal TipoDireccion As enumcdTipoDireccion)
        Dim InfoNuevaDireccion As New frmAddDireccion.AddDireccionInfo
        InfoNuevaDireccion.strIDCliente = Me.AdvIDCliente.Text
        InfoNuevaDireccion.strDescCliente = Me.ULblDescCliente.Text
        InfoNuevaDireccion.strCifCliente = Me.txtCIF.Text
        InfoNuevaDireccion.TipoDireccion = TipoDireccion
        Dim Fm As New frmAddDireccion()
        Dim IDDireccion As Integer, TipoIva As String = ""
        Fm.OpenAddDireccion(InfoNuevaDireccion, IDDireccion, TipoIva)
        ' Only a positive id is applied; with 0 the form is left as it was and is not marked
        ' modified.
        If IDDireccion > 0 Then
            If TipoDireccion = enumcdTipoDireccion.Facturación Then
                Me.AdvDirecFra.Value = IDDireccion
            Else
                Me.advIDDireccionEnvio.Text = IDDireccion
            End If
            ' Flags the record as modified so the new address is treated as a pending change to
            ' save.
            Me.RecordsState = RecordsState.Modified
        End If
    End Sub

    ''' <summary>
    ''' The search is stored in `AdvSearchDireccion` before `Open`, so the form holds a reference to
    ''' it while it is open.
    ''' </summary>
    Private Sub BusquedaDireccion()
        Dim Fc As New AdvancedSearch

        Fc.EntityName = "ClienteDireccion"
        Me.AdvSearchDireccion = Fc
        Fc.Open()
    End Sub

    ''' <summary>
    ''' A service note shows the service-provider controls and hides the deposit warehouse. Deposit,
    ''' consumption and rental-return notes do the reverse, and any other type hides both groups.
    ''' </summary>
    Private Sub ControlDependeTipoAlbaran(ByVal StrTipoAlbaran As String)
        Select Case StrTipoAlbaran
            Case MUdtTipoAlbaran.Servicio

                Me.AdvProveedorServicios.Visible = True
                Me.LblProveedorServicios.Visible = True
                Me.LblProveedorServicios.Visible = True

                Me.AdvAlmacenDeposito.Visible = False
                Me.LblAlmacenDeposito.Visible = False
                Me.LblAlmacenDeposito.Visible = False

            Case MUdtTipoAlbaran.Deposito, MUdtTipoAlbaran.Consumo, MUdtTipoAlbaran.RetornoAlquiler

                Me.AdvProveedorServicios.Visible = False
                Me.LblProveedorServicios.Visible = False
                Me.LblProveedorServicios.Visible = False

                Me.AdvAlmacenDeposito.Visible = True
                Me.LblAlmacenDeposito.Visible = True
                Me.LblAlmacenDeposito.Visible = True

            Case Else

                Me.AdvProveedorServicios.Visible = False
                Me.LblProveedorServicios.Visible = False
                Me.LblProveedorServicios.Visible = False

                Me.AdvAlmacenDeposito.Visible = False
                Me.LblAlmacenDeposito.Visible = False
                Me.LblAlmacenDeposito.Visible = False
        End Select
    End Sub

    ''' <summary>
    ''' Each entry in `mArrLineasPadre` selects the rows whose `IDLineaPadre` matches and calls
    ''' `Delete` on them. For example, {10, 12} runs "IDLineaPadre = 10" and then "IDLineaPadre =
    ''' 12". `CInt` needs numeric entries, and a table that is empty or `Nothing` is left untouched.
    ''' </summary>
    Private Sub ComponenteEliminarLineas()
        Dim dtm As DataTable = GridLineaAlbaran.DataSource
        For I As Integer = LBound(mArrLineasPadre) To UBound(mArrLineasPadre)
            If Not dtm Is Nothing AndAlso dtm.Rows.Count > 0 Then
                Dim rows() As DataRow = dtm.Select("IDLineaPadre = " & CInt(mArrLineasPadre(I)))
                For Each row As DataRow In rows
                    row.Delete()
                Next row
            End If
        Next
        ' The same table is bound again so the grid redraws without the deleted rows.
        GridLineaAlbaran.HoldFields()
        GridLineaAlbaran.DataSource = dtm
        ' Clearing the flag stops the same child lines from being deleted a second time.
        MBlnEliminarLineasHijas = False
    End Sub

    ''' <summary>
    ''' Opens the invoice form, filtered to one invoice, with the id passed as a `Double` to the
    ''' numeric filter.
    ''' </summary>
    Private Sub CargarMantenimientoFacturas(ByVal lngIDFactura As Long)
        ExpertisApp.OpenForm("MFACTV", New NumberFilterItem("IdFactura", FilterOperator.Equal, CType(lngIDFactura, Double)), Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Rebuilds the tree from scratch on each call. It lists the distinct invoices of the current
    ''' note's `IDAlbaran`, one node each, with the text "number - translated label: date" and the
    ''' invoice id in `Tag`, which suits `CargarMantenimientoFacturas`. With no rows the tree is
    ''' hidden.
    ''' </summary>
    Public Sub FacturasGeneradas()
        Me.TvFacturasGeneradas.Nodes.Clear()

        Dim strConsulta As String = "Distinct NFactura, IdFactura,FechaFactura"

        Dim fIDAlbaran As New Filter
        fIDAlbaran.Add(New NumberFilterItem("IDAlbaran", FilterOperator.Equal, Me.CurrentRow("IDAlbaran")))

        Dim dtsFactGen As DataTable
        dtsFactGen = New DataEngine().Filter("vFrmMntoAlbaranVentaFacturasGeneradas", fIDAlbaran, strConsulta, Nothing, False, False)

        If Not dtsFactGen Is Nothing AndAlso dtsFactGen.Rows.Count > 0 Then
            Me.TvFacturasGeneradas.Visible = True
            Dim dwrFactGen As DataRow
            For Each dwrFactGen In dtsFactGen.Select()
                Dim TvNode As New System.Windows.Forms.TreeNode
                TvNode.Text = dwrFactGen("NFactura") & " - " & ExpertisApp.Traslate("Fecha Factura") & ": " & dwrFactGen("FechaFactura")
                TvNode.Tag = dwrFactGen("IDFactura")
                Me.TvFacturasGeneradas.Nodes.Add(TvNode)
            Next
        Else
            Me.TvFacturasGeneradas.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The whole view is read with an empty filter only to test whether it has any rows. The search
    ''' is opened only then, and the field is reset to `Nothing` once `Open` returns.
    ''' </summary>
    Private Sub CargarSearchOfertaComercialDetalle()
        Dim Dtm As DataTable = New Cyrinex.Expertis.Engine.BE.DataEngine().Filter("vFrmOfertaComercialDetalle", New Filter, Nothing, Nothing, False, False)
        If Not Dtm Is Nothing AndAlso Dtm.Rows.Count > 0 Then
            Me.AdvOfertaComercial = New AdvancedSearch
            Me.AdvOfertaComercial.Open()
            Me.AdvOfertaComercial = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Shows the given text in a modal dialog the user cannot edit.
    ''' </summary>
    Public Sub CargarSeguimientoTarifa(ByVal strTexto As String)
        Dim frmSeg As New FormularioTexto
        frmSeg.Texto = strTexto
        frmSeg.SoloLectura = True
        frmSeg.ShowDialog()
    End Sub

#End Region

#Region "Funciones"

    ''' <summary>
    ''' Picks the shipping address for the current customer. When `Cliente.Grupo` names a
    ''' "Direccion" group, the group's shipping address is used instead of the customer's own. On
    ''' success it writes the first row's `IdDireccion` to `StrDireccion` and returns True; with no
    ''' address it returns False and leaves `StrDireccion` unchanged.
    ''' </summary>
    Private Function FDireccionEnvio(ByRef StrDireccion As String) As Boolean
        'Encontrar direccion del Cliente o Grupo de Cliente
        Dim DtTmp As DataTable
        Dim objDtoGrupoCliente As New Cliente.DataGrupoCliente
        objDtoGrupoCliente.IDCliente = AdvIDCliente.Text
        objDtoGrupoCliente.TipoGrupo = "Direccion"

        Dim StrGrupoCliente As String = ExpertisApp.ExecuteTask(Of Cliente.DataGrupoCliente, String)(AddressOf Cliente.Grupo, objDtoGrupoCliente)
        'si tiene grupo
        If Len(StrGrupoCliente) Then
            Dim dtoDireccion As New ClienteDireccion.DataDirecEnvio
            dtoDireccion.IDCliente = StrGrupoCliente
            dtoDireccion.TipoDireccion = enumcdTipoDireccion.Envio
            'obtengo la direccion del grupo
            DtTmp = ExpertisApp.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, dtoDireccion)
        Else
            'el cliente tiene la direccion de envio definida
            Dim objDto As New ClienteDireccion.DataDirecEnvio
            objDto.IDCliente = Me.AdvIDCliente.Text
            objDto.TipoDireccion = enumcdTipoDireccion.Envio
            'select de la unica direccion de entrega del cliente
            DtTmp = ExpertisApp.ExecuteTask(Of ClienteDireccion.DataDirecEnvio, DataTable)(AddressOf ClienteDireccion.ObtenerDireccionEnvio, objDto)
        End If

        If DtTmp Is Nothing OrElse DtTmp.Rows.Count = 0 Then Return False 'no hay direccion de entrega en el cliente ni en su grupo

        ' When several addresses come back, only the first is used.
        StrDireccion = DtTmp.Rows(0)("IdDireccion")
        Return True
    End Function

    ''' <summary>
    ''' The OR filter is turned into an ADO expression that matches lines managed by lot or needing
    ''' a serial number. The `Desglose` column is shown only if at least one line matches, and
    ''' `IDDireccionFra` is hidden in every case.
    ''' </summary>
    Private Sub VisibilidadColumnaDesglose()
        Dim dtm As DataTable = GridLineaAlbaran.DataSource
        Dim fDesglose As New Filter(FilterUnionOperator.Or)

        fDesglose.Add(New BooleanFilterItem("GestionStockPorLotes", FilterOperator.Equal, True))
        fDesglose.Add(New BooleanFilterItem("NSerieObligatorio", FilterOperator.Equal, True))

        Dim rows As DataRow() = dtm.Select(fDesglose.Compose(New AdoFilterComposer))
        GridLineaAlbaran.Columns("Desglose").Visible = (rows.Length <> 0)
        GridLineaAlbaran.Columns("IDDireccionFra").Visible = False
    End Sub

    ''' <summary>
    ''' Gives the row filter "EnCurso=1" for rental returns, and an empty string, meaning no
    ''' restriction, for any other type.
    ''' </summary>
    Private Function FiltroEstadoActivo() As String
        Select Case CInt(Me.AdvTipoAlbaran.Value)
            Case Me.MUdtTipoAlbaran.RetornoAlquiler
                Return "EnCurso=1"
            Case Else
                Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Maps the note type to a state code string: normal and service notes give "4", deposit and
    ''' rental return give "3", consumption gives "0", and every other type gives "5". The first
    ''' matching `Case` wins.
    ''' </summary>
    Private Function CambioDeEstadoActivo() As String
        Select Case CInt(Me.AdvTipoAlbaran.Value)
            Case Me.MUdtTipoAlbaran.Normal, Me.MUdtTipoAlbaran.Servicio
                Return "4"
            Case Me.MUdtTipoAlbaran.Deposito, Me.MUdtTipoAlbaran.RetornoAlquiler
                Return "3"
            Case CInt(Me.MUdtTipoAlbaran.Consumo)
                Return "0"
            Case Else
                Return "5"
        End Select
    End Function

    ''' <summary>
    ''' New grid lines take their job, work, job code and warehouse from the first existing row. A
    ''' deleted first row is skipped, because reading its fields would throw. With no data source
    ''' the defaults are cleared to `DBNull`, and an empty table leaves them as they were.
    ''' </summary>
    Private Sub ValoresPorDefecto()
        With Me.GridLineaAlbaran
            If Not .DataSource Is Nothing Then
                Dim dtm As DataTable = Me.GridLineaAlbaran.DataSource
                If dtm.Rows.Count > 0 AndAlso dtm.Rows(0).RowState <> DataRowState.Deleted Then
                    .Columns("IDTrabajo").DefaultValue = dtm.Rows(0)("IDTrabajo")
                    .Columns("IDObra").DefaultValue = dtm.Rows(0)("IDObra")
                    .Columns("Codtrabajo").DefaultValue = dtm.Rows(0)("CodTrabajo")
                    .Columns("IDAlmacen").DefaultValue = dtm.Rows(0)("IDAlmacen")
                End If
            Else
                .Columns("IDTrabajo").DefaultValue = DBNull.Value
                .Columns("IDObra").DefaultValue = DBNull.Value
                .Columns("Codtrabajo").DefaultValue = DBNull.Value
                .Columns("IDAlmacen").DefaultValue = DBNull.Value
            End If
        End With
    End Sub

    Private Sub EjercicioPredeterminado()
        If Length(Me.ClbFechaAlbaran.Value) > 0 Then
            ' The default fiscal year is worked out from the note date, and it is left empty when
            ' no date is entered.
            mstrEjercicio = ExpertisApp.ExecuteTask(Of Date, String)(AddressOf EjercicioContable.Predeterminado, CDate(Me.ClbFechaAlbaran.Value))
        Else
            mstrEjercicio = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Returning True means the check failed. The user is warned, and the caller should stop.
    ''' </summary>
    Protected Overridable Function Proveedor() As Boolean
        'Solicitar su proveedor de servicio
        If Len(Me.AdvProveedorServicios.Text) = 0 Then
            ExpertisApp.GenerateMessage("Falta indicar proveedor de servicios para el albarán de servicios.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Copies the packing quantities `QEtiEmbalaje` and `QEtiContenedor` from the grid into freshly
    ''' loaded saved lines, matched by `IDLineaAlbaran`, and then saves them. A note id of 0 or less
    ''' means nothing has been saved yet, so the method does nothing.
    ''' </summary>
    Private Sub ActualizarLineasDePacking(ByVal IntIDAlbaran As Integer)
        If IntIDAlbaran > 0 Then
            Dim DtTmp As DataTable = CType(Me.GridLineaAlbaran.DataSource, DataTable)

            'si hay lineas
            If Not DtTmp Is Nothing AndAlso DtTmp.Rows.Count > 0 Then
                Dim LineaAlbaranVenta As New Cyrinex.Expertis.Business.Negocio.AlbaranVentaLinea
                Dim DtLineas As DataTable = LineaAlbaranVenta.Filter(New NumberFilterItem("IDAlbaran", FilterOperator.Equal, IntIDAlbaran))

                If Not DtLineas Is Nothing AndAlso DtLineas.Rows.Count > 0 Then
                    Me.Cursor = Cursors.WaitCursor
                    ' `Select()` with no arguments returns the current rows only, so lines deleted
                    ' in the grid are not copied.
                    For Each DrwAux As DataRow In DtTmp.Select
                        Dim DrwLineas As DataRow() = DtLineas.Select("IDLineaAlbaran = " & DrwAux("IDLineaAlbaran"))
                        If DrwLineas.Length > 0 Then
                            ' A value is assigned only when it differs, which leaves matching rows
                            ' unchanged.
                            If DrwLineas(0)("QEtiEmbalaje") <> DrwAux("QEtiEmbalaje") Then
                                'información para parking list
                                DrwLineas(0)("QEtiEmbalaje") = DrwAux("QEtiEmbalaje")
                            End If
                            If DrwLineas(0)("QEtiContenedor") <> DrwAux("QEtiContenedor") Then
                                DrwLineas(0)("QEtiContenedor") = DrwAux("QEtiContenedor")
                            End If
                        End If
                    Next

                    'actualizo las lineas
                    LineaAlbaranVenta.Update(DtLineas)
                    ' Resets the cursor after the loop and the save. It is not in a `Finally`, so
                    ' an exception leaves the wait cursor showing.
                    Me.Cursor = Cursors.Default
                End If
            End If
        End If
    End Sub

#End Region

#Region "Acciones"

    ''' <summary>
    ''' Runs only when the note is saved and has a customer. Pending grid edits are pushed with
    ''' `Update`, or the grid is queried again when it is empty. `Row = -1` then moves off the
    ''' current row before the packing-list dialog opens on the note and customer ids.
    ''' </summary>
    Private Sub AccionPakingList()
        If Length(Me.CurrentRow("IDAlbaran")) > 0 AndAlso Length(Me.AdvIDCliente.Value) > 0 Then
            If Me.GridLineaAlbaran.RowCount > 0 Then
                'Forzar el update del grid
                Me.GridLineaAlbaran.Update()
            Else
                Me.GridLineaAlbaran.ReQuery()
            End If
            Me.GridLineaAlbaran.Row = -1
            Dim frmPack As New frmPackingList
            frmPack.IDAlbaran = Me.CurrentRow("IDAlbaran")
            frmPack.IDCliente = Me.AdvIDCliente.Value
            frmPack.ShowDialog()
        End If
    End Sub

    Private Sub Analitica()
        With Me.GridLineaAlbaran
            ' Appending `String.Empty` turns a null article into an empty string, so `Length` is 0
            ' and the dialog is skipped.
            If .Row <> -1 And Length(.GetValue("IDArticulo") & String.Empty) Then
                ' The dialog opens only when the line's account and the note's fiscal year pass
                ' the analytic-account check.
                If ComprobarAnaliticaCuentas(.GetValue("CContable"), Me.CurrentRow("IDEjercicio")) Then
                    Dim Fm As New Analitica
                    With Fm
                        .EntityName = "AlbaranVentaLinea"
                        .ViewName = "tbAlbaranVentaLinea"

                        ' The detail grid edits `AlbaranVentaAnalitica` rows linked to the line
                        ' through `IDLineaAlbaran` on both sides.
                        .jngAnalitica.EntityName = "AlbaranVentaAnalitica"
                        .jngAnalitica.PrimaryDataFields = "IDLineaAlbaran"
                        .jngAnalitica.SecondaryDataFields = "IDLineaAlbaran"
                        .jngAnalitica.ViewName = "VfrmMntoAlbaranVentaAnalitica"

                        If Me.GridLineaAlbaran.GetValue("estado") = enumavlEstadoFactura.Pendiente OrElse Me.GridLineaAlbaran.GetValue("estado") = enumavlEstadoFactura.Parcial Then
                            ' The line stays read-only when a serial number is mandatory but
                            ' neither `Lote` nor `Ubicacion` is set. For example, with True, empty
                            ' and empty the inner expression is True, so "= False" fails. Filling
                            ' either field makes the line editable, and a null flag counts as
                            ' False.
                            If (Nz(Me.GridLineaAlbaran.GetValue("NSerieObligatorio"), False) AndAlso Length(Me.GridLineaAlbaran.GetValue("Lote")) = 0 AndAlso Length(Me.GridLineaAlbaran.GetValue("Ubicacion")) = 0) = False Then
                                .SoloLectura = False
                            Else
                                .SoloLectura = True
                            End If
                        Else
                            .SoloLectura = True
                        End If
                        .IDMoneda = Me.CurrentData.Rows(0)("IDMoneda")
                        .Fecha = Me.CurrentData.Rows(0)("FechaAlbaran")
                        .FilterCriteria = New NumberFilterItem("IDLineaAlbaran", FilterOperator.Equal, Me.GridLineaAlbaran.GetValue("IDLineaAlbaran"))
                        .ShowDialog()
                        ' The modal dialog is disposed as soon as it closes, so it cannot be
                        ' reused.
                        .Dispose()
                    End With
                End If
            End If
        End With
    End Sub

    Private Sub Representantes()
        With Me.GridLineaAlbaran
            If .Row <> -1 AndAlso Length(.GetValue("IDArticulo") & String.Empty) Then
                'En todas las lineas menos en las que estan representadas por un caracteristica especial del
                'articulo (comisiones)
                Dim dtm As DataTable
                ' Reads the article's "Especial" flag, which marks articles whose commissions come
                ' from a special characteristic.
                dtm = New BE.DataEngine().RetrieveData("vNegCaractArticulo", "Especial", New StringFilterItem("IDArticulo", FilterOperator.Equal, .GetValue("IDArticulo")), Nothing, False)
                ' An article with no row in that view gets no dialog at all.
                If Not dtm Is Nothing AndAlso dtm.Rows.Count > 0 Then
                    ' Only articles not flagged "Especial" open the dialog.
                    If Not dtm.Rows(0)("Especial") Then
                        Dim Fm As New Representantes
                        With Fm
                            .EntityName = "AlbaranVentaLinea"
                            .NavigationFields = "IDLineaAlbaran"
                            .ViewName = "tbAlbaranVentaLinea"

                            .jngRepresentantes.EntityName = "AlbaranVentaRepresentante"
                            .jngRepresentantes.PrimaryDataFields = "IDLineaAlbaran"
                            .jngRepresentantes.SecondaryDataFields = "IDLineaALbaran"
                            .jngRepresentantes.ViewName = "VFrmMntoAlbaranVentaRepresentante"
                            .IDCliente = Me.CurrentData.Rows(0)("IDCliente")
                            ' Representatives can be edited only while the line's invoicing state
                            ' is pending or partial. Unlike analytics, there is no serial-number
                            ' rule here.
                            If Me.GridLineaAlbaran.GetValue("estado") = enumavlEstadoFactura.Pendiente OrElse Me.GridLineaAlbaran.GetValue("estado") = enumavlEstadoFactura.Parcial Then
                                .SoloLectura = False
                            Else
                                .SoloLectura = True
                            End If
                            .IDMoneda = Me.CurrentData.Rows(0)("IDMoneda")
                            .Fecha = Me.CurrentData.Rows(0)("FechaAlbaran")
                            .FilterCriteria = New NumberFilterItem("IDLineaAlbaran", FilterOperator.Equal, Me.GridLineaAlbaran.GetValue("IDLineaAlbaran"))
                            .ShowDialog()
                            .Dispose()
                        End With
                    End If
                End If
            End If
        End With
    End Sub


#End Region

End Class
