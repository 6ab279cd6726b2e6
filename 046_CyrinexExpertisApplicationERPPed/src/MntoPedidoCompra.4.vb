' Manages the order-line grid of the purchase-order maintenance form. It fills job and work codes
' after an advanced search, and opens the expenses, analytic and notes dialogs when certain cells
' are clicked in modification mode. It also decides, cell by cell, whether an edit may start and
' which editor and button the cell shows. The dialogs read the grid's current row plus the form's
' header row (CurrentRow/CurrentData). Option Compare Text makes the string comparisons here,
' including the Select Case on column keys, case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessHelper
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.DD
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.GDProgramas.GDPrograma
Imports Cyrinex.Expertis.Application.ERP.Disponibilidad
Imports Janus.Windows.GridEX
Partial Public Class MntoPedidoCompra
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Atributos Privados "

#End Region

    ''' <summary>
    ''' Runs after a row is chosen in one of the grid's advanced searches, and branches on the key
    ''' of the searched column.
    ''' </summary>
    Protected Overridable Sub jngLineaPedido_AdvSearchSelectionChanged(ByVal sender As Object, ByVal e As Cyrinex.Expertis.Engine.UI.GridAdvSearchSelectionChangedEventArgs) Handles jngLineaPedido.AdvSearchSelectionChanged
        Dim strCodTrabajo As String
        Dim StrNromObra As String

        Select Case e.Key
            Case "RefProveedor"
                If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then
                    ' Only the first selected row is used; its article ID is kept in
                    ' MIDArticuloRef.
                    MIDArticuloRef = e.Selected.Rows(0)("IDArticulo")

                End If
            Case "IDLineaMaterial"
                If Not e.Selected Is Nothing AndAlso e.Selected.Rows.Count > 0 Then

                    ' The search result carries only IDs, so each non-empty ID is resolved by
                    ' primary key to the code shown in the grid. The first row of the lookup is
                    ' read directly, so the ID must exist.
                    If Length(e.Selected.Rows(0)("IDTrabajo")) > 0 Then

                        Dim fTrabajo As New ObraTrabajo
                        strCodTrabajo = CType(fTrabajo.SelOnPrimaryKey(e.Selected.Rows(0)("IDTrabajo")).Rows(0)("CodTrabajo"), String)

                        jngLineaPedido.SetValue("CodTrabajo", strCodTrabajo)
                    End If
                    If Length(e.Selected.Rows(0)("IDObra")) > 0 Then
                        Dim fObra As New ObraCabecera
                        StrNromObra = CType(fObra.SelOnPrimaryKey(e.Selected.Rows(0)("IDObra")).Rows(0)("NObra"), String)
                        jngLineaPedido.SetValue("NObra", StrNromObra)
                    End If


                End If
        End Select

    End Sub

    Private Sub jngLineaPedido_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaPedido.Click
        ' Dialog buttons react only in modification mode. HitTest limits this to clicks on cells
        ' or rows, so header and empty-area clicks do nothing.
        If RecordsState = UI.RecordsState.Modification Then
            With Me.jngLineaPedido
                Select Case .HitTest()
                    Case GridArea.Cells, GridArea.Row
                        Dim columna As GridEXColumn
                        columna = .ColumnFromPoint()
                        If Not IsNothing(columna) Then
                            Select Case columna.Key
                                Case "BotonAnalitica"
                                    Analitica()
                                Case "BotonGastos"
                                    Gastos()
                                Case "Texto"
                                    FormularioObservaciones()
                            End Select
                        End If

                End Select
            End With
        End If

    End Sub

    Private Sub Gastos()

        With Me.jngLineaPedido
            ' Needs a current row with a stored IDLineaPedido, so a line not yet saved cannot open
            ' expenses. Null price or amount is passed as 0 through Nz, and the exchange rates go
            ' as the text of the two header fields.
            If (.Row <> -1) AndAlso (Length(.Value("IDLineaPedido")) > 0) Then
                Dim frmG As New frmGastos
                frmG.AbrirGastos(.Value("IDLineaPedido"), Me.CurrentRow("IDPedido"), .Value("IDArticulo") & String.Empty, .Value("DescArticulo") & String.Empty _
                    , Nz(.Value("Precio"), 0), Nz(.Value("Importe"), 0), Me.fwiCambioA.Text, Me.fwiCambioB.Text)
            End If
        End With
    End Sub

