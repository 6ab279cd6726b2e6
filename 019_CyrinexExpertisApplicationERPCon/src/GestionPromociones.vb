' Keeps the gift lines of article promotions in step with the paid lines of an order or delivery
' note held in data.dtLineas; Option Compare Text makes string comparisons in this file, such as
' the IDArticulo matches, ignore case. Promociones is the entry point: it compares the edited
' row's original and current IDPromocionLinea, removes a dropped promotion through
' EliminarPromocion, and otherwise sends each DataPromocion to
' TratarArticuloPromocionIgualModificado or TratarArticuloPromocionDistinto. Those move quantity
' between paid and gift lines through AsignarRegalos and DesasignarRegalos and add lines with
' NuevaLineaRegalo or NuevaLineaNoRegalo. Gift rows carry QMaxPendientePromocion (the gift
' allowance) and QPendientePromocion (allowance not yet given). Rows are changed through
' BusinessHelper.ApplyBusinessRule with every column copied back, and a line that gets a promotion
' again re-enters Promociones recursively.
Option Compare Text

Imports Cyrinex.Expertis.Business.TPV
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business
Imports Cyrinex.Expertis.Engine.BE

''' <summary>
''' Holds no fields; every method works only on the DataGetPromociones it is given, so
''' EliminarPromocion and NuevaLineaNoRegalo can create a fresh instance for their recursive calls.
''' </summary>
Public Class GestionPromociones
    ''' <summary>
    ''' Decides, from the edited row data.RowModificada, whether its promotion must be removed,
    ''' replaced or recalculated. It fills data.IDPromocionLineaAnterior and
    ''' data.IDPromocionLineaActual, which CalcularCantidadMoverNoRegaloARegalo later uses to tell a
    ''' newly applied promotion from an existing one.
    ''' </summary>
    Public Sub Promociones(ByVal data As DataGetPromociones)

        ' Starts at -1 because only a Modified row has an Original version to read; for an Added
        ' row the previous promotion line stays -1.
        data.IDPromocionLineaAnterior = -1

        ' The Original version is read only when RowState is Modified, since asking an Added row
        ' for DataRowVersion.Original throws.
        Dim RowEditingStateOriginal As Boolean = (data.RowModificada.RowState = DataRowState.Modified)
        If RowEditingStateOriginal Then
            data.IDPromocionLineaAnterior = CInt(Nz(data.RowModificada("IDPromocionLinea", DataRowVersion.Original), -1))
        End If

        data.IDPromocionLineaActual = CInt(Nz(data.RowModificada("IDPromocionLinea"), -1))

        Dim dtLineas As DataTable = data.dtLineas

        Dim IDPromocionLinea As Integer
        ' The flag is reused here to mean "remove the promotion": either the row lost its
        ' promotion line (e.g. 5 before, -1 now) or the article offers no promotions at all.
        If (Nz(data.IDPromocionLineaAnterior, -1) <> -1) AndAlso (Nz(data.IDPromocionLineaActual, -1) = -1) Then
            RowEditingStateOriginal = True
        ElseIf (data.PromocionesArticulo Is Nothing OrElse data.PromocionesArticulo.Count = 0) Then
            RowEditingStateOriginal = True
        Else
            RowEditingStateOriginal = False
        End If

        If RowEditingStateOriginal Then
            ' Removes the current line's promotion when there is one, otherwise the previous one;
            ' with both at -1 the filter matches rows whose IDPromocionLinea is -1.
            IDPromocionLinea = CInt(IIf(Nz(data.IDPromocionLineaActual, -1) <> -1, data.IDPromocionLineaActual, data.IDPromocionLineaAnterior))
            Me.EliminarPromocion(data, IDPromocionLinea)
        Else
            If data.IDPromocionLineaActual <> data.IDPromocionLineaAnterior Then
                'Elimina la promocion que considera. Cuando las lineas se modifican en el monitor y el pedido estan como noRegalo
                If data.IDPromocionLineaAnterior <> -1 Then
                    Me.EliminarPromocion(data, data.IDPromocionLineaAnterior)
                End If
            End If

            ' Only when the promoted article itself changed do same-article promotions take the
            ' path that moves quantity out of the edited row; all others only rebalance gift
            ' lines.
            If data.ArticuloPromocionModificado Then
                For Each Promos As DataPromocion In data.PromocionesArticulo
                    If Promos.MismoArticulo Then
                        TratarArticuloPromocionIgualModificado(Promos, data)
                    Else
                        TratarArticuloPromocionDistinto(Promos, data)
                    End If
                Next
            Else
                For Each Promos As DataPromocion In data.PromocionesArticulo
                    TratarArticuloPromocionDistinto(Promos, data)
                Next
            End If

        End If
    End Sub

    ''' <summary>
    ''' Handles a promotion whose gift is the same article as the edited row: it trims existing gift
    ''' lines of this promotion line to the allowance, then moves part of the edited row's quantity
    ''' into a gift line, or creates that gift line when none exists.
    ''' </summary>
    Private Sub TratarArticuloPromocionIgualModificado(ByVal dataPromo As DataPromocion, ByVal data As DataGetPromociones)

        Dim dtLineas As DataTable = data.dtLineas
        Dim RowModificada As DataRow = data.RowModificada
        Dim drsNoRegaloArt As New List(Of DataRow)
        Dim drCampo As String
        ' Orders count quantity in QPedida and delivery notes in QServida; this column name is
        ' used for every quantity read and written below.
        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                drCampo = "QPedida"
                ' Gift rows of the promoted article that belong to this exact promotion line;
                ' deleted rows are skipped because reading their fields would throw.
                drsNoRegaloArt = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
                                        (Not r.IsNull("IDPromocionLinea")) AndAlso r("IDPromocionLinea") = dataPromo.IDPromocionLinea AndAlso r("Regalo") = True)).ToList()
            Case EnumEntidadArticulo.Albaranes
                drCampo = "QServida"
                ' Delivery notes also skip lines with IDLineaAlbaranDevolucion set, so return
                ' lines never count towards the gift.
                drsNoRegaloArt = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
                                         (Not r.IsNull("IDPromocionLinea")) AndAlso r("IDPromocionLinea") = dataPromo.IDPromocionLinea AndAlso r("Regalo") = True AndAlso r.IsNull("IDLineaAlbaranDevolucion"))).ToList()
        End Select

        If drsNoRegaloArt.Count > 0 Then
            Dim dr As DataRow
            Dim CantTotalDrsNoRegaloArt As Double = 0
            Dim cant As Double
            For Each dr In drsNoRegaloArt
                CantTotalDrsNoRegaloArt += CDbl(Nz(dr(drCampo), 0))
                ' The allowance is reset from the promotion, and the pending amount is allowance
                ' minus what the row already gives; e.g. allowance 2 and a gift row of 5 give -3.
                dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
                dr("QPendientePromocion") = dr("QMaxPendientePromocion") - dr(drCampo)
                If CDbl(Nz(dr("QPendientePromocion"), 0)) < 0 Then
                    cant = 0
                    ' Negative pending means the row gives more than allowed. When not
                    ' discounting, the row keeps its quantity and pending is clamped to 0. When
                    ' discounting, e.g. -3 takes the row from 5 to 2, lowers the running total by
                    ' 3 and keeps 3 in cant.
                    If data.Descontando = False Then
                        dr("QPendientePromocion") = 0
                        data.QPdtePromocion += CDbl(Nz(dr("QPendientePromocion"), 0))
                    ElseIf data.Descontando = True Then
                        dr(drCampo) += CDbl(Nz(dr("QPendientePromocion"), 0))
                        CantTotalDrsNoRegaloArt += CDbl(Nz(dr("QPendientePromocion"), 0))
                        cant = Math.Abs(Nz(dr("QPendientePromocion"), 0))
                        dr("QPendientePromocion") = 0
                        data.QPdtePromocion += CDbl(Nz(dr("QPendientePromocion"), 0))
                    End If
                    If cant > 0 Then
                        ' The excess taken off the gift row is handed to GestionArticuloTPV as a
                        ' quantity change for the same article, together with the header and the
                        ' lines table.
                        Dim tpv As New GestionArticuloTPV
                        Dim data1 As New DataArticuloIntro(dr("IDArticulo"), cant, data.Entidad)
                        tpv.ModificarCantidadLineaConGestionPromociones(data1, data.Cabecera, data.dtLineas)
                    End If
                End If
            Next

            If dataPromo.MismoArticulo Then
                ' The amount to move is computed from the edited row's quantity and the gift
                ' already given, then subtracted from the edited row and stored in
                ' data.QPdtePromocion.
                data.QPdtePromocion = CalcularCantidadMoverNoRegaloARegalo(data, dataPromo, data.RowModificada(drCampo), CantTotalDrsNoRegaloArt, 0, 0)
                data.RowModificada(drCampo) -= data.QPdtePromocion
                If data.QPdtePromocion > 0 Then
                    ' The moved amount is added to each matching gift row and its pending amount
                    ' recomputed, clamped at 0 so it never goes negative.
                    For Each dr In drsNoRegaloArt
                        dr(drCampo) += data.QPdtePromocion
                        dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
                        dr("QPendientePromocion") = dr("QMaxPendientePromocion") - dr(drCampo)
                        If CDbl(Nz(dr("QPendientePromocion"), 0)) < 0 Then
                            dr("QPendientePromocion") = 0
                        End If
                    Next
                End If
            End If
        Else
            If dataPromo.MismoArticulo Then
                ' With no gift row yet, the amount computed with zero already given is taken off
                ' the edited row, and NuevaLineaRegalo creates the gift line with
                ' data.QPdtePromocion as its quantity.
                data.QPdtePromocion = CalcularCantidadMoverNoRegaloARegalo(data, dataPromo, data.RowModificada(drCampo), 0, 0, 0)
                data.RowModificada(drCampo) -= data.QPdtePromocion
            End If
            NuevaLineaRegalo(data, dataPromo)
        End If

    End Sub

    ''' <summary>
    ''' Works out how many units of QServida can become gift units. It has no As clause, so it
    ''' returns an Object holding a Double. A non-zero result comes only when the row had no
    ''' promotion line before and has one now; as a side effect it may also lower or raise
    ''' dataPromo.QRegaloPromocion.
    ''' </summary>
    Public Function CalcularCantidadMoverNoRegaloARegalo(ByVal data As DataGetPromociones, ByVal dataPromo As DataPromocion, ByVal QServida As Double, ByVal QRegalada As Double, ByVal QPdtePromocion As Double, ByVal QPdtePromocionarFinal As Double)

        Dim cantidad As Double = 0
        Dim regalaRestantes As Double

        If data.IDPromocionLineaAnterior <= 0 AndAlso data.IDPromocionLineaActual > 0 Then
            ' Within QMaxPromocion the gift is based on the quantity capped at QMaxPedido; above
            ' QMaxPromocion the fixed gift for QMaxPedido is used instead.
            If QServida <= dataPromo.RowPromocion("QMaxPromocion") Then
                'Tengo qué regalar "qregalar"
                Dim NQBasePromocion As Double = QServida
                If QServida > dataPromo.RowPromocion("QMaxPedido") Then
                    NQBasePromocion = CDbl(dataPromo.RowPromocion("QMaxPedido"))
                End If
                ' Fix truncates, so only whole QPedida blocks earn gifts; e.g. a base of 8 with
                ' QPedida 3 and QRegalo 1 gives 2 gift units.
                regalaRestantes = Fix(NQBasePromocion / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo")
                ' With gift already given, only the difference is moved; when discounting, an
                ' overshoot is moved as its absolute value, otherwise a negative difference
                ' becomes 0.
                If QRegalada > 0 Then
                    cantidad = regalaRestantes - QRegalada
                    If data.Descontando = False AndAlso cantidad < 0 Then
                        cantidad = 0
                    Else
                        cantidad = Math.Abs(cantidad)
                    End If
                Else
                    cantidad = regalaRestantes
                End If

                ' Lowers the amount until the units left paid still earn it. Example with QPedida
                ' 3, QRegalo 1 and QServida 7: start at 2, 5 paid earn 1 so it drops to 1; 6 paid
                ' earn 2, so 1 unit moves.
                Do While Fix((QServida - cantidad) / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo") < regalaRestantes AndAlso (cantidad > 0)
                    cantidad -= 1
                    regalaRestantes = Fix((NQBasePromocion - cantidad) / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo")
                Loop
            Else
                ' Above QMaxPromocion the amount is the gift earned by QMaxPedido; e.g. QMaxPedido
                ' 9, QPedida 3, QRegalo 1 gives 3.
                cantidad = Fix(dataPromo.RowPromocion("QMaxPedido") / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo")
            End If
            'SI LA CANTIDAD A MOVER DEJA AFECTAR CON EL NUEVO PEDIDO, COGE LA MINIMA CANTIDAD Y QUE AFECTE
            If (QServida - cantidad < dataPromo.RowPromocion("QMinPedido")) OrElse cantidad < 0 Then
                cantidad = 0
            End If

            If cantidad > 0 Then
                ' The allowance becomes what the remaining paid quantity earns, capped by the gift
                ' for QMaxPedido; in the 7-unit example, 6 paid earn 2, so QRegaloPromocion is set
                ' to 2.
                Dim maxPedido As Double = Fix(dataPromo.RowPromocion("QMaxPedido") / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo")
                Dim MaxPosibleRegalar As Double = Fix((QServida - cantidad) / dataPromo.RowPromocion("QPedida")) * dataPromo.RowPromocion("QRegalo")
                If MaxPosibleRegalar > maxPedido Then
                    MaxPosibleRegalar = maxPedido
                End If

                dataPromo.QRegaloPromocion = CInt(MaxPosibleRegalar)
            End If
        ElseIf data.IDPromocionLineaAnterior <> data.IDPromocionLineaActual AndAlso data.IDPromocionLineaActual > 0 Then
            Return cantidad
        End If

        Return cantidad
    End Function

    ''' <summary>
    ''' Pairs an article code with a quantity to hand back to paid lines when gift lines are
    ''' removed; both removal routines create it with Regalo set to False.
    ''' </summary>
    Public Class DataArticuloDescuento
        Public IDArticulo As String
        Public Regalo As Boolean
        Public Cantidad As Double

        Public Sub New(ByVal IDArticulo As String, ByVal Regalo As Boolean, ByVal Cantidad As Double)
            Me.IDArticulo = IDArticulo
            Me.Regalo = Regalo
            Me.Cantidad = Cantidad
        End Sub
    End Class


    ''' <summary>
    ''' Rebalances gift lines of a promotion against its allowance QRegaloPromocion, calling
    ''' AsignarRegalos when more gift is due and DesasignarRegalos when less is due; the edited
    ''' row's own quantity is not moved here.
    ''' </summary>
    Private Sub TratarArticuloPromocionDistinto(ByVal dataPromo As DataPromocion, ByVal data As DataGetPromociones)

        Dim dtLineas As DataTable = data.dtLineas

        Dim drsNoRegaloArt As New List(Of DataRow)
        Dim drCampo As String
        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                drCampo = "QPedida"
                ' Gift rows of the promoted article from any promotion line, not only this one,
                ' are counted.
                drsNoRegaloArt = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso r("Regalo") = True)).ToList()
            Case EnumEntidadArticulo.Albaranes
                drCampo = "QServida"
                drsNoRegaloArt = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso r("Regalo") = True AndAlso r.IsNull("IDLineaAlbaranDevolucion"))).ToList()
        End Select

        Dim NCantLineasRegalo As Double = 0
        Dim NCantLineasRegaloPendientePromocion As Double = 0
        Dim NCantLineasNoRegalo As Double = 0

        Dim NQRestanParaRegalo As Double

        ' Sums gift quantity and pending quantity of those rows, and raises each row's allowance
        ' when the promotion now allows more; a lower allowance is left for DesasignarRegalos to
        ' apply.
        For Each dr As DataRow In drsNoRegaloArt
            NCantLineasNoRegalo += CDbl(Nz(dr(drCampo), 0))
            NCantLineasRegaloPendientePromocion += CDbl(Nz(dr("QPendientePromocion"), 0))
            If CDbl(dr("QMaxPendientePromocion")) < dataPromo.QRegaloPromocion Then
                dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
            End If
        Next

        ' What remains to give is the allowance minus gift given and gift still pending; e.g.
        ' allowance 3, gift rows of 1 with 1 pending leave 1 to assign.
        NQRestanParaRegalo = dataPromo.QRegaloPromocion - NCantLineasNoRegalo - NCantLineasRegaloPendientePromocion

        ' When given plus pending already equal the allowance the lines are balanced and nothing
        ' changes.
        If NQRestanParaRegalo = 0 Then
            Return
        End If

        Dim drsLineasArticuloPromocionPlanteables As New List(Of DataRow)
        Dim NCantLineasArticuloPromocionPlanteables As Double = 0
        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                drsLineasArticuloPromocionPlanteables = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso r("Regalo") = False)).ToList()
            Case EnumEntidadArticulo.Albaranes
                drsLineasArticuloPromocionPlanteables = dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso r("Regalo") = False AndAlso r.IsNull("IDLineaAlbaranDevolucion"))).ToList()
        End Select


        ' Paid quantity of the same article is summed and passed to DesasignarRegalos.
        For Each dr As DataRow In drsLineasArticuloPromocionPlanteables
            NCantLineasArticuloPromocionPlanteables += CDbl(Nz(dr(drCampo), 0))
        Next

        ' A positive remainder is the quantity still to give as gift; a negative one, e.g. -2, is
        ' the gift to take back.
        If NQRestanParaRegalo > 0 Then
            ' Sólo si etá aumentando el QRegalar habrá que volver a calcular el QRegalar máximo en función de la cantidad disponible en las lineas no regalo
            AsignarRegalos(data, dataPromo, NQRestanParaRegalo)
        ElseIf NQRestanParaRegalo < 0 Then
            ' Si el QRegalar es menor que el predefinido no habrá que calcular lo que se ha quedado asignado en regalos sino la cantidad que quedaria sin regalar.
            DesasignarRegalos(data, dataPromo, NQRestanParaRegalo, NCantLineasRegalo, NCantLineasArticuloPromocionPlanteables, NCantLineasRegaloPendientePromocion)
        End If
    End Sub
    ''' <summary>
    ''' Deletes the gift rows of one promotion line and gives their quantity back to a paid line of
    ''' the same article, through the business rule for the quantity field, or a new paid line when
    ''' none exists.
    ''' </summary>
    Private Sub EliminarModificarPromocion(ByVal data As DataGetPromociones, ByVal IDPromocionLineaQuitar As Integer, ByVal VaciarIDPromocion As Boolean, Optional ByVal IDPromocionNueva As Integer = 0)

        Dim bh As BusinessHelper
        Dim Q As String
        Dim sDate As String
        Dim campoIDArticulo As String
        ' SettingEntidad fills the business helper and the names of the date, quantity and article
        ' columns for the current entity.
        General.SettingEntidad(data.Entidad, bh, sDate, Q, campoIDArticulo)

        Dim fRegalo As Filter
        fRegalo = New Filter
        fRegalo.Add(New NumberFilterItem("IDPromocionLinea", IDPromocionLineaQuitar))

        ' Sorting gift rows first keeps all of them ahead of the paid rows of the same promotion
        ' line.
        Dim RowsPromo As DataRow() = data.dtLineas.Select(fRegalo.Compose(New AdoFilterComposer), "Regalo DESC")

        Dim Qtotal As Double = 0
        Dim drs As DataRow
        Dim listArtCantRegalo As New List(Of DataArticuloDescuento)
        ' Qtotal keeps adding up, so each entry carries the sum of its row and every earlier gift
        ' row; gift rows of 2 and 3 yield entries of 2 and 5.
        For Each drs In RowsPromo
            If CBool(Nz(drs("Regalo"), False)) = True Then
                Qtotal += CDbl(Nz(drs.Item(Q), 0))
                Dim ArticuloDescuento As New DataArticuloDescuento(drs("IDArticulo"), False, Qtotal)
                listArtCantRegalo.Add(ArticuloDescuento)
                ' The gift row is deleted before the paid line is searched, so the search below,
                ' which skips deleted rows, cannot pick it.
                drs.Delete()
            End If
        Next

        If listArtCantRegalo.Count > 0 Then
            ' Aplicar regla de negocio para cantidad
            Dim BData As BusinessData = New BusinessData(data.Cabecera)
            BData("Fecha") = data.Cabecera(sDate)
            Dim DRCantRemove As List(Of DataRow)
            Dim ArticleQuantityToRemove As DataArticuloDescuento
            For Each ArticleQuantityToRemove In listArtCantRegalo
                'Buscar una fila que ya sea no regalo y con la cantidad a eliminar . Si se encuentra, coger esta linea, sino se crea nueva
                Select Case data.Entidad
                    Case EnumEntidadArticulo.Pedidos
                        BData("Ticket") = True
                        ' Deleted rows are skipped, and for delivery notes so are return lines;
                        ' only the first matching paid row receives the quantity.
                        DRCantRemove = data.dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = ArticleQuantityToRemove.IDArticulo AndAlso r("Regalo") = False)).ToList()
                    Case EnumEntidadArticulo.Albaranes
                        DRCantRemove = data.dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = ArticleQuantityToRemove.IDArticulo AndAlso r("Regalo") = False AndAlso r.IsNull("IDLineaAlbaranDevolucion"))).ToList()
                End Select
                If DRCantRemove.Count > 0 Then
                    Dim BDataQ As BusinessData = New BusinessData(DRCantRemove(0))
                    ' The new quantity goes through the business rule so dependent fields are
                    ' recalculated, then every column of the result is copied back into the row.
                    BDataQ = bh.ApplyBusinessRule(Q, DRCantRemove(0)(Q) + ArticleQuantityToRemove.Cantidad, BDataQ, BData)
                    Dim col As DataColumn
                    For Each col In DRCantRemove(0).Table.Columns
                        DRCantRemove(0)(col.ColumnName) = BDataQ(col.ColumnName)
                    Next
                Else
                    ' The absolute value keeps a new paid line from getting a negative quantity.
                    NuevaLineaNoRegalo(data, ArticleQuantityToRemove.IDArticulo, (Math.Abs(ArticleQuantityToRemove.Cantidad)))
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Removes one promotion line from the document: its gift rows are deleted and their quantity,
    ''' merged per article, goes back to a paid line; paid rows lose their promotion link; a paid
    ''' line that picks up a promotion again is re-evaluated through Promociones.
    ''' </summary>
    Private Sub EliminarPromocion(ByVal data As DataGetPromociones, ByVal IDPromocionLineaQuitar As Integer)
        Dim bh As BusinessHelper
        Dim Q As String
        Dim sDate As String
        Dim campoIDArticulo As String
        General.SettingEntidad(data.Entidad, bh, sDate, Q, campoIDArticulo)

        Dim fRegalo As Filter
        fRegalo = New Filter
        fRegalo.Add(New NumberFilterItem("IDPromocionLinea", IDPromocionLineaQuitar))
        ' Only gift rows are picked here; the paid rows of the same line are handled after.
        fRegalo.Add(New BooleanFilterItem("Regalo", True))

        Dim RowsPromo As DataRow() = data.dtLineas.Select(fRegalo.Compose(New AdoFilterComposer))

        Dim Qtotal As Double = 0
        Dim ListArtCantRegalo As New List(Of DataArticuloDescuento)
        Dim drPromo As DataRow
        For Each drPromo In RowsPromo
            If CBool(Nz(drPromo.Item("Regalo"), False)) = True Then
                Qtotal = CDbl(Nz(drPromo.Item(Q), 0))
                ' Quantities are merged per article, so two gift rows of 1 and 2 for one article
                ' produce a single entry of 3.
                Dim list As List(Of DataArticuloDescuento) = ListArtCantRegalo.Where(Function(a) (a.IDArticulo = drPromo("IDArticulo") AndAlso a.Regalo = False)).Select(Function(a) a).ToList()
                If list.Count > 0 Then
                    Dim artDescuento As DataArticuloDescuento = list(0)
                    artDescuento.Cantidad += Qtotal
                Else
                    Dim i As New DataArticuloDescuento(drPromo("IDArticulo"), False, Qtotal)
                    ListArtCantRegalo.Add(i)
                End If
                ' Deleting the gift row now keeps it out of the paid-line search below, which
                ' skips deleted rows.
                drPromo.Delete()
            End If
        Next

        ' Paid rows of the removed promotion line keep their quantity but lose IDPromocion and
        ' IDPromocionLinea, so they no longer count as part of it.
        fRegalo = New Filter
        fRegalo.Add(New NumberFilterItem("IDPromocionLinea", IDPromocionLineaQuitar))
        fRegalo.Add(New BooleanFilterItem("Regalo", False))

        Dim rowspromoNoRegalo As DataRow() = data.dtLineas.Select(fRegalo.Compose(New AdoFilterComposer))

        Dim rowspr As DataRow
        For Each rowspr In rowspromoNoRegalo
            rowspr("IDPromocion") = DBNull.Value
            rowspr("IDPromocionLinea") = DBNull.Value
        Next

        If ListArtCantRegalo.Count > 0 Then
            ' Aplicar regla de negocio para cantidad
            Dim BData As New BusinessData(data.Cabecera)
            BData("Fecha") = data.Cabecera(sDate)

            Dim fila As List(Of DataRow)
            Dim ArticuloCantidadARestar As DataArticuloDescuento
            For Each ArticuloCantidadARestar In ListArtCantRegalo
                ' Buscar una fila que ya sea no regalo y con la cantidad a eliminar . Si se encuentra, coger esta linea, sino se crea nueva
                Select Case data.Entidad
                    Case EnumEntidadArticulo.Pedidos
                        BData("Ticket") = True
                        ' Orders also set Ticket in the header data passed to the business rule;
                        ' delivery notes exclude return lines from the search.
                        fila = data.dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = ArticuloCantidadARestar.IDArticulo AndAlso r("Regalo") = False)).ToList()
                    Case EnumEntidadArticulo.Albaranes
                        fila = data.dtLineas.AsEnumerable().Where(Function(r) (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = ArticuloCantidadARestar.IDArticulo AndAlso r("Regalo") = False AndAlso r.IsNull("IDLineaAlbaranDevolucion"))).ToList()
                End Select
                If fila.Count > 0 Then
                    Dim BDataQ As New BusinessData(fila(0))

                    ' The given-back quantity is added to the first paid row's current quantity
                    ' through the business rule, and all resulting columns replace the row's
                    ' values.
                    BDataQ = bh.ApplyBusinessRule(Q, fila(0)(Q) + ArticuloCantidadARestar.Cantidad, BDataQ, BData)
                    Dim col As DataColumn
                    For Each col In fila(0).Table.Columns
                        fila(0)(col.ColumnName) = BDataQ(col.ColumnName)
                    Next

                    'Averguar si la linea que vuelve con la promocion tiene en el datapromocion mas lineas para que vuelva a aplicar las promociones
                    If (Nz(BDataQ("IDPromocionLinea"), -1) <> -1 AndAlso (BDataQ("DatosPromocion") IsNot Nothing AndAlso CType(BDataQ("DatosPromocion"), DataTable).Rows.Count > 0)) Then
                        ' If the business rule gave the row a promotion line with promotion data,
                        ' a new DataGetPromociones is built from the row and Promociones runs
                        ' again on it, which may create new gift lines.
                        Dim Dat As New DataGetPromociones(data.Cabecera, data.dtLineas, CStr(BDataQ("IDArticulo")), _
                                                          CDbl(BDataQ(Q)), 0, CStr(IIf(BDataQ.ContainsKey("IDPromocion"), _
                                                                           BDataQ("IDPromocion") & String.Empty, String.Empty)), _
                                                          CInt(IIf(BDataQ.ContainsKey("IDPromocionLinea"), _
                                                          Nz(BDataQ("IDPromocionLinea"), -1), -1)), _
                                                                           CType(IIf(BDataQ.ContainsKey("DatosPromocion"), _
                                                                            BDataQ("DatosPromocion"), Nothing), DataTable), _
                                                                            data.TipoLineaPorDefecto, data.Entidad)

                        Dat.RowModificada = fila(0)
                        Dim gp As New GestionPromociones
                        gp.Promociones(Dat)
                    End If
                Else
                    If ArticuloCantidadARestar.Cantidad <> 0 Then
                        ' Without a paid row a new one is created only for a non-zero quantity,
                        ' using its absolute value.
                        Me.NuevaLineaNoRegalo(data, ArticuloCantidadARestar.IDArticulo, (Math.Abs(ArticuloCantidadARestar.Cantidad)))
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Moves up to QPdtePromocionarFinal units from paid lines of the promoted article that have no
    ''' promotion line into the gift line of this promotion line, creating that gift line when it
    ''' does not exist.
    ''' </summary>
    Private Sub AsignarRegalos(ByVal data As DataGetPromociones, ByVal dataPromo As DataPromocion, ByVal QPdtePromocionarFinal As Double)

        Dim drs As List(Of DataRow)

        Dim dtLineas As DataTable = data.dtLineas

        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                ' Gift rows of the article from any promotion line get their allowance and pending
                ' amount refreshed before any quantity moves.
                drs = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r("Regalo") = True)) _
                Select r _
                ).ToList()
            Case EnumEntidadArticulo.Albaranes
                drs = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r("Regalo") = True AndAlso r.IsNull("IDLineaAlbaranDevolucion"))) _
                Select r _
                ).ToList()
        End Select

        Dim bh As BusinessHelper
        Dim sDate As String
        Dim Q As String
        General.SettingEntidad(data.Entidad, bh, sDate, Q)

        Dim RowModificada As DataRow = data.RowModificada

        If drs.Count > 0 Then
            For Each dr As DataRow In drs
                dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
                dr("QPendientePromocion") = dr("QMaxPendientePromocion") - dr(Q)
                If CDbl(Nz(dr("QPendientePromocion"), 0)) < 0 Then
                    dr("QPendientePromocion") = 0
                End If
            Next
        End If

        Dim drsVnc As List(Of DataRow)
        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                ' Candidate paid rows have no promotion line and are sorted by ascending quantity,
                ' so the smallest line is used first.
                drsVnc = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r.IsNull("IDPromocionLinea") AndAlso r("Regalo") = False)) _
                Order By r(Q) _
               Select r _
               ).ToList()
            Case EnumEntidadArticulo.Albaranes
                drsVnc = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r.IsNull("IDPromocionLinea") AndAlso r("Regalo") = False AndAlso r.IsNull("IDLineaAlbaranDevolucion"))) _
                Order By r(Q) _
               Select r _
               ).ToList()
        End Select


        If Not drsVnc Is Nothing AndAlso drsVnc.Count > 0 Then
            Dim qServidaRestanteARegalar As Double
            Dim qServidaRestanteARegalarRestante As Double
            Dim dr As DataRow
            Dim BData As New BusinessData(data.Cabecera)
            BData("Fecha") = data.Cabecera(sDate)
            If data.Entidad = EnumEntidadArticulo.Pedidos Then
                BData("Ticket") = True
            End If
            qServidaRestanteARegalar = 0
            ' Both branches further down set the pending amount to 0, so only the first row in the
            ' list gives up quantity; later rows take 0 and are put back through the rule with
            ' their own quantity.
            For Each dr In drsVnc
                ' Each row gives at most the pending amount; e.g. pending 2 and a row of 5 moves 2
                ' and leaves 3 on the row.
                If dr(Q) < QPdtePromocionarFinal Then
                    qServidaRestanteARegalar = dr(Q)
                Else
                    qServidaRestanteARegalar = QPdtePromocionarFinal
                End If
                Dim BDataQ As New BusinessData(dr)
                'Regstro que queda con el restante de la linea original (el resto).
                qServidaRestanteARegalarRestante = CDbl(dr(Q)) - qServidaRestanteARegalar
                ' A remainder below zero happens only for a negative row quantity; the row then
                ' gives all of it and keeps 0.
                If qServidaRestanteARegalarRestante < 0 Then
                    qServidaRestanteARegalarRestante = 0
                    qServidaRestanteARegalar = CDbl(dr(Q))
                End If
                ' The paid row's reduced quantity goes through the business rule so prices and
                ' amounts follow the new quantity, and every column is copied back.
                BDataQ = bh.ApplyBusinessRule(Q, qServidaRestanteARegalarRestante, BDataQ, BData)
                Dim col As DataColumn
                For Each col In dr.Table.Columns
                    dr(col.ColumnName) = BDataQ(col.ColumnName)
                Next

                ' A row emptied by the move is removed; a Detached row is rolled back instead of
                ' deleted.
                If dr(Q) = 0 Then
                    If dr.RowState = DataRowState.Detached Then
                        dr.RejectChanges()
                    Else
                        dr.Delete()
                    End If
                End If

                Select Case data.Entidad
                    Case EnumEntidadArticulo.Pedidos
                        ' The gift row is looked up again after the paid row changed, this time
                        ' for this promotion line only.
                        drs = (From r In dtLineas _
                        Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso (Not r.IsNull("IDPromocionLinea")) AndAlso _
                        (r("IDPromocionLinea") = dataPromo.IDPromocionLinea AndAlso r("Regalo") = True)) _
                        Select r _
                        ).ToList()
                    Case EnumEntidadArticulo.Albaranes
                        drs = (From r In dtLineas _
                        Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso (Not r.IsNull("IDPromocionLinea")) AndAlso _
                        (r("IDPromocionLinea") = dataPromo.IDPromocionLinea AndAlso r("Regalo") = True AndAlso r.IsNull("IDLineaAlbaranDevolucion"))) _
                        Select r _
                        ).ToList()
                End Select

                If drs.Count > 0 Then
                    If Not drs(0)("Regalo") Then
                        drs(0)(Q) = 0
                    Else
                        ' The moved units are added to the existing gift row, and its allowance
                        ' and pending amount are recomputed and clamped at 0.
                        drs(0)(Q) += qServidaRestanteARegalar
                    End If
                    QPdtePromocionarFinal = QPdtePromocionarFinal - qServidaRestanteARegalar
                    drs(0)("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
                    drs(0)("QPendientePromocion") = drs(0)("QMaxPendientePromocion") - drs(0)(Q)

                    If CDbl(Nz(drs(0)("QPendientePromocion"), 0)) < 0 Then
                        drs(0)("QPendientePromocion") = 0
                    End If
                    QPdtePromocionarFinal = 0
                Else
                    'Crear linea regalo
                    If QPdtePromocionarFinal > 0 Then
                        ' With no gift row yet, the promotion allowance becomes the pending amount
                        ' and the new gift line gets the moved units as its quantity through
                        ' data.QPdtePromocion.
                        dataPromo.QRegaloPromocion = CInt(QPdtePromocionarFinal)
                        data.QPdtePromocion = qServidaRestanteARegalar
                        NuevaLineaRegalo(data, dataPromo)
                        QPdtePromocionarFinal = 0
                    End If
                End If
            Next

            ' Pending gift left after the loop becomes a new gift line whose quantity is whatever
            ' data.QPdtePromocion holds at that point.
            If QPdtePromocionarFinal > 0 Then
                dataPromo.QRegaloPromocion = CInt(QPdtePromocionarFinal)
                NuevaLineaRegalo(data, dataPromo)
            End If
        Else
            ' With no eligible paid row, the gift line is created directly from
            ' data.QPdtePromocion.
            If drsVnc Is Nothing OrElse drsVnc.Count = 0 Then
                NuevaLineaRegalo(data, dataPromo)
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Takes back gift when the promotion now allows less: each gift row whose allowance exceeds
    ''' QRegaloPromocion gets its allowance lowered and its quantity cut, and the removed units go
    ''' back to the first paid row of the article or to a new paid line.
    ''' </summary>
    Private Sub DesasignarRegalos(ByVal data As DataGetPromociones, ByVal dataPromo As DataPromocion, ByVal QPdtePromocionarFinal As Double, ByVal QRegalada As Double, ByVal QAsignadaSinRegalar As Double, ByVal QPdtePromocion As Double)

        Dim drs As List(Of DataRow)

        Dim dtLineas As DataTable = data.dtLineas

        Select Case data.Entidad
            Case EnumEntidadArticulo.Pedidos
                drs = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r("Regalo") = True)) _
                Select r _
                ).ToList()
            Case EnumEntidadArticulo.Albaranes
                drs = (From r In dtLineas _
                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
               (r("Regalo") = True AndAlso r.IsNull("IDLineaAlbaranDevolucion"))) _
                Select r _
                ).ToList()
        End Select

        Dim bh As BusinessHelper
        Dim sDate As String
        Dim Q As String
        General.SettingEntidad(data.Entidad, bh, sDate, Q)

        Dim RowModificada As DataRow = data.RowModificada

        If drs.Count > 0 Then
            Dim BData As New BusinessData(data.Cabecera)
            BData("Fecha") = data.Cabecera(sDate)
            If data.Entidad = EnumEntidadArticulo.Pedidos Then
                BData("Ticket") = True
            End If
            For Each dr As DataRow In drs
                Dim PendienteDescontar As Double
                ' Only rows whose stored allowance is above the new one are touched;
                ' PendienteDescontar is the negative drop, e.g. 1 - 3 = -2.
                If dr("QMaxPendientePromocion") > dataPromo.QRegaloPromocion Then
                    PendienteDescontar = CDbl(dataPromo.QRegaloPromocion - dr("QMaxPendientePromocion"))
                    dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion
                    dr("QPendientePromocion") = dr("QMaxPendientePromocion") - dr(Q)
                    ' Negative pending means the gift row now gives more than the lowered
                    ' allowance, so quantity must come off it.
                    If dr("QPendientePromocion") < 0 Then
                        Dim drsDesasignar As List(Of DataRow)
                        Select Case data.Entidad
                            Case EnumEntidadArticulo.Pedidos
                                drsDesasignar = (From r In dtLineas _
                                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
                                r("Regalo") = False) _
                                Select r _
                                ).ToList()
                            Case EnumEntidadArticulo.Albaranes
                                drsDesasignar = (From r In dtLineas _
                                Where (r.RowState <> DataRowState.Deleted AndAlso r("IDArticulo") = dataPromo.IDArticuloPromocion AndAlso _
                                r("Regalo") = False AndAlso r.IsNull("IDLineaAlbaranDevolucion")) _
                                Select r _
                                ).ToList()
                        End Select
                        If dr("QPendientePromocion") > 0 Then
                            If dr("QPendientePromocion") - Math.Abs(PendienteDescontar) > 0 Then
                            Else
                                ' La linea con PendienteDescontar solo se restará/aumentará lo que iria a parar a la nueva linea del articulo/promocion distinta del último proceso.
                                PendienteDescontar = CDbl(PendienteDescontar + dr("QPendientePromocion"))
                            End If
                        End If

                        ' Si ya haya cantidad suficiente para restar y eliminar la linea con regalo del actual
                        Dim BDataQ As New BusinessData(dr)
                        ' The gift row's quantity is cut by the size of the drop through the
                        ' business rule; e.g. a gift row of 3 with a drop of 2 becomes 1.
                        BDataQ = bh.ApplyBusinessRule(Q, dr(Q) - Math.Abs(PendienteDescontar), BDataQ, BData)
                        Dim col As DataColumn
                        For Each col In dr.Table.Columns
                            dr(col.ColumnName) = BDataQ(col.ColumnName)
                        Next
                        ' Pending is recomputed against the lowered allowance; in the example 1 -
                        ' 1 = 0.
                        dr("QPendientePromocion") = dr("QMaxPendientePromocion") - dr(Q)

                        ' Pending 0 turns the drop positive, so the 2 units are added to the paid
                        ' line; a negative pending is clamped and keeps the drop negative; a
                        ' positive one adds the pending amount to the drop.
                        If dr("QPendientePromocion") > 0 Then
                            If dr("QPendientePromocion") - Math.Abs(PendienteDescontar) > 0 Then
                            Else
                                PendienteDescontar = CDbl(PendienteDescontar + dr("QPendientePromocion"))
                            End If
                        ElseIf dr("QPendientePromocion") < 0 Then
                            dr("QPendientePromocion") = 0
                        ElseIf dr("QPendientePromocion") = 0 Then
                            PendienteDescontar = Math.Abs(PendienteDescontar)
                        End If

                        ' A gift row left with no quantity and nothing pending is removed, or
                        ' rolled back when Detached.
                        If dr(Q) = 0 AndAlso Nz(dr("QPendientePromocion"), 0) = 0 Then
                            If dr.RowState = DataRowState.Detached Then
                                dr.RejectChanges()
                            Else
                                dr.Delete()
                            End If
                        End If

                        ' The overall shortfall is reduced by the drop; e.g. -4 with a drop of 2
                        ' gives -6.
                        QPdtePromocionarFinal = CDbl(QPdtePromocionarFinal - PendienteDescontar)

                        ' The first paid row of the article absorbs the units through the business
                        ' rule and the shortfall is cleared.
                        If drsDesasignar.Count > 0 Then
                            BDataQ = New BusinessData(drsDesasignar(0))
                            BDataQ = bh.ApplyBusinessRule(Q, drsDesasignar(0)(Q) + PendienteDescontar, BDataQ, BData)
                            Dim col2 As DataColumn
                            For Each col2 In drsDesasignar(0).Table.Columns
                                drsDesasignar(0)(col2.ColumnName) = BDataQ(col2.ColumnName)
                            Next
                            QPdtePromocionarFinal = 0
                        Else
                            ' With no paid row, a new paid line gets the absolute drop only while
                            ' the shortfall is still negative.
                            If QPdtePromocionarFinal < 0 Then
                                Me.NuevaLineaNoRegalo(data, dataPromo.IDArticuloPromocion, Math.Abs(PendienteDescontar))
                                QPdtePromocionarFinal = 0
                            End If
                        End If
                    End If
                End If

            Next
        End If

    End Sub

    ''' <summary>
    ''' Zeroes every price, PVP and amount column, in both its A and B variants, so a gift line
    ''' carries no charge.
    ''' </summary>
    Private Sub PrecioRegalo(ByVal dr As DataRow)
        dr("Precio") = 0
        dr("PrecioA") = 0
        dr("PrecioB") = 0
        dr("PVP") = 0
        dr("PVPA") = 0
        dr("PVPB") = 0
        dr("Importe") = 0
        dr("ImporteA") = 0
        dr("ImporteB") = 0
        dr("ImportePVP") = 0
        dr("ImportePVPA") = 0
        dr("ImportePVPB") = 0
    End Sub

    ''' <summary>
    ''' Appends a paid line for IDArticulo with quantity Q, filled from the header and the business
    ''' rules, and runs Promociones on it when those rules give it a promotion.
    ''' </summary>
    Public Sub NuevaLineaNoRegalo(ByVal data As DataGetPromociones, ByVal IDArticulo As String, ByVal Q As Double)
        Dim bh As BusinessHelper
        Dim QCant As String
        Dim sDate As String
        Dim campoIDArticulo As String
        General.SettingEntidad(data.Entidad, bh, sDate, QCant, campoIDArticulo)

        Dim bdCabecera As New BusinessData(data.Cabecera)
        bdCabecera("Fecha") = data.Cabecera(sDate)
        If data.Entidad = EnumEntidadArticulo.Pedidos Then
            bdCabecera("Ticket") = True
        End If

        Dim BData As BusinessData
        Dim dr As DataRow
        Dim col As DataColumn

        dr = data.dtLineas.NewRow
        ' The column named by campoIDArticulo from SettingEntidad is copied from the header into
        ' the new line.
        dr(campoIDArticulo) = data.Cabecera(campoIDArticulo)
        dr("Dto1") = 0
        dr("Dto2") = 0
        dr("Dto3") = 0
        dr("UdValoracion") = 1
        dr("Regalo") = False
        dr("DtoProntoPago") = 0
        dr("Dto") = 0
        dr("IDAlmacen") = data.Cabecera("IDAlmacen")
        dr("IDTarifa") = data.Cabecera("IDTarifa")
        dr("IDCentroGestion") = data.Cabecera("IDCentroGestion")

        ' Promotion fields start empty so the line is not tied to any promotion until the business
        ' rules set one.
        dr("IDPromocion") = DBNull.Value
        dr("IDPromocionLinea") = DBNull.Value

        dr("QPendientePromocion") = DBNull.Value
        dr("QMaxPendientePromocion") = DBNull.Value

        BData = New BusinessData(dr)
        ' The article rule runs before the quantity rule so the quantity is applied to a line that
        ' already has the article's data; all resulting columns are copied back.
        BData = bh.ApplyBusinessRule("IDArticulo", IDArticulo, BData, bdCabecera)
        BData = bh.ApplyBusinessRule(QCant, Q, BData, bdCabecera)
        For Each col In dr.Table.Columns
            dr(col.ColumnName) = BData(col.ColumnName)
        Next

        If data.Entidad = EnumEntidadArticulo.Albaranes Then
            dr("IDTipoLinea") = data.TipoLineaPorDefecto
            dr("TipoLineaAlbaran") = 0
            dr("PuntosUtilizados") = 0
            dr("IDFormaPago") = data.Cabecera("IDFormaPago")
            dr("IDCondicionPago") = data.Cabecera("IDCondicionPago")
        End If

        ' The order number is the current row count plus one; DataTable.Rows.Count includes rows
        ' marked deleted but not yet accepted.
        dr("IdOrdenLinea") = data.dtLineas.Rows.Count + 1

        data.dtLineas.Rows.Add(dr)

        ' A promotion line from the business rules with at least one promotion data row triggers
        ' Promociones on the new line, which may add its gift line.
        If Nz(BData("IDPromocionLinea"), -1) <> -1 AndAlso (BData("DatosPromocion") IsNot Nothing AndAlso CType(BData("DatosPromocion"), DataTable).Rows.Count > 0) Then
            Dim Dat As New DataGetPromociones(data.Cabecera, data.dtLineas, CStr(BData("IDArticulo")), _
                                              CDbl(BData(QCant)), 0, CStr(IIf(BData.ContainsKey("IDPromocion"), _
                                                                               BData("IDPromocion") & String.Empty, String.Empty)), _
                                              CInt(IIf(BData.ContainsKey("IDPromocionLinea"), _
                                              Nz(BData("IDPromocionLinea"), -1), -1)), _
                                               CType(IIf(BData.ContainsKey("DatosPromocion"), _
                                                BData("DatosPromocion"), Nothing), DataTable), _
                                                data.TipoLineaPorDefecto, data.Entidad)

            Dat.RowModificada = dr
            Dim gp As New GestionPromociones
            gp.Promociones(Dat)
        End If
    End Sub

    ''' <summary>
    ''' Appends a gift line for the promoted article of dataPromo with data.QPdtePromocion as
    ''' quantity; nothing is added when dataPromo is Nothing or has no promotion line.
    ''' </summary>
    Public Sub NuevaLineaRegalo(ByVal data As DataGetPromociones, ByVal dataPromo As DataPromocion)
        If Not dataPromo Is Nothing AndAlso Nz(dataPromo.IDPromocionLinea, -1) <> -1 Then
            Dim bh As BusinessHelper
            Dim Q As String
            Dim sDate As String
            Dim campoIDArticulo As String
            General.SettingEntidad(data.Entidad, bh, sDate, Q, campoIDArticulo)

            Dim bdCabecera As New BusinessData(data.Cabecera)
            bdCabecera("Fecha") = data.Cabecera(sDate)
            If data.Entidad = EnumEntidadArticulo.Pedidos Then
                bdCabecera("Ticket") = True
            End If

            Dim BData As BusinessData
            Dim dr As DataRow
            Dim col As DataColumn

            dr = data.dtLineas.NewRow
            dr(campoIDArticulo) = data.Cabecera(campoIDArticulo)

            BData = New BusinessData(dr)
            ' Only the article rule runs; the quantity is written straight afterwards, and prices
            ' and amounts are then zeroed by PrecioRegalo.
            BData = bh.ApplyBusinessRule("IDArticulo", dataPromo.IDArticuloPromocion, BData, bdCabecera)
            For Each col In dr.Table.Columns
                dr(col.ColumnName) = BData(col.ColumnName)
            Next

            ' The quantity comes from data.QPdtePromocion, which callers set to the units being
            ' moved before calling.
            dr(Q) = data.QPdtePromocion
            dr("Dto") = 0
            dr("DtoProntoPago") = 0
            dr("Dto1") = 0
            dr("Dto2") = 0
            dr("Dto3") = 0
            dr("UdValoracion") = 1
            dr("Regalo") = True
            Me.PrecioRegalo(dr)

            dr("IDAlmacen") = data.Cabecera("IDAlmacen")
            dr("IDTarifa") = data.Cabecera("IDTarifa")

            dr("IDCentroGestion") = data.Cabecera("IDCentroGestion")
            Select Case data.Entidad
                Case EnumEntidadArticulo.Pedidos
                    dr("FechaEntrega") = data.Cabecera(sDate)
                Case EnumEntidadArticulo.Albaranes
                    dr("IDFormaPago") = data.Cabecera("IDFormaPago")
                    dr("IDCondicionPago") = data.Cabecera("IDCondicionPago")

                    dr("IDTipoLinea") = data.TipoLineaPorDefecto
                    dr("TipoLineaAlbaran") = 0
                    dr("PuntosUtilizados") = 0
            End Select

            ' The order number is the current row count plus one, as for paid lines.
            dr("IdOrdenLinea") = data.dtLineas.Rows.Count + 1

            dr("IDPromocion") = dataPromo.IDPromocion
            dr("IDPromocionLinea") = dataPromo.IDPromocionLinea
            ' Pending gift is allowance minus this line's quantity; e.g. allowance 2 with a
            ' quantity of 1 leaves 1 pending.
            dr("QPendientePromocion") = dataPromo.QRegaloPromocion - Nz(dr(Q), 0)
            dr("QMaxPendientePromocion") = dataPromo.QRegaloPromocion

            data.dtLineas.Rows.Add(dr)
        End If
    End Sub

End Class
