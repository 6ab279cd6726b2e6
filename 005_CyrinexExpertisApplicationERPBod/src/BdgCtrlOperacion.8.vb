' Vets a row being added to the operation's origin or destination grid and fills in its derived
' values before the grid accepts it. The adding handler runs a chain of overridable Cancel checks;
' each shows its own message and returns True to veto the row, and a check that reaches its end
' without a Return yields False. Once the row passes, the handler gives the line an ID, works out
' its QDeposito, and, for destination rows, sets the IDVino, occupancy and imputations according
' to the selected operation type's TipoMovimiento.
Option Compare Text
Imports Cyrinex.Expertis.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessProcesses
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum

Imports Cyrinex.Expertis.Business.Obra
Imports Cyrinex.Expertis.Application.ERP.GlobalActions
Imports System.ComponentModel
Imports Cyrinex.Expertis.Engine.JSL
Imports Cyrinex.Expertis.Business
Imports System.Linq
Partial Public Class BdgCtrlOperacion
    Inherits System.Windows.Forms.UserControl

#Region "Constructor"

    ''' <summary>
    ''' The first four checks stop at the first failure, so the user sees at most one of their
    ''' messages.
    ''' </summary>
    Protected Overridable Sub AddingRecordOrigenDestino(ByVal sender As Object, ByVal e As ComponentModel.CancelEventArgs)
        e.Cancel = CancelDepositoNoIndicado(CType(sender, Grid))
        If Not e.Cancel Then e.Cancel = CancelCantidadCero(CType(sender, Grid))
        If Not e.Cancel Then e.Cancel = CancelArticuloNoIndicado(CType(sender, Grid))
        If Not e.Cancel Then e.Cancel = CancelArticuloBodega(CType(sender, Grid))

        ' These three checks all run even after one fails, so more than one message can appear.
        ' They only make sense once an article is known.
        If Not e.Cancel AndAlso Length(sender.GetValue("IDArticulo")) > 0 Then

            If CancelVinoRepetidoGrid(CType(sender, Grid), Guid.Empty) Then e.Cancel = True
            If CancelVinoRepetidoOperacion(CType(sender, Grid)) Then e.Cancel = True
            If CancelFechaOperacion(CType(sender, Grid)) Then e.Cancel = True

        End If

        If Not e.Cancel Then

            ' The line ID is set only once and then kept, so editing the row again does not
            ' replace it.
            If IsDBNull(sender.Value(Me.FieldIDLineaOperacionVino)) Then
                sender.SetValue(Me.FieldIDLineaOperacionVino, Guid.NewGuid)
            End If

            'Recalcular qmaterial
            If (Length(sender.GetValue("QDeposito")) = 0) AndAlso _
              (Length(sender.GetValue("IDArticulo")) > 0) AndAlso _
              (Length(sender.GetValue("Cantidad")) > 0) AndAlso _
              (Length(sender.GetValue("IDDeposito")) > 0) AndAlso _
              (Length(sender.GetValue("IDUdMedida")) > 0) Then

                ' QDeposito is filled only when it is empty and article, quantity, deposit and
                ' unit are all known. A value the user has already entered is never recalculated.
                Dim StArgs As New BdgGeneral.StGetQDeposito
                Dim QMaterial As Double

                StArgs.IDArticulo = sender.GetValue("IDArticulo")
                StArgs.IDDeposito = sender.GetValue("IDDeposito")
                StArgs.IDUdMedida = sender.GetValue("IDUdMedida")
                StArgs.Cantidad = CDbl(sender.GetValue("Cantidad"))

                QMaterial = ExpertisApp.ExecuteTask(Of BdgGeneral.StGetQDeposito, Double)(AddressOf BdgGeneral.GetQDeposito, StArgs)

                ' The new QDeposito goes through the grid's business rules, with the old value
                ' passed as the previous one, rather than being written straight into the cell.
                sender.InvokeBusinessRules("QDeposito", QMaterial, sender.GetValue("QDeposito"))

                If sender.Name = GrdOperacionDestino.Name Then
                    ' The first argument is the grid's quantity read after the business rules have
                    ' run. The second is the quantity that was sent to GetQDeposito.
                    RecalcularQMaterial(sender.GetValue("Cantidad"), StArgs.Cantidad, CType(sender, Grid))
                End If

            End If

            If sender.Name = GrdOperacionDestino.Name Then

                Dim IDNewVino As Guid
                ' The movement type is taken from the row currently selected in the operation-type
                ' combo. That row must therefore be set before destination lines are added.
                Dim TipoMov As TipoMovimiento = CType(AdvIDTipoOperacion.SelectedRow()("TipoMovimiento"), TipoMovimiento)

                Select Case TipoMov
                    ' A transfer or warehouse order moves an existing wine, so the destination row
                    ' must already carry its IDVino. If it has none, the row is rejected and
                    ' IDNewVino stays Guid.Empty.
                    Case TipoMovimiento.Traslado, TipoMovimiento.OrdenAlmacen
                        If IsDBNull(sender.GetValue("IDVino")) Then
                            e.Cancel = True
                        Else
                            IDNewVino = CType(sender.GetValue("IDVino"), Guid)
                        End If
                    Case Else
                        ' Every other movement type creates a new wine, so the row gets a fresh
                        ' IDVino.
                        IDNewVino = Guid.NewGuid
                        sender.SetValue("IDVino", IDNewVino)
                End Select

                ' A Guid.Empty here means the row was just rejected, so no occupancy or
                ' imputations are produced for it.
                If Not IDNewVino.Equals(Guid.Empty) Then

                    ' Warehouse orders skip occupancy, imputations and re-enabling the grid.
                    If Not (TipoMov = TipoMovimiento.OrdenAlmacen) Then
                        sender.SetValue("Ocupacion", GetOcupacion(CType(sender.GetValue("IDVino"), Guid), CType(sender, Grid), Nothing))
                        If sender.Name = GrdOperacionDestino.Name Then
                            GenerarImputacionesLinea(CType(sender.GetRow.DataRow, DataRowView).Row)
                        End If
                        Me.EnableGrid(CType(sender, Grid), True)
                    End If
                End If
            End If
        End If
        ' Origin rows are never accepted without an IDLineaOperacionVino. This is checked whatever
        ' the earlier checks decided.
        If sender.Name = GrdOperacionOrigen.Name Then
            If IsDBNull(sender.Value(FieldIDLineaOperacionVino)) Then
                e.Cancel = True
            End If
        End If
    End Sub

    Protected Overridable Function CancelDepositoNoIndicado(ByVal Grid As Grid) As Boolean
        If Length(Grid.GetValue("IDDeposito")) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un Depósito", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
    End Function
    Protected Overridable Function CancelCantidadCero(ByVal Grid As Grid) As Boolean
        ' The zero-quantity rule applies only when the operation class is Traslado. For every
        ' other class this check passes.
        If ClaseOperacion <> BdgClaseOperacion.Traslado Then Exit Function
        If Nz(Grid.GetValue("Cantidad"), Nothing) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar una Cantidad", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
    End Function
    Protected Overridable Function CancelArticuloNoIndicado(ByVal Grid As Grid) As Boolean
        If Length(Grid.GetValue("IDArticulo")) = 0 Then
            ExpertisApp.GenerateMessage("Debe indicar un Artículo", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If
    End Function

    Protected Overridable Function CancelArticuloBodega(ByVal Grid As Grid) As Boolean
        ' A failed article check vetoes the row without showing a message here.
        If Not (ExpertisApp.ExecuteTask(Of String, Boolean)(AddressOf BdgVino.ValidarArticuloVino, CStr(Grid.GetValue("IDArticulo")))) Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Checks whether another row in the same grid has the same deposit, article and lot. The
    ''' grid's Name decides which message is shown.
    ''' </summary>
    Protected Overridable Function CancelVinoRepetidoGrid(ByVal Grid As Grid, ByVal IDVinoExcluir As Guid) As Boolean
        'comparar si el Vino es el mismo en la tabla del Grid
        Dim IsNewRow As Boolean = Not IsDBNull(IDVinoExcluir) AndAlso CType(Grid.DataSource, DataTable).Columns.Contains("IDVino")

        Dim ColIDVino As DataColumn = CType(Grid.DataSource, DataTable).Columns("IDVino")
        Dim LstRows As List(Of DataRow)
        If Not IsNewRow Then
            ' This branch filters on the IDVino column and is taken only when the table has no
            ' such column.
            LstRows = CType(Grid.DataSource, DataTable).AsEnumerable.Where(Function(Fila) CType(Fila.Item(ColIDVino), Guid) = IDVinoExcluir).ToList
        ElseIf CType(Grid.DataSource, DataTable).Columns.Contains("IDVino") Then
            ' Deleted lines and the line being checked are left out.
            Dim Actual As DataRowView = TryCast(Grid.GetRow.DataRow, DataRowView)
            ' Each value is compared as a string, so a DBNull lot equals an empty one. For
            ' example, two rows with deposit D1, article A and no lot count as duplicates.
            LstRows = CType(Grid.DataSource, DataTable).AsEnumerable.Where(Function(Fila) Fila.RowState <> DataRowState.Deleted AndAlso (Actual Is Nothing OrElse Fila IsNot Actual.Row) AndAlso _
                                                                                   Convert.ToString(Fila.Item("IDDeposito")) = Convert.ToString(Grid.GetValue("IDDeposito")) AndAlso _
                                                                                   Convert.ToString(Fila.Item("IDArticulo")) = Convert.ToString(Grid.GetValue("IDArticulo")) AndAlso _
                                                                                   Convert.ToString(Fila.Item("Lote")) = Convert.ToString(Grid.GetValue("Lote"))).ToList
        End If

        If Not LstRows Is Nothing AndAlso LstRows.Count > 0 Then

            If Grid.Name = GrdOperacionDestino.Name Then
                ExpertisApp.GenerateMessage("Ya hay un Destino con este Depósito, Artículo y Lote.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                ExpertisApp.GenerateMessage("Ya hay un Origen con este Depósito, Artículo y Lote.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
            Return True
        End If

    End Function

    Protected Overridable Function CancelFechaOperacion(ByVal Grid As Grid) As Boolean

        ' Destination rows always pass the date check.
        If Grid.Name = Me.GrdOperacionDestino.Name Then Exit Function

        If Grid.Columns.Contains("Fecha") AndAlso Length(Grid.GetValue("Fecha")) > 0 Then
            ' The row's date is validated against the date of the operation's current record, and
            ' the result is inverted so that a failed validation vetoes the row.
            Dim StArgs As New ProcesoBdgOperacion.StValidarFechaOperacion(Grid.Value("Fecha"), CType(CurrentRow.Item("Fecha"), Date))

            Return Not ExpertisApp.ExecuteTask(Of ProcesoBdgOperacion.StValidarFechaOperacion, Boolean)(AddressOf ProcesoBdgOperacion.ValidarFechaOperacion, StArgs)
        Else
            ' A row without a date, or a grid without a Fecha column, is always rejected.
            ExpertisApp.GenerateMessage("Debe indicar una Fecha en el {0}.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, IIf(Grid.Name = Me.GrdOperacionOrigen.Name, ExpertisApp.Traslate("Origen"), ExpertisApp.Traslate("Destino")))
            Return True
        End If

    End Function

    ''' <summary>
    ''' Checks whether the same deposit, article and lot already sit on the opposite side of the
    ''' operation. A destination row is compared with the origin grid and an origin row with the
    ''' destination grid.
    ''' </summary>
    Protected Overridable Function CancelVinoRepetidoOperacion(ByVal Grid As Grid) As Boolean

        Dim ListaDePosiciones As List(Of DataRow)
        Dim DT As DataTable

        Select Case Grid.Name
            Case Me.GrdOperacionDestino.Name

                If Not Me.GrdOperacionOrigen.DataSource Is Nothing Then
                    ' The opposite grid's table is copied, so filtering it cannot touch the rows
                    ' that grid is bound to. If that grid has no data source, nothing can clash
                    ' and the check passes.
                    DT = CType(Me.GrdOperacionOrigen.DataSource, DataTable).Copy
                Else : Exit Function
                End If

            Case Me.GrdOperacionOrigen.Name
                If Not Me.GrdOperacionDestino.DataSource Is Nothing Then
                    DT = CType(Me.GrdOperacionDestino.DataSource, DataTable).Copy
                Else : Exit Function
                End If


        End Select

        ' Deposit and article are compared as strings and the lot through Convert.ToString, so a
        ' missing lot matches a missing lot.
        ListaDePosiciones = DT.AsEnumerable.Where(Function(fila) CBool((CType(fila.Item("IDDeposito"), String) = CType(Grid.GetValue("IDDeposito"), String)) AndAlso _
                                                                       (CType(fila.Item("IDArticulo"), String) = CType(Grid.GetValue("IDArticulo"), String)) AndAlso _
                                                                       (Convert.ToString(fila.Item("Lote")) = Convert.ToString(Grid.GetValue("Lote"))) _
                                                                            )).ToList


        If Not ListaDePosiciones Is Nothing AndAlso ListaDePosiciones.Count > 0 Then
            ExpertisApp.GenerateMessage("El mismo Depósito, Artículo y Lote no puede estar en Origen y Destino.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Return True
        End If

        Return False

    End Function


#End Region

End Class