#Region " Analítica "

    Private Sub Analitica()
        With Me.jngLineaPedido
            ' Needs a current row, an article and an accounting account. The first And does not
            ' short-circuit, so the article value is read even when Row is -1.
            If Not (.Row = -1) And Length(.Value("IDArticulo")) > 0 AndAlso (Length(.Value("CContable")) > 0) Then
                ' The account is checked against the header's fiscal year. If it is not analytic,
                ' the message below replaces "|" with the account code.
                If CommonMembers.ComprobarAnaliticaCuentas(.GetValue("CContable"), Me.CurrentRow("IDEjercicio") & String.Empty) Then
                    Dim objAnalitica As New CommonClasses.Analitica
                    objAnalitica.EntityName = "PedidoCompraLinea"
                    objAnalitica.ViewName = "tbPedidoCompraLinea"
                    ' The analytic grid holds PedidoCompraAnalitica records linked to the line by
                    ' IDLineaPedido on both sides and filtered to the current line below.
                    objAnalitica.jngAnalitica.EntityName = "PedidoCompraAnalitica"
                    objAnalitica.jngAnalitica.PrimaryDataFields = "IDLineaPedido"
                    objAnalitica.jngAnalitica.SecondaryDataFields = "IDLineaPedido"
                    objAnalitica.jngAnalitica.ViewName = "VfrmMntoPedidoCompraAnalitica"
                    ' Only lines in the price-update or order states can be edited; every other
                    ' state opens the dialog read-only.
                    If .Value("estado") = enumpclEstado.pclActualizacionPrecio Or .Value("estado") = enumpclEstado.pclPedido Then
                        objAnalitica.SoloLectura = False
                    Else
                        objAnalitica.SoloLectura = True
                    End If
                    ' Currency and date come from the first header row and are passed to the
                    ' analytic dialog.
                    objAnalitica.IDMoneda = Me.CurrentData.Rows(0)("IDMoneda")
                    objAnalitica.Fecha = Me.CurrentData.Rows(0)("FechaPedido")
                    objAnalitica.FilterCriteria = New NumberFilterItem("IDLineaPedido", FilterOperator.Equal, .Value("IDLineaPedido"))
                    objAnalitica.ShowDialog()
                    objAnalitica.Dispose()
                Else
                    ExpertisApp.GenerateMessage("La Cuenta | no es analítica.", MessageBoxButtons.OK, MessageBoxIcon.Information, .GetValue("CContable"))
                End If
            End If
        End With
    End Sub

