' Wires up the wine entries and exits register grid on the declaration maintenance form, plus its
' totals grid. At load, actions are registered that open the document behind the selected row,
' open its article, or export a grid to Excel. When the grid gets focus, column defaults are
' loaded. A text dialog edits line text, and each cell edit is cancelled or set up according to
' the current row's SoloLectura flag. Because of Option Compare Text, the Select Case checks on
' column keys in this file ignore letter case.
Option Compare Text

Imports Cyrinex.Expertis.Engine.Global

Partial Public Class BdgMntoDeclaracion
    Inherits Cyrinex.Expertis.Engine.UI.SimpleMnto

    '' Campos formularios

#Region " Herencia entre Modelos y MovimientosProducto "

#Region " Acciones del grid "
    ''' <summary>
    ''' Each call binds an action key constant to a handler and an icon. All the open actions come
    ''' first, then the export action.
    ''' </summary>
    Protected Overridable Sub LoadGridActionsRegEntradasSalidasVino()
        '' Registro DAA
        GridModeloRegEntradasSalidasVino.Actions.Add( _
             cnABRIR_DAA, _
             AddressOf AccionAbrirDAARegEntradasSalidasVino, _
             Engine.UI.ExpertisApp.GetIcon("book_blue.ico"))
        GridModeloRegEntradasSalidasVino.Actions.Add( _
                         cnABRIR_ALBARAN, _
                         AddressOf AccionAbrirAlbaranRegEntradasSalidasVino, _
                         Engine.UI.ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        GridModeloRegEntradasSalidasVino.Actions.Add( _
              cnABRIR_ENTRADA_VINO, _
              AddressOf AccionAbrirEntradaVinoRegEntradasSalidasVino, _
              Engine.UI.ExpertisApp.GetIcon("data_previous.ico"))
        GridModeloRegEntradasSalidasVino.Actions.Add( _
             cnABRIR_ENTRADA_UVA, _
             AddressOf AccionAbrirEntradaUvaRegEntradasSalidasVino, _
             Engine.UI.ExpertisApp.GetIcon("shoppingbasket.ico"))
        GridModeloRegEntradasSalidasVino.Actions.Add( _
                    cnABRIR_OPERACION, _
                    AddressOf AccionAbrirOperacionRegEntradasSalidasVino, _
                    Engine.UI.ExpertisApp.GetIcon("data_replace.ico"))
        GridModeloRegEntradasSalidasVino.Actions.Add( _
                        cnABRIR_ALBARAN_COMPRA, _
                        AddressOf AccionAbrirAlbaranCompraRegEntradasSalidasVino, _
                         Engine.UI.ExpertisApp.GetIcon("xAlbaranCompra.ico"))

        GridModeloRegEntradasSalidasVino.Actions.Add( _
                            cnABRIR_MOVIMIENTO, _
                            AddressOf AccionAbrirMovimientoRegEntradasSalidasVino, _
                             Engine.UI.ExpertisApp.GetIcon("xMovimStock.ico"))

        GridModeloRegEntradasSalidasVino.Actions.Add( _
                    cnABRIR_ARTICULO, _
                    AddressOf AccionAbrirArticuloRegEntradasSalidasVino, _
                     Engine.UI.ExpertisApp.GetIcon("xArticulos.ico"))

        ' The separator sets the open-document actions apart from the export action that follows.
        GridModeloRegEntradasSalidasVino.AddSeparator()

        '' Exportar Excel
        GridModeloRegEntradasSalidasVino.Actions.Add( _
            cnABRIR_EXPORTAR_EXCEL, _
            AddressOf AccionExportarModeloRegEntradasSalidasVino, _
            Engine.UI.ExpertisApp.GetIcon("export1.ico"))

        ' The totals grid gets only the export action, under the same key constant as the detail
        ' grid.
        GridModeloRegEntradasSalidasVinoTotales.Actions.Add( _
                    cnABRIR_EXPORTAR_EXCEL, _
                    AddressOf AccionExportarModeloRegEntradasSalidasVinoTotales, _
                    Engine.UI.ExpertisApp.GetIcon("export1.ico"))

    End Sub
#End Region

#Region " Implementación de acciones "

#Region " Abrir formularios "
    Protected Overridable Sub AccionAbrirArticuloRegEntradasSalidasVino()
        ' Concatenating String.Empty turns an empty cell into an empty string, so the handler
        ' always receives text.
        AccionAbrirArticulo(GridModeloRegEntradasSalidasVino.GetValue("IDArticulo") & String.Empty)
    End Sub

    Protected Overridable Sub AccionAbrirDAARegEntradasSalidasVino()
        ' Hands over the IDDocumentoGuid cell value as is, without any conversion.
        AccionAbrirDAA(GridModeloRegEntradasSalidasVino.GetValue("IDDocumentoGuid"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranRegEntradasSalidasVino()
        ' The albarán, purchase albarán and movement openers all read IDDocumentoInt. Which
        ' document opens depends on the action chosen, not on the row.
        AccionAbrirAlbaran(GridModeloRegEntradasSalidasVino.GetValue("IDDocumentoInt"))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVinoRegEntradasSalidasVino()
        ' The wine entry, grape entry and operation openers all read the same NDocumento column.
        AccionAbrirEntradaVino(GridModeloRegEntradasSalidasVino.GetValue("NDocumento"))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUvaRegEntradasSalidasVino()
        AccionAbrirEntradaUva(GridModeloRegEntradasSalidasVino.GetValue("NDocumento"))
    End Sub

    Protected Overridable Sub AccionAbrirOperacionRegEntradasSalidasVino()
        AccionAbrirOperacion(GridModeloRegEntradasSalidasVino.GetValue("NDocumento"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraRegEntradasSalidasVino()
        AccionAbrirAlbaranCompra(GridModeloRegEntradasSalidasVino.GetValue("IDDocumentoInt"))
    End Sub

    Protected Overridable Sub AccionAbrirMovimientoRegEntradasSalidasVino()
        AccionAbrirMovimiento(GridModeloRegEntradasSalidasVino.GetValue("IDDocumentoInt"))
    End Sub

#End Region

#Region " Exportar Excel "
    Protected Overridable Sub AccionExportarModeloRegEntradasSalidasVino()

        ' Exports the detail grid. The totals grid has its own handler, so each export action
        ' covers only its own grid.
        AccionExportarExcel(GridModeloRegEntradasSalidasVino)

    End Sub
    Protected Overridable Sub AccionExportarModeloRegEntradasSalidasVinoTotales()

        AccionExportarExcel(GridModeloRegEntradasSalidasVinoTotales)

    End Sub
#End Region

#Region " Visibilidad de las acciones "
    Protected Overridable Sub VisibilidadAccionesGridModeloRegEntradasSalidasVino()

        ' Delegates to the routine shared by the form's grids, so this grid follows the same
        ' visibility rules.
        VisibilidadAccionesGridComunes(GridModeloRegEntradasSalidasVino)

    End Sub
#End Region

#End Region

    ''' <summary>
    ''' Reloads defaults on every focus, so new rows take the current mZonaVitivinicola rather than
    ''' a value captured at startup.
    ''' </summary>
    Protected Overridable Sub GridModeloRegEntradasSalidasVino_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridModeloRegEntradasSalidasVino.GotFocus
        Me.LoadDefaultValuesRegEntradasSalidasVino()
    End Sub

    ''' <summary>
    ''' The shared model defaults are applied first. The lines after them then give the quantity and
    ''' grade columns 0 and set the zone.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValuesRegEntradasSalidasVino()
        Me.LoadDefaultValuesModelo(Me.GridModeloRegEntradasSalidasVino)
        GridModeloRegEntradasSalidasVino.Columns("Cantidad").DefaultValue = 0
        GridModeloRegEntradasSalidasVino.Columns("CantidadEntrada").DefaultValue = 0
        GridModeloRegEntradasSalidasVino.Columns("CantidadSalida").DefaultValue = 0
        GridModeloRegEntradasSalidasVino.Columns("GradoAdquirido").DefaultValue = 0
        GridModeloRegEntradasSalidasVino.Columns("GradoTotal").DefaultValue = 0
        ' Reads the form field at the moment of the call, so a change to mZonaVitivinicola takes
        ' effect at the next focus.
        GridModeloRegEntradasSalidasVino.Columns("ZonaVitivinicola").DefaultValue = Me.mZonaVitivinicola

    End Sub

    Protected Overridable Sub GridModeloRegEntradasSalidasVino_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridModeloRegEntradasSalidasVino.ColumnButtonClick
        ' Only the TextoLinea button opens a dialog. Buttons on other columns do nothing here.
        Select Case e.Column.Key
            Case "TextoLinea"
                With New CommonClasses.FormularioTexto
                    .Texto = GridModeloRegEntradasSalidasVino.GetValue("TextoLinea") & String.Empty
                    ' The dialog is read-only only when there is a current row and its SoloLectura
                    ' is true. Nz makes a null flag count as False.
                    .SoloLectura = Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False)
                    .ShowDialog()
                    ' The ordinal comparison is case-sensitive despite Option Compare Text, so a
                    ' change in letter case alone is still written back. Identical text is not
                    ' written.
                    If Not String.Equals(GridModeloRegEntradasSalidasVino.GetValue("TextoLinea") & String.Empty, .Texto, System.StringComparison.Ordinal) Then
                        GridModeloRegEntradasSalidasVino.SetValue("TextoLinea", .Texto)
                    End If
                    ' A form shown with ShowDialog is not disposed when it closes, so it is
                    ' released here.
                    .Dispose()
                End With
        End Select
    End Sub

    Protected Overridable Sub GridModeloRegEntradasSalidasVino_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModeloRegEntradasSalidasVino.EditingCell
        ' Any listed column is cancelled when the current row is read-only. Columns that are not
        ' listed are left untouched.
        Select Case e.Column.Key
            Case "Fecha"
                If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.CalendarCombo
                End If
            ' For these columns, an editable row keeps whatever edit type the column already has.
            Case "TipoDocumento", "ClaseMovimiento"
                If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                End If
            ' Free-text and numeric columns are edited in a plain text box.
            Case "NDocumento", "TextoLinea", "Lote", "DescArticulo", "Cantidad", "GradoAdquirido", "GradoTotal"
                If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
            ' Lookup columns show an ellipsis button only when the row is editable. The button
            ' style stays on the column, so each edit sets it again.
            Case "IDModeloTipoMovimiento", "IDArticulo"
                If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = Janus.Windows.GridEX.ButtonStyle.Ellipsis
                    e.Column.EditType = Janus.Windows.GridEX.EditType.TextBox
                End If
            ' The variety is picked from a multi-column combo when the row is editable.
            Case "IDVariedad"
                If Me.CurrentRow IsNot Nothing AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = Janus.Windows.GridEX.EditType.MultiColumnCombo
                End If
        End Select
    End Sub

#End Region

End Class
