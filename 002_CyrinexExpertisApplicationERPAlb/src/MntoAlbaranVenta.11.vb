' Validates the current line of GridLineaAlbaran before it is saved, warning the user and
' returning False when the line must be rejected. ValidarDatos runs its checks in turn: price,
' serial numbers, second-unit quantity and duplicate promotions. A failed check sets fValida to
' False without stopping, so one line can raise several warnings. For serial-numbered articles it
' first asks ValidarNumerosSerie whether the served quantity agrees in sign with the other serial
' lines, then sets up and opens the MSeries dialog according to the sign of QInterna. Text compare
' mode makes string comparisons in the file case-insensitive.
Option Compare Text
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.DA
Imports System.Data.SqlClient
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Business.FA
Imports Cyrinex.Expertis.Engine.CL
Imports Cyrinex.Expertis.Engine.UI
Imports System.Windows.Forms
Imports Cyrinex.Expertis.Business.CM
Imports Cyrinex.Expertis.Business.GE
Imports Cyrinex.Expertis.Business.BO
Imports Cyrinex.Expertis.Business.FI
Imports Cyrinex.Expertis.Business.BE
Imports Cyrinex.Expertis.Engine.Odt
Imports ModosPagoCobro = Cyrinex.Expertis.Application.ERP.CommonClasses.ModosPagoCobro

Partial Public Class MntoAlbaranVenta
    Inherits SimpleMnto

#Region "Miembros"

#End Region

#Region "Enumeraciones"

#End Region
#Region "Variables"

#End Region