#End Region

    ''' <summary>
    ''' Edits the line's free text in a modal dialog, with the same two-state rule for write access
    ''' as the analytic dialog.
    ''' </summary>
    Private Sub FormularioObservaciones()
        Dim Texto As String
        Dim frmObservaciones As New FormularioTexto
        frmObservaciones.Texto = Me.jngLineaPedido.Value("Texto") & String.Empty
        If Me.jngLineaPedido.Value("estado") = enumpclEstado.pclActualizacionPrecio Or Me.jngLineaPedido.Value("estado") = enumpclEstado.pclPedido Then
            frmObservaciones.SoloLectura = False
        Else
            frmObservaciones.SoloLectura = True
        End If
        frmObservaciones.ShowDialog()
        Texto = frmObservaciones.Texto
        frmObservaciones.Dispose()
        ' The ordinal comparison is case-sensitive despite Option Compare Text, so a case-only
        ' change still counts. The cell is written only when the text actually differs; null and
        ' empty both count as empty.
        If Not String.Equals(Me.jngLineaPedido.Value("Texto") & String.Empty, Texto & String.Empty, System.StringComparison.Ordinal) Then
            Me.jngLineaPedido.SetValue("Texto", Texto)
        End If
    End Sub


    ''' <summary>
    ''' Runs before any cell enters edit mode. Setting e.Cancel blocks the edit, and
    ''' EditType/ButtonStyle change how the column looks for this and later edits.
    ''' </summary>
    Private Sub jngLineaPedido_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngLineaPedido.EditingCell

        With Me.jngLineaPedido

            ' A closed line blocks editing of every cell, and its status column shows no button.
            If .Value("Estado") = enumpclEstado.pclCerrado Then
                e.Cancel = True
                .Columns("Estado").ButtonStyle = ButtonStyle.NoButton
            Else
                .Columns("Estado").EditType = EditType.Combo
            End If

            If Not e.Cancel Then

                ' Document-type lines are read-only in every column, and their search buttons are
                ' hidden.
                If ((.Row <> -1) _
                        AndAlso .Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.TipoLineaDocumento) Then

                    e.Cancel = True
                    Dim columnSearch As AdvSearchColumn
                    columnSearch = .AdvSearchColumns(e.Column.Key)
                    If Not columnSearch Is Nothing Then e.Column.ButtonStyle = ButtonStyle.NoButton

                    Select Case e.Column.Key
                        Case "IDAlmacen"
                            ' Only the warehouse cell shows a search button, and only when the
                            ' line has no route order.
                            If Length(.Value("IDOrdenRuta")) = 0 Then
                                e.Column.EditType = EditType.TextBox
                                e.Column.ButtonStyle = ButtonStyle.Ellipsis
                            End If
                    End Select
                Else
                    Dim columnSearch As AdvSearchColumn

                    ' For other line types, any column with an advanced search first gets an
                    ' ellipsis, which the cases below may override.
                    columnSearch = .AdvSearchColumns(e.Column.Key)
                    If Not columnSearch Is Nothing Then e.Column.ButtonStyle = ButtonStyle.Ellipsis


                    Select Case e.Column.Key
                        Case "DescArticulo"
                            e.Column.EditType = EditType.TextBox
                        ' These columns keep their default editor and stay editable.
                        Case "BotonAnalitica", "QServida", "Importe"

                        ' These columns are always locked because their values are set by code.
                        Case "IDUdInterna", "TipoLineaCompra", "IDOrdenRuta", "Secuencia", "IDOrden"
                            e.Cancel = True
                        Case "IDArticulo", "RefProveedor", "NObra", "NROT", "IDSolicitud", "IDTipoIva" _
                                         , "IDContrato", "IDOferta", "Nserie", "IDActivoAImputar", "CodTrabajo"
                            e.Column.EditType = EditType.TextBox
                            e.Column.ButtonStyle = ButtonStyle.Ellipsis
                        Case "IDAlmacen", "IDUdMedida", "IDCentroGestion"
                            e.Column.ButtonStyle = ButtonStyle.Ellipsis
                            e.Column.EditType = EditType.TextBox
                            ' Row -1 is the new-row position. There, a concept line cannot pick a
                            ' warehouse, unit or management centre. Existing rows keep these
                            ' fields editable.
                            If .Row = -1 Then
                                If .Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.TipoLineaConcepto Then
                                    e.Column.ButtonStyle = ButtonStyle.NoButton
                                    e.Cancel = True
                                End If
                            End If
                        ' A manufacturing order can only be linked to concept lines; for example,
                        ' a line of any other type has NOrden locked with no button.
                        Case "NOrden"
                            If .Value("TipoLineaCompra") = enumaclTipoLineaAlbaran.TipoLineaConcepto Then
                                e.Column.ButtonStyle = ButtonStyle.Ellipsis
                            Else
                                e.Column.ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                            End If
                        Case "FechaEntrega"
                            .Columns(e.Column.Index).EditType = EditType.CalendarDropDown
                        Case "Precio", "IdOferta"
                            ' A line that comes from an offer keeps the offer's price, so Precio
                            ' is locked whenever IdOferta has a value.
                            If Length(.Value("IdOferta")) > 0 Then
                                e.Cancel = True
                            Else
                                e.Column.EditType = EditType.TextBox
                            End If
                        Case "QPedida", "QInterna"
                            .Columns(e.Column.Index).EditType = EditType.TextBox
                        Case "Factor"
                            e.Cancel = True
                        Case "CContable"
                            ' The account stays editable unless the line is lost or closed.
                            If .Value("Estado") <> enumpclEstado.pclPerdida And .Value("Estado") <> enumpclEstado.pclCerrado Then
                                .Columns(e.Column.Index).EditType = EditType.TextBox
                                .Columns(e.Column.Index).ButtonStyle = ButtonStyle.Ellipsis
                            Else
                                e.Cancel = True
                            End If
                        Case "SeguimientoTarifa"
                            ' Shows the dropdown button but never lets the cell itself be edited.
                            e.Column.ButtonStyle = ButtonStyle.DropDown
                            e.Cancel = True
                        Case "IDUDInterna", "IDUDInterna2"
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Cancel = True
                        Case "IDLineaMaterial"
                            ' Sets the search entity for the material-line column before the edit
                            ' begins.
                            Me.AsignarEntidadSearchLineaConcepto()


                    End Select

                End If

            Else
                ' When the edit was cancelled above, search buttons are hidden on these columns so
                ' a locked cell shows no way to open a search.
                Select Case e.Column.Key
                    Case "IDArticulo", "RefProveedor", "NObra", "IDSolicitud", "IDTipoIva", "IDContrato", "IDOferta", "Nserie" _
                                     , "IDActivoAImputar", "CodTrabajo", "CContable", "NROT", "IDUDMedida", "IDOrden", "IDCentroGestion" _
                                     , "IDAlmacen", "IDLineaMaterial"
                        e.Column.ButtonStyle = ButtonStyle.NoButton
                End Select
            End If


            ' This runs last and overrides every case above: on an existing row the article and
            ' supplier reference cannot change. Only the new row (Row = -1) can set them. For
            ' example, clicking IDArticulo on a saved line cancels the edit and shows no button.
            If (e.Column.Key = "IDArticulo" OrElse e.Column.Key = "RefProveedor") AndAlso .Row <> -1 Then
                e.Column.ButtonStyle = ButtonStyle.NoButton
                e.Cancel = True
            End If

        End With

    End Sub

End Class
