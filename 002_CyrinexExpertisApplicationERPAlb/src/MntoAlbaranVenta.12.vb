' Decides, each time a cell of GridLineaAlbaran is about to be edited, whether the edit may go
' ahead and which editor or button the column shows. The decision rests on the header's estado, on
' the line's invoicing, stock, posting, lot and kit state, and on the
' mblnGestionInventarioPermanente flag. ModificarKit backs the quantity rules for grouping lines
' by looking for child rows with lots in the grid's DataTable. A button click or F4 on NumOferta
' or SeguimientoTarifa opens the matching lookup, FormattingRow styles child and posted lines and
' sets a Desglose image, and a selection change reruns ValoresPorDefecto when
' MBlnGestionAlquileres is set.
Option Compare Text

Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Engine.Business
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.DataAccess
Imports ERP.BDConexion
Imports Cyrinex.Expertis.Business.General
Imports Janus.Windows.GridEX
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.Bodega
Imports System.Resources
Imports Cyrinex.Expertis.Application.ERP.ComponentesCompartidos

Partial Public Class MntoAlbaranVenta
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

#Region " Declaraciones "

#End Region

#Region " Eventos del Grid "

#Region " Puesta en edición de Grid "

    ''' <summary>
    ''' Has two main branches. The detailed per-line rules run unless the header is invoiced and
    ''' also comes from a TPV or carries an abono reference; in that case only a narrow set of
    ''' columns is opened. A last check after both branches always refuses edits on lines with a
    ''' non-empty IDTPV, unless the early Return below has already left the method.
    ''' </summary>
    Private Sub GridLineaAlbaran_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridLineaAlbaran.EditingCell
        ' Example: the header's estado is Factura, IDTPV is empty and IDAlbaranAbono is null. Nz
        ' turns the null into 0, so the second operand is true and the detailed rules still apply.
        If CurrentData.Rows(0).Item("estado") <> enumavcEstadoFactura.Factura OrElse _
            ([Global].Length(Me.CurrentRow("IDTPV")) = 0 AndAlso [Global].Nz(Me.CurrentRow("IDAlbaranAbono"), 0) = 0) Then

            With Me.GridLineaAlbaran
                Dim strNombreColumna As String
                If .Row <> -1 Then
                    ' A line that is invoiced, or that is already posted while permanent
                    ' inventory is on, only lets IDPedido and DescRefCliente through. A null
                    ' Contabilizado counts as posted here.
                    If .GetValue("EstadoFactura") = enumavlEstadoFactura.Facturado OrElse _
                            (mblnGestionInventarioPermanente AndAlso _
                            [Global].Nz(Me.GridLineaAlbaran.GetValue("Contabilizado"), enumContabilizado.Contabilizado) = _
                            enumContabilizado.Contabilizado) Then

                        'Esto es para controlar el bloqueo de los albaranes, ademas tiene que ver con la ejecución de GuardarLineaAlbaran para controlar que no se cargan registros sin totalines
                        e.Cancel = Not (e.Column.Key = "IDPedido" OrElse e.Column.Key = "DescRefCliente")
                        ' Return leaves the whole method, so the IDTPV check at the end does not
                        ' run for these lines. IDPedido and DescRefCliente stay editable here even
                        ' when the line has an IDTPV.
                        Return
                    Else
                        ' The whole line is locked in three cases: a child line (IDLineaPadre set)
                        ' whose type is Total or KitTotal, a gift line that belongs to a
                        ' promotion, or a promotion line that came from an order line.
                        If Not IsDBNull(.GetValue("IDLineaPadre")) AndAlso (.GetValue("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.Total OrElse _
                                .GetValue("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.KitTotal) _
                                OrElse (CBool(.GetValue("Regalo")) AndAlso [Global].Length(.GetValue("IDPromocion")) > 0) OrElse _
                                ([Global].Length(.GetValue("IDPromocion")) > 0 AndAlso [Global].Length(.GetValue("IDLineaPedido")) > 0) Then
                            e.Cancel = True
                        Else
                            e.Cancel = False
                        End If
                    End If
                    ' With permanent inventory, a grouping line is locked for every column as soon
                    ' as any row in the grid's table has this line's IdLineaAlbaran as its
                    ' IdLineaPadre and Lotes above 0. This is the same test as ModificarKit, but
                    ' here it gives no message.
                    If Not e.Cancel AndAlso (mblnGestionInventarioPermanente AndAlso [Global].Nz(Me.GridLineaAlbaran.GetValue("TipoLineaAlbaran"), 0) = enumavlTipoLineaAlbaran.Agrupacion) Then
                        Dim dr As List(Of DataRow) = CType(DirectCast(sender, Grid).DataSource, DataTable).AsEnumerable.Where _
                        (Function(f) Object.Equals(f.Item("IdLineaPadre"), .GetValue("IdLineaAlbaran")) _
                                        AndAlso [Global].Nz(f.Item("Lotes"), 0) > 0).ToList
                        If dr.Count > 0 Then
                            e.Cancel = True
                        End If
                    End If
                Else
                    e.Cancel = True
                End If

                ' The per-column rules below run only when the line-level checks left the edit
                ' open. Each rule can still refuse the edit or choose the editor and button style.
                If Not e.Cancel Then
                    strNombreColumna = e.Column.Key

                    Select Case strNombreColumna
                        Case "Regalo"
                            e.Column.EditType = EditType.CheckBox
                        Case "PedidoCliente"
                            e.Column.EditType = EditType.TextBox
                        Case "SeguimientoTarifa"
                            ' The column keeps its ellipsis but typing is refused. The value is
                            ' only reached through the button click or F4 handlers below.
                            e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                            e.Cancel = True
                        Case "IDArticulo", "RefCliente", "IDAlmacen", "IDUdMedida", "IDCentroGestion"
                            ' Lines already in the warehouse, grouping lines and lines with lots
                            ' lose the button and cannot change article, warehouse, unit or
                            ' centre. Grouping lines are filtered out here, so the third test
                            ' reduces to EstadoStock not being DiferenciaInventarioRegularizada.
                            ' In that regularized state, no branch runs and the edit is left as it
                            ' was.
                            If .GetValue("EstadoStock") = enumavlEstadoStock.EnAlmacen Or .GetValue("TipoLineaAlbaran") = enumavlTipoLineaAlbaran.Agrupacion Then
                                'No se puede cambiar ni el almacen,ni sus cantidades (interna y unidades)
                                e.Column.ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                            ElseIf [Global].Nz(.GetValue("Lotes"), 0) > 0 Then
                                e.Column.ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                            ElseIf .GetValue("EstadoStock") <> enumavlEstadoStock.DiferenciaInventarioRegularizada AndAlso _
                                (.GetValue("EstadoStock") <> enumavlEstadoStock.DiferenciaInventarioPendiente OrElse _
                                .GetValue("TipoLineaAlbaran") <> enumavlTipoLineaAlbaran.Agrupacion) Then
                                ' On an existing row, IDArticulo is shown as plain text and cannot
                                ' be changed. The other columns in this group get an ellipsis
                                ' lookup.
                                If e.Column.Key = "IDArticulo" AndAlso Me.GridLineaAlbaran.Row <> -1 Then
                                    e.Column.EditType = EditType.TextBox
                                    e.Column.ButtonStyle = ButtonStyle.NoButton
                                    e.Cancel = True
                                Else
                                    e.Column.ButtonStyle = ButtonStyle.EllipsisButton
                                    e.Column.EditType = EditType.TextBox
                                End If
                            End If
                        Case "DescRefCliente"
                            e.Column.EditType = EditType.TextBox
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Column.Selectable = True

                        Case "QServida"

                            ' Lines with mandatory serial numbers are locked once they carry an
                            ' IdLineaMaterial. Lines without serial numbers are locked when they
                            ' have lots.
                            If [Global].Nz(.GetValue("NSerieObligatorio"), False) Then
                                'Se permite la introducción de Números de serie 
                                'heredar el Numero de serie de la partida
                                If Me.GridLineaAlbaran.Row = -1 Then
                                    e.Column.EditType = EditType.TextBox
                                Else
                                    ' Appending String.Empty turns a DBNull or Nothing into an
                                    ' empty string, so a missing IdLineaMaterial counts as empty
                                    ' and leaves the cell editable.
                                    If Len(.GetValue(Me.GridLineaAlbaran.Columns("IdLineaMaterial").Index) & String.Empty) > 0 Then
                                        e.Cancel = True
                                    End If
                                End If
                            Else
                                If [Global].Nz(.GetValue("Lotes"), 0) > 0 Then
                                    e.Cancel = True
                                End If
                            End If

                            ' For grouping lines, ModificarKit decides the lock and warns the user
                            ' when any component has lots.
                            If Not e.Cancel AndAlso .GetValue(Me.GridLineaAlbaran.Columns("TipoLineaAlbaran").Index) = enumavlTipoLineaAlbaran.Agrupacion Then
                                e.Cancel = ModificarKit()
                            End If

                        Case "Factor"
                            e.Cancel = True

                        Case "QInterna", "QInterna2"
                            ' Internal quantities are locked when the line has lots. Grouping
                            ' lines then go through ModificarKit.
                            e.Cancel = [Global].Nz(.GetValue("Lotes"), 0) > 0
                            If Not e.Cancel AndAlso .GetValue(Me.GridLineaAlbaran.Columns("TipoLineaAlbaran").Index) = enumavlTipoLineaAlbaran.Agrupacion Then
                                e.Cancel = ModificarKit()
                            End If

                            ' Under permanent inventory, a null Contabilizado becomes -1 before
                            ' the comparison, so only a line explicitly marked NoContabilizado
                            ' keeps its quantities editable.
                            If Not e.Cancel AndAlso mblnGestionInventarioPermanente AndAlso _
                                    Me.GridLineaAlbaran.Row <> -1 AndAlso _
                                [Global].Nz(.GetValue("Contabilizado"), -1) <> enumContabilizado.NoContabilizado Then
                                e.Cancel = True
                            End If

                        Case "FechaAlquiler", "HoraAlquiler"
                            ' Rental cells lock when the current rental date is earlier than
                            ' FechaMaxima. A null FechaMaxima becomes Date.MinValue, which sets no
                            ' lower bound. Otherwise the date gets a calendar and the time a text
                            ' box.
                            If .GetValue("FechaALquiler") < [Global].Nz(.GetValue("FechaMaxima"), Date.MinValue) Then
                                e.Cancel = True
                            Else
                                If e.Column.Index = Me.GridLineaAlbaran.Columns("FechaAlquiler").Index Then
                                    e.Column.EditType = EditType.CalendarCombo
                                Else
                                    e.Column.EditType = EditType.TextBox
                                End If
                            End If

                        Case "Lote"
                            ' Lote is editable only when the line is EnAlmacen or
                            ' DiferenciaInventarioPendiente and NSerieObligatorio is true. The
                            ' same posted-line lock as for quantities then applies.
                            e.Cancel = Not (.GetValue("EstadoStock") = enumavlEstadoStock.EnAlmacen Or .GetValue("EstadoStock") = enumavlEstadoStock.DiferenciaInventarioPendiente) OrElse Not .GetValue("NSerieObligatorio")
                            If Not e.Cancel AndAlso mblnGestionInventarioPermanente AndAlso _
                                    Me.GridLineaAlbaran.Row <> -1 AndAlso _
                                [Global].Nz(.GetValue("Contabilizado"), -1) <> enumContabilizado.NoContabilizado Then
                                e.Cancel = True
                            End If

                        Case "Importe"
                            e.Column.EditType = EditType.NoEdit
                        Case "Dto", "DtoProntoPago"
                            ' Discounts are locked when Especial is true. A null Especial counts
                            ' as False.
                            e.Cancel = [Global].Nz(Me.GridLineaAlbaran.Value("Especial"), False)
                        Case "EstadoFactura", "EstadoStock"
                            e.Cancel = True
                        Case "IDUDInterna", "IDUDInterna2", "IDUDExpedicion"
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Cancel = True
                        Case "Contabilizado"
                            e.Cancel = True
                    End Select
                End If
            End With
        Else
            ' This branch covers invoiced headers that come from a TPV or an abono. Everything
            ' except QInterna2 is refused. On rows where the grid row is not -1, that result is
            ' replaced so that only IDPedido stays editable.
            e.Column.ButtonStyle = ButtonStyle.NoButton
            ' si se va a facturar solo permito editar QInterna2
            If e.Column.Key.ToLower <> "qinterna2" Then
                'no hago la i nada, tengo que estar en la columna unidadInterna2, hay que permitir modificarla
                e.Cancel = True
            End If

            If Me.GridLineaAlbaran.Row <> -1 Then
                'solo permito el acceso a la IDPedido para poder hacer doc adicional
                e.Cancel = e.Column.Index <> Me.GridLineaAlbaran.Columns("IDPedido").Index
            End If
        End If
        ' A null cell value is DBNull, whose ToString is empty and compares equal to vbNullString.
        ' Null and empty IDTPV values therefore both skip this lock.
        If Me.GridLineaAlbaran.GetValue("IDTPV") IsNot Nothing AndAlso Me.GridLineaAlbaran.GetValue("IDTPV").ToString <> vbNullString Then
            e.Column.ButtonStyle = ButtonStyle.EllipsisButton
            e.Cancel = True
        End If
    End Sub

    ''' <summary>
    ''' Builds a Filter for child rows of the current line (IdLineaPadre equal to its
    ''' IdLineaAlbaran) with Lotes above 0. It converts the filter into a DataTable.Select
    ''' expression with AdoFilterComposer. It returns True, meaning the edit is cancelled, and shows
    ''' a message when at least one such row exists.
    ''' </summary>
    Private Function ModificarKit() As Boolean
        Dim dt As DataTable = CType(Me.GridLineaAlbaran.DataSource, DataTable)
        Dim dr As DataRow()
        Dim filtro As New Filter
        filtro.Add("IdLineaPadre", FilterOperator.Equal, Me.GridLineaAlbaran.GetValue("IdLineaAlbaran"))
        filtro.Add("Lotes", FilterOperator.GreaterThan, 0)
        dr = dt.Select(filtro.Compose(New AdoFilterComposer))

        If dr.Length > 0 Then
            ExpertisApp.GenerateMessage("No se puede modificar la cantidad porque alguno de los componentes lleva gestión por lotes. Debe borrar previamente dichos lotes.", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return True
        Else
            Return False
        End If

    End Function

    Private Sub GridLineaAlbaran_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridLineaAlbaran.ColumnButtonClick
        With Me.GridLineaAlbaran
            ' Columns are matched by Index. NumOferta opens the offer detail search.
            ' SeguimientoTarifa passes the current cell value, as a string, to
            ' CargarSeguimientoTarifa.
            Select Case .Columns(e.Column.Index).Index
                Case .Columns("NumOferta").Index
                    CargarSearchOfertaComercialDetalle()
                Case .Columns("SeguimientoTarifa").Index
                    CargarSeguimientoTarifa(CType(Me.GridLineaAlbaran.GetValue(e.Column.Index), String))
            End Select
        End With
    End Sub

    Private Sub GridLineaAlbaran_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles GridLineaAlbaran.KeyDown
        ' F4 repeats the button actions from the keyboard. Here the current column is compared
        ' with each column's display Position rather than its Index. Revision matches but does
        ' nothing.
        If e.KeyCode = Keys.F4 Then
            With Me.GridLineaAlbaran
                Select Case .Col
                    Case .Columns("NumOferta").Position
                        CargarSearchOfertaComercialDetalle()
                    Case .Columns("SeguimientoTarifa").Position
                        CargarSeguimientoTarifa(CType(Me.GridLineaAlbaran.GetValue(.Columns("SeguimientoTarifa").Index), String))
                    Case .Columns("Revision").Position

                End Select
            End With
        End If
    End Sub

#End Region

#Region " Formatos de Grid "

    Private Sub GridLineaAlbaran_FormattingRow(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.RowLoadEventArgs) Handles GridLineaAlbaran.FormattingRow
        ' Child lines of Total or KitTotal parents get the LineaHija style. The bold step below
        ' may build on that style.
        If Not IsDBNull(e.Row.Cells("IDLineaPadre").Value) AndAlso (e.Row.Cells("TipoLineaAlbaran").Value = enumavlTipoLineaAlbaran.Total OrElse _
                                                    e.Row.Cells("TipoLineaAlbaran").Value = enumavlTipoLineaAlbaran.KitTotal) Then
            e.Row.RowStyle = Me.GridLineaAlbaran.FormatStyles("LineaHija")
        End If


        ' Here a null Contabilizado counts as NoContabilizado, so an unposted or null line is not
        ' highlighted. EditingCell, by contrast, treats a null as posted when it locks lines.
        If mblnGestionInventarioPermanente AndAlso [Global].Nz(e.Row.Cells("Contabilizado").Value, enumContabilizado.NoContabilizado) <> enumContabilizado.NoContabilizado Then
            If Not e.Row.RowStyle Is Nothing Then
                ' When a style is already set, a new style is built from it, so turning on bold
                ' changes only this row and not the shared LineaHija style.
                e.Row.RowStyle = New GridEXFormatStyle(e.Row.RowStyle)
                e.Row.RowStyle.FontBold = TriState.True
            Else
                e.Row.RowStyle = Me.GridLineaAlbaran.FormatStyles("Contabilizado")
            End If
        End If


        ' Lot-managed articles get image 4 in Desglose, and serial-number articles get image 5.
        ' Lots take priority when both flags are set.
        If [Global].Nz(e.Row.Cells("GestionStockPorLotes").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 4
        ElseIf [Global].Nz(e.Row.Cells("NSerieObligatorio").Value, False) Then
            e.Row.Cells("Desglose").ImageIndex = 5
        End If

    End Sub


#End Region

#Region "Cambio de Fila"

    Private Sub GridLineaAlbaran_SelectionChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridLineaAlbaran.SelectionChanged
        ' Each selection change reloads the defaults, but only in rental mode.
        If MBlnGestionAlquileres Then ValoresPorDefecto()
    End Sub

#End Region

#End Region

End Class