#Region "Eventos"

    ''' <summary>
    ''' AddingRecord only changes the duplicate-promotion threshold; every other check reads the
    ''' grid's current row.
    ''' </summary>
    Private Function ValidarDatos(ByVal AddingRecord As Boolean) As Boolean

        Dim fValida As Boolean = True

        With GridLineaAlbaran

            'Validamos que el Precio de los Servicios sea distinto de 0
            If Nz(.GetValue("Precio"), 0) = 0 AndAlso Not Nz(.GetValue("Regalo"), False) Then

                ' This is only a warning: a zero price on a non-gift line leaves fValida
                ' unchanged.
                ExpertisApp.GenerateMessage("El precio es 0, seleccione el tipo de línea correspondiente.", _
                                            MessageBoxButtons.OK, MessageBoxIcon.Warning, ExpertisApp.Title())

            End If

            If CBool(Nz(.GetValue("NSerieObligatorio"), False)) Then

                If ValidarNumerosSerie() Then

                    ' A serial-numbered line with a Lote must move exactly one unit. QInterna 2
                    ' with a Lote is rejected here, while 1 or -1 falls through to the Lote branch
                    ' below and is accepted.
                    If .GetValue("QInterna") <> 1 AndAlso .GetValue("QInterna") <> -1 AndAlso Length(.GetValue("Lote")) > 0 Then

                        ExpertisApp.GenerateMessage("La cantidad interna debe ser la unidad para un artículo con número de serie.", _
                                          MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        fValida = False

                    ElseIf .GetValue("QInterna") <> 0 AndAlso Length(.GetValue("Lote")) = 0 Then
                        ' A negative quantity offers serials marked Baja, counts them in reception
                        ' mode and searches every warehouse.
                        If .GetValue("QInterna") < 0 Then
                            MSeries.ValorPorDefectoSeleccionEstado = "0"
                            MSeries.Filtro.Clear()
                            MSeries.Filtro.Add(New BooleanFilterItem("Baja", True))
                            MSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Recepción
                            MSeries.UsarColumnaSeleccion = True
                            MSeries.FiltroPorAlmacen = False
                        ElseIf .GetValue("QInterna") > 0 Then
                            ' Para Albaranes de Entrada y ventas
                            '#NUMERO SERIE
                            'Llamar a Formulario de NUMERO DE SERIE             
                            MSeries.Filtro.Clear()
                            ' A positive quantity offers only available serials. Deposit albaranes
                            ' count as reception with default state "0", others as shipment with
                            ' state "4", and both are limited to the line's warehouse.
                            If CurrentRow("IDTipoAlbaran") = MUdtTipoAlbaran.Deposito Then
                                MSeries.ValorPorDefectoSeleccionEstado = "0"
                                MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                MSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Recepción
                            Else
                                MSeries.ValorPorDefectoSeleccionEstado = "4"
                                MSeries.Filtro.Add(New BooleanFilterItem("Disponible", True))
                                MSeries.ModoRecuentoSalidas = CommonClasses.Shared.ModoRecuentoSalidas.Envio
                            End If
                            MSeries.FiltroPorAlmacen = True
                            MSeries.UsarColumnaSeleccion = True
                        End If
                        ' The dialog opens only when the line already has an IDLineaAlbaran, and
                        ' without one this branch passes the line. Closing the dialog with
                        ' anything other than OK rejects the line.
                        If Length(.GetValue("IDLineaAlbaran")) > 0 Then
                            If MSeries.ShowDialog(.GetValue("IDLineaAlbaran")) <> DialogResult.OK Then fValida = False
                        End If
                        Me.mDtGridLineas = CType(Me.GridLineaAlbaran.DataSource, DataTable)
                    ElseIf .GetValue("QInterna") <> 0 AndAlso Length(.GetValue("Lote")) > 0 Then
                        fValida = True
                    Else
                        ' This is reached when QInterna is 0, so a serial-numbered line with no
                        ' quantity is always rejected.
                        ExpertisApp.GenerateMessage("La especificación de los números de serie es obligatoria.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        fValida = False
                    End If
                Else
                    ExpertisApp.GenerateMessage("No se permiten introducir más numeros de serie a este albarán si son de signo contrario a las lineas ya introducidas en al albarán.", _
                                                MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    fValida = False
                End If
            Else
                ' With double-unit stock, an article that has a second unit and is managed neither
                ' by lots nor by serials must carry a nonzero QInterna2.
                If Me.mblnStkDobleUnidad AndAlso Length(.Value("IDUDInterna2")) > 0 AndAlso Not Nz(.Value("GestionStockPorLotes"), False) _
                   AndAlso Not Nz(.Value("NSerieObligatorio"), False) Then
                    If Nz(.Value("QInterna2"), 0) = 0 Then
                        ExpertisApp.GenerateMessage("Debe introducir la Cantidad Interna en la Segunda Unidad.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        fValida = False
                    End If
                End If
            End If

            ' Promotions entered directly on the albarán are checked for duplicates, while lines
            ' carrying an IDLineaPedido skip the check.
            If Length(.GetValue("IDPromocion")) > 0 AndAlso Length(.GetValue("IDLineaPedido")) = 0 Then
                Dim dv As New DataView(CType(.DataSource, DataTable).Copy)
                Dim fil As New Filter
                fil.Add(New StringFilterItem("IDPromocion", .Value("IDPromocion")))
                fil.Add(New StringFilterItem("IdArticulo", .Value("IdArticulo")))

                dv.RowFilter = fil.Compose(New AdoFilterComposer)

                ' The threshold allows for the edited line's own row when not adding. For example,
                ' two matching rows while editing gives 2 > 1 and fails, and one existing match
                ' while adding gives 1 > 0 and fails.
                Dim MinCont As Integer
                If AddingRecord = True Then
                    MinCont = 0
                Else
                    MinCont = 1
                End If

                If dv.Count > MinCont Then
                    ExpertisApp.GenerateMessage("No se puede promocionar dos veces el mismo Artículo en un mismo Albarán.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    fValida = False
                End If
            End If

        End With

        Return fValida
    End Function

    ''' <summary>
    ''' Compares the current line's QServida with every row sharing its NserieObligatorio flag and
    ''' returns False on the first opposite sign, e.g. current -2 against an existing 3. A zero on
    ''' either side never conflicts, and an empty selection returns True.
    ''' </summary>
    Private Function ValidarNumerosSerie() As Boolean

        Dim lDelFil As New Filter
        lDelFil.Add(New BooleanFilterItem("NserieObligatorio", GridLineaAlbaran.Value("NserieObligatorio")))
        Dim lDataRows As DataRow
        For Each lDataRows In CType(GridLineaAlbaran.DataSource, DataTable).Select(lDelFil.Compose(New AdoFilterComposer))
            If GridLineaAlbaran.GetValue("QServida") < 0 AndAlso _
            lDataRows("QServida") > 0 Then
                Return False
            ElseIf GridLineaAlbaran.GetValue("QServida") > 0 AndAlso _
            lDataRows("QServida") < 0 Then
                Return False
            End If

        Next lDataRows
        Return True
    End Function

#End Region

End Class
