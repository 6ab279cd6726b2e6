' Sets the editing and click behaviour of the sales invoice line grid. Option Compare Text makes
' the string comparisons here case-insensitive, including the Select Case matches on column keys.
' EditingCell decides per cell whether an edit is cancelled and which button it shows, and
' refreshes Contabilizado, which Analitica later reads to open its dialog read-only. AddingRecord
' uses ValidarDatos to block a second promotion of the same article. Click dispatches button
' columns to dialogs for analytics, representatives, text and taxes, and UpdatingCell normalises
' account codes and rejects discounts over 100.
Option Compare Text

Imports Cyrinex.Expertis.Engine.DatosParaEnlace
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.Negocio
Imports Cyrinex.Expertis.Business.Financiero
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.Global
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.Validations
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Application.ERP.FactElecCorreo
Imports Janus.Windows.GridEX
Imports Cyrinex.Expertis.Business.EMCS

Partial Public Class MntoFacturaVenta
    Inherits SimpleMnto


#Region " Propiedades "

#End Region

#Region " Eventos "


    ''' <summary>
    ''' Runs before a cell edit starts; setting e.Cancel blocks the edit. Contabilizado is only
    ''' refreshed when there is header data, so with no rows it keeps its previous value.
    ''' </summary>
    Protected Overridable Sub jngLineaFactura_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles jngLineaFactura.EditingCell
        Dim bRecordsActive As Boolean = False
        If Not IsNothing(Me.CurrentData) AndAlso Me.CurrentData.Rows.Count <> 0 Then bRecordsActive = True
        With Me.jngLineaFactura
            If bRecordsActive Then
                ' Contabilizado is shared with Analitica, which passes it as SoloLectura, so the
                ' analytics dialog follows the posting state seen at the last cell edit.
                Contabilizado = Me.CurrentRow("estado") = enumfvcEstado.enumfvcEstContabilizado
            End If
            ' The condition holds when the invoice is not posted, VAT and due date are not
            ' manual, and the line is neither a promoted gift line nor a promoted line taken
            ' from a delivery-note line. In that case the per-column rules below apply.
            ' Otherwise only DescArticulo and DescRefCliente stay editable.
            If (Not (Contabilizado OrElse Me.chkIVAManual.Checked OrElse Me.chkVencimientoManual.Checked) AndAlso _
                    Not (Length(.GetValue("IDPromocion")) > 0 And .GetValue("Regalo")) AndAlso _
                    Not (Length(.GetValue("IDPromocion")) > 0 And Length(.GetValue("IDLineaAlbaran")) > 0)) Then
                ' A line without IDAlbaran was typed directly on the invoice and keeps more
                ' columns editable. A line copied from a delivery note also locks Cantidad, the
                ' internal quantities and the unit of measure.
                If Length(.GetValue("IDAlbaran")) = 0 Then
                    Select Case e.Column.Key
                        ' Select Case takes the first matching branch, so IDUDInterna is handled
                        ' here and the IDUDInterna/IDUDInterna2 branch below only acts on
                        ' IDUDInterna2.
                        Case "IDUDMedida", "IDTipoLinea", "CContable", "IDTipoIva", "IDUDInterna", "RefCliente", _
                            "IDCentroGestion", "IDConcepto"
                            e.Column.ButtonStyle = ButtonStyle.EditButton
                        Case "NObra", "CodTrabajo"
                            ' The lookup button appears on the new-record row (Row = -1) or while
                            ' the cell is still empty. An existing row with a value gets no
                            ' button, but its edit is not cancelled.
                            If (.Row <> -1 AndAlso Length(.Value(e.Column.Key)) = 0) OrElse .Row = -1 Then
                                e.Column.ButtonStyle = ButtonStyle.EditButton
                            End If
                        Case "SeguimientoTarifa"
                            e.Column.ButtonStyle = ButtonStyle.Default
                            e.Cancel = True
                        Case "Importe", "IDPedido", "IDAlbaran"
                            e.Cancel = True
                        Case "Dto", "DtoProntoPago"
                            ' The discount is locked only when the line's Especial flag is true. A
                            ' null Especial becomes 0 through Nz, so the discount stays editable.
                            e.Cancel = CBool(Nz(.Value("Especial"), 0))
                        Case "IDUDInterna", "IDUDInterna2"
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Cancel = True
                        Case "IDArticulo"
                            ' The article can only be chosen while the row is being added, from a
                            ' drop-down list. After that it is fixed.
                            If .Row <> -1 Then
                                e.Column.ButtonStyle = ButtonStyle.NoButton
                                e.Cancel = True
                            Else
                                e.Column.ButtonStyle = ButtonStyle.EditButton
                                e.Column.EditType = EditType.ComboDropDownList
                            End If
                        Case "Factor"
                            e.Cancel = True
                    End Select
                Else
                    Select Case e.Column.Key
                        Case "IDArticulo"
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Cancel = True
                        Case "NObra", "CodTrabajo"
                            If (.Row <> -1 AndAlso Length(.Value(e.Column.Key)) = 0) OrElse .Row = -1 Then
                                e.Column.ButtonStyle = ButtonStyle.EditButton
                            End If
                        Case "SeguimientoTarifa"
                            e.Column.ButtonStyle = ButtonStyle.Default
                            e.Cancel = True
                        Case "Importe", "IDPedido", "IDAlbaran", "Cantidad", "QInterna", "QInterna2"
                            e.Cancel = True
                        Case "Dto", "DtoProntoPago"
                            e.Cancel = CBool(Nz(.Value("Especial"), 0))
                        Case "IDUDInterna", "IDUDInterna2", "IDUDMedida"
                            e.Column.ButtonStyle = ButtonStyle.NoButton
                            e.Cancel = True
                        Case "Factor"
                            e.Cancel = True
                    End Select
                End If
            Else
                ' In the locked state only the two description columns can still be edited. Every
                ' other column is cancelled and its button removed.
                If e.Column.Key <> "DescArticulo" And e.Column.Key <> "DescRefCliente" Then
                    e.Cancel = True
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                End If
            End If
        End With
    End Sub

    Private Sub jngLineaFactura_AddingRecord(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles jngLineaFactura.AddingRecord
        ' The new row is rejected when ValidarDatos reports a duplicate promotion. The zero-price
        ' warning alone never cancels it.
        e.Cancel = Not Me.ValidarDatos(True)
    End Sub

    ''' <summary>
    ''' Returns False only for the promotion duplicate check. The zero-price case just shows a
    ''' warning and still returns True.
    ''' </summary>
    Protected Overridable Function ValidarDatos(ByVal AddingRecord As Boolean) As Boolean
        Dim Resultado As Boolean = True
        With Me.jngLineaFactura
            If Nz(.GetValue("Precio"), 0) = 0 And Not .GetValue("Regalo") Then
                ExpertisApp.GenerateMessage("El precio es 0, seleccione el tipo de línea correspondiente.", MessageBoxButtons.OK, MessageBoxIcon.Exclamation, ExpertisApp.Title)
            End If
            ' The check applies only to promoted lines entered on the invoice, not to lines with
            ' an IDLineaAlbaran.
            If Length(.GetValue("IDPromocion")) > 0 AndAlso Length(.GetValue("IDLineaAlbaran")) = 0 Then
                ' The filter runs on a copy of the grid's table, so setting RowFilter does not
                ' change what the grid shows.
                Dim dv As New DataView(DirectCast(.DataSource, DataTable).Copy())
                Dim f As New Filter
                Dim nValue As Integer
                f.Add(New StringFilterItem("IDPromocion", .Value("IDPromocion")))
                f.Add(New StringFilterItem("IdArticulo", .Value("IdArticulo")))
                ' The allowed match count is 0 when adding and 1 otherwise. For example, one
                ' existing row with the same IDPromocion and IdArticulo gives dv.Count = 1: that
                ' rejects a row being added but passes an edit of that same row.
                If AddingRecord Then
                    nValue = 0
                Else
                    nValue = 1
                End If
                ' Compose turns the two equality items into an ADO RowFilter expression for the
                ' DataView.
                dv.RowFilter = f.Compose(New AdoFilterComposer)
                If dv.Count > nValue Then
                    ExpertisApp.GenerateMessage( _
                            "No se puede promocionar dos veces el mismo Artículo en una misma Factura.", _
                            MessageBoxButtons.OK, MessageBoxIcon.Warning)
                    Resultado = False
                End If
            End If
        End With
        Return Resultado
    End Function

    ''' <summary>
    ''' Acts only in View state. It finds the column under the mouse and opens the dialog for the
    ''' button column clicked.
    ''' </summary>
    Protected Overridable Sub jngLineaFactura_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles jngLineaFactura.Click
        Dim gridArea As GridArea
        Dim col As GridEXColumn
        Dim bContabilizada As Boolean
        Dim bImpuestosBloqueados As Boolean

        If Me.RecordsState = UI.RecordsState.View Then

            With Me.jngLineaFactura
                gridArea = .HitTest
                If gridArea = GridArea.Cell Or gridArea = GridArea.Row Then
                    col = .ColumnFromPoint()
                    If Not IsNothing(col) Then
                        Select Case col.Key
                            Case "BotonAnalitica"
                                Me.Analitica()
                            Case "BotonRepresentante"
                                Me.Representantes()
                            Case "CopiaLineaAlbaran"
                                Me.CopiarLineaAlbaran()
                            Case "Texto"
                                Me.FormularioObservaciones()
                            Case "Impuestos"
                                ' Taxes are locked once the invoice state is anything but
                                ' NoContabilizado. They are also locked when both the VAT
                                ' declaration year and number are filled. For example, an unposted
                                ' invoice with only AñoDeclaracionIva set stays editable.
                                bContabilizada = Me.CurrentRow("Estado") <> enumContabilizado.NoContabilizado

                                bImpuestosBloqueados = bContabilizada OrElse _
                                                       (Length(CurrentRow("AñoDeclaracionIva")) > 0 AndAlso _
                                                        Length(CurrentRow("NDeclaracionIva")) > 0)

                                ' Opens the shared tax editor for this line. The entity and view
                                ' names point it at the sales invoice tax data, with
                                ' bImpuestosBloqueados controlling read-only mode.
                                CommonMembers.Impuestos(Me.jngLineaFactura, Me.CurrentRow, Me.ndImpuestos.Data, _
                                Circuito.Venta, "FacturaVentaImpuesto", "vFrmMntoFacturaVentaImpuestos", _
                                "tbFacturaVentaLinea", "FechaFactura", "IDFactura", bImpuestosBloqueados)
                        End Select
                    ElseIf Not IsNothing(.CurrentColumn) Then
                        ' When no column is found under the mouse, the grid's current column is
                        ' used instead, and only for the taxes column.
                        Select Case .CurrentColumn.Key
                            Case "Impuestos"
                                bContabilizada = Me.CurrentRow("Estado") <> enumContabilizado.NoContabilizado
                                bImpuestosBloqueados = bContabilizada OrElse _
                                                       (Length(CurrentRow("AñoDeclaracionIva")) > 0 AndAlso _
                                                        Length(CurrentRow("NDeclaracionIva")) > 0)

                                ' This path also requires saved invoice and line IDs before
                                ' opening the tax editor.
                                If Length(CurrentRow("IDFactura")) > 0 AndAlso Length(.Value("IDLineaFactura")) > 0 Then
                                    CommonMembers.Impuestos(Me.jngLineaFactura, Me.CurrentRow, Me.ndImpuestos.Data, _
                                Circuito.Venta, "FacturaVentaImpuesto", "vFrmMntoFacturaVentaImpuestos", _
                                "tbFacturaVentaLinea", "FechaFactura", "IDFactura", bImpuestosBloqueados)
                                End If
                        End Select
                    End If
                End If
            End With

        End If

    End Sub


    Public Sub Analitica()
        With Me.jngLineaFactura
            ' Needs an existing row with an article, a ledger account and a fiscal year.
            ' ComprobarAnaliticaCuentas then decides whether the account takes analytics at all.
            If Not (.Row <> -1 And Length(.Value("IDArticulo")) > 0) OrElse _
                Length(.GetValue("CContable")) <= 0 OrElse Length(CurrentRow("IDEjercicio")) <= 0 Then Exit Sub
            If Not CommonMembers.ComprobarAnaliticaCuentas(.GetValue("CContable"), _
                        CurrentRow("IDEjercicio")) Then Exit Sub
            Dim frmAnalitica As New CommonClasses.Analitica
            With frmAnalitica
                .EntityName = "FacturaVentaLinea"
                .ViewName = "tbFacturaVentaLinea"
                .jngAnalitica.EntityName = "FacturaVentaAnalitica"
                .jngAnalitica.PrimaryDataFields = "IDLineaFactura"
                .jngAnalitica.SecondaryDataFields = "IDLineaFactura"
                .jngAnalitica.ViewName = "VfrmMntoFacturaVentaAnalitica"
                .SoloLectura = Me.Contabilizado
                .IDMoneda = CurrentRow("IDMoneda")
                ' The exchange rates and date are cast straight from the header row, so a null
                ' value there throws instead of defaulting.
                .CambioA = CType(CurrentRow("CambioA"), Double)
                .CambioB = CType(CurrentRow("CambioB"), Double)
                .Fecha = CType(CurrentRow("FechaFactura"), DateTime)
                ' The dialog is limited to the analytic rows of the current invoice line.
                .FilterCriteria = New NumberFilterItem("IDLineaFactura", FilterOperator.Equal, Me.jngLineaFactura.Value("IDLineaFactura"))
                .ShowDialog()
                .Dispose()
            End With
        End With
    End Sub

    Public Sub Representantes()
        With Me.jngLineaFactura
            ' Len returns an Integer, and And with the Boolean works bitwise. The result is
            ' non-zero only when the row is not -1 and the article code is non-empty.
            If (.Row <> -1 And Len(.Value("IDArticulo") & String.Empty)) Then
                Dim DE As New BE.DataEngine
                Dim dt As DataTable
                ' Reads the article's Especial characteristic. The dialog opens only when a row is
                ' found and Especial is false, so unknown articles get no dialog.
                dt = DE.RetrieveData("vNegCaractArticulo", "Especial", _
                New StringFilterItem("IDArticulo", FilterOperator.Equal, .Value("IDArticulo")), Nothing, False)
                If Not IsNothing(dt) AndAlso dt.Rows.Count <> 0 Then
                    If Not dt.Rows(0).Item("Especial") Then
                        Dim frmRepresentantes As New CommonClasses.Representantes
                        With frmRepresentantes
                            .EntityName = "FacturaVentaLinea"
                            .NavigationFields = "IDLineaFactura"
                            .ViewName = "tbFacturaVentaLinea"
                            .jngRepresentantes.EntityName = "FacturaVentaRepresentante"
                            .jngRepresentantes.PrimaryDataFields = "IDLineaFactura"
                            .jngRepresentantes.SecondaryDataFields = "IDLineaFactura"
                            .jngRepresentantes.ViewName = "VFrmMntoFacturaVentaRepresentante"
                            .IDCliente = CurrentRow("IDCliente")
                            ' Unlike Analitica, representatives always open editable, whatever the
                            ' posting state.
                            .SoloLectura = False
                            .IDMoneda = CurrentRow("IDMoneda")
                            .Fecha = CType(CurrentRow("FechaFactura"), DateTime)
                            .FilterCriteria = New NumberFilterItem("IDLineaFactura", FilterOperator.Equal, Me.jngLineaFactura.Value("IDLineaFactura"))
                            .ShowDialog()
                            .Dispose()
                        End With
                    End If
                End If
            End If
        End With
    End Sub

    Public Sub CopiarLineaAlbaran()
        ExpertisApp.GenerateMessage("CopiarLineaAlbaran")
    End Sub

    ''' <summary>
    ''' Appending String.Empty turns a null Texto into an empty string both when seeding the dialog
    ''' and when comparing.
    ''' </summary>
    Public Sub FormularioObservaciones()
        With Me.jngLineaFactura
            Dim frmTexto As New FormularioTexto
            frmTexto.Texto = .GetValue("Texto") & String.Empty
            If frmTexto.ShowDialog = Windows.Forms.DialogResult.OK Then
                ' The ordinal comparison overrides Option Compare Text, so a change only in letter
                ' case still counts as a change and is written back. An unchanged text leaves the
                ' cell untouched.
                If Not String.Equals(.GetValue("Texto") & String.Empty, frmTexto.Texto, System.StringComparison.Ordinal) Then
                    .SetValue("Texto", frmTexto.Texto)
                End If
            End If
            frmTexto.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Checks or rewrites a value as it is committed. Setting e.Cancel keeps the user in the cell.
    ''' </summary>
    Protected Overridable Sub jngLineaFactura_UpdatingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.UpdatingCellEventArgs) Handles jngLineaFactura.UpdatingCell
        With Me.jngLineaFactura
            Select Case e.Column.Key
                Case "CContable"
                    Dim nDigitos As Integer
                    Dim ejercicio As EjercicioContable = New EjercicioContable
                    Dim sEjercicio As String = CurrentRow("IDEjercicio")
                    ' The auxiliary account length comes from the invoice's fiscal year.
                    ' PuntoPorCero expands the typed code to that many digits, and a null entry is
                    ' passed as an empty string.
                    nDigitos = ejercicio.GetNDigitosAuxiliar(sEjercicio)
                    e.Value = CommonMembers.PuntoPorCero(Nz(e.Value, String.Empty), nDigitos, sEjercicio)
                Case "Dto1", "Dto2", "Dto3", "Dto", "DtoProntoPago"
                    ' Only values above 100 are rejected, so exactly 100 is accepted. Negative
                    ' values are not checked here.
                    If e.Value > 100 Then
                        Cyrinex.Expertis.Engine.UI.ExpertisApp.GenerateMessage("El Descuento introducido no puede ser superior a 100%.", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        e.Cancel = True
                    End If
            End Select
        End With
    End Sub

#End Region

End Class
