' Backs the action menus, default values and cell-edit rules of three grids on the declaration
' maintenance form: INFOVI, the bottling register (RegEmbotellado) and the practice process
' register (RegProcesoPractica). Each menu action reads a key column from the current row of its
' grid and passes it to a shared opener such as AccionAbrirDAA or AccionAbrirAlbaran, and each
' export action passes the whole grid to AccionExportarExcel. GotFocus handlers reapply the column
' defaults before the user can add rows. EditingCell handlers cancel edits on rows whose
' SoloLectura flag is true and otherwise pick the editor for the column. Option Compare Text makes
' the Select Case matches on column keys case-insensitive.
Option Compare Text
Imports Lornezo.Business.BodegaModelos
Imports Lornezo.Business.General
Imports Cyrinex.Expertis.Engine
Imports Cyrinex.Expertis.Engine.BE
Imports Cyrinex.Expertis.Engine.BE.BusinessEngine
Imports Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Engine.UI
Imports Cyrinex.Expertis.Application.ERP.CommonClasses
Imports Cyrinex.Expertis.Business.General.Calendario
Imports E = Cyrinex.Expertis.Business
Imports EC = Cyrinex.Expertis.Engine.Enumerations
Imports Cyrinex.Expertis.Business.Bodega
Imports Cyrinex.Expertis.Business.BusinessEnum
Imports Cyrinex.Expertis.Business.BodegaSilicie
Imports Janus.Windows.GridEX
Imports Expertis.IntegracionOffice
Imports Cyrinex.Expertis.Business.BodegaCuadernoCampo
Imports Lornezo.Business.BodegaModelos.Espana
Partial Public Class BdgMntoDeclaracion
    Inherits SimpleMnto

#Region "Constantes"

#End Region


#Region "Grid de Modelo INFOVI"

    Protected Overridable Sub AccionAbrirArticuloINFOVI()
        ' String.Empty is appended as in the bottling grid, so an empty IDArticulo cell
        ' passes an empty code to CStr.
        AccionAbrirArticulo(CStr(Me.GridModeloINFOVI.GetValue("IDArticulo") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirDAAINFOVI()
        ' The GUID cell is passed as the raw object with no conversion, so AccionAbrirDAA receives
        ' whatever the cell holds, including an empty value.
        AccionAbrirDAA(Me.GridModeloINFOVI.GetValue("IDDocumentoGuid"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranINFOVI()
        ' Unlike the article actions, this one has no String.Empty fallback, so the row must hold
        ' a numeric IDDocumentoInt for CInt to succeed.
        AccionAbrirAlbaran(CInt(Me.GridModeloINFOVI.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVinoINFOVI()
        ' NDocumento serves several document kinds. It is converted to Integer for wine entries,
        ' but passed as a String to the grape-entry and operation openers below.
        AccionAbrirEntradaVino(CInt(Me.GridModeloINFOVI.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUvaINFOVI()
        AccionAbrirEntradaUva(CStr(Me.GridModeloINFOVI.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirOperacionINFOVI()
        AccionAbrirOperacion(CStr(Me.GridModeloINFOVI.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraINFOVI()
        AccionAbrirAlbaranCompra(CInt(Me.GridModeloINFOVI.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirMovimientoINFOVI()
        AccionAbrirMovimiento(CInt(Me.GridModeloINFOVI.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionExportarModeloINFOVI()
        AccionExportarExcel(GridModeloINFOVI)
    End Sub

    Protected Overridable Sub AccionExportarTotalesModeloINFOVI()
        AccionExportarExcel(GridModeloINFOVITotales)
    End Sub

    Protected Overridable Sub VisibilidadAccionesGridModeloINFOVI()
        VisibilidadAccionesGridComunes(GridModeloINFOVI)
    End Sub


    ''' <summary>
    ''' The defaults are reapplied every time the grid receives focus, so rows added afterwards pick
    ''' up the current values from LoadDefaultValuesModelo.
    ''' </summary>
    Protected Overridable Sub gridModeloINFOVI_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridModeloINFOVI.GotFocus
        LoadDefaultValuesINFOVI()
    End Sub

    ''' <summary>
    ''' Runs the shared model defaults first and then adds the defaults that only the INFOVI columns
    ''' need.
    ''' </summary>
    Protected Overridable Sub LoadDefaultValuesINFOVI()
        LoadDefaultValuesModelo(Me.GridModeloINFOVI)

        ' Grado and Cantidad start at 0 rather than empty, so a newly added row already holds a
        ' numeric value in both columns.
        Me.GridModeloINFOVI.Columns!Grado.DefaultValue = 0
        Me.GridModeloINFOVI.Columns!Cantidad.DefaultValue = 0
    End Sub

    ''' <summary>
    ''' Every branch first checks the row's SoloLectura flag. Nz maps a null flag to False, and the
    ''' check is skipped when there is no current row, so in both cases the cell stays editable.
    ''' </summary>
    Protected Overridable Sub gridModeloINFOVI_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModeloINFOVI.EditingCell
        Select Case e.Column.Key
            Case "Fecha"
                ' For example, a row with SoloLectura = True cancels the date edit. Any other row
                ' gets a calendar drop-down for Fecha.
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = EditType.CalendarCombo
                End If
            ' Read-only rows are blocked here, but the editor type is left as the grid already has
            ' it configured, because the Else branch sets nothing.
            Case "TipoDocumento", "ClaseMovimiento"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                End If
            Case "NDocumento", "Cantidad", "Grado", "CIF", "RazonSocial", "SYNOLOR"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = EditType.TextBox
                End If
            ' ButtonStyle belongs to the column, not the row. A read-only row removes the button,
            ' and the Else branch has to set it again, or the button would stay hidden on editable
            ' rows after a read-only row was visited.
            Case "IDModeloTipoMovimiento", "ClaveDeclaracion"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                Else
                    ' The style is set from a numeric value cast to ButtonStyle rather than from a
                    ' named member.
                    e.Column.ButtonStyle = CType(3, ButtonStyle)
                    e.Column.EditType = EditType.TextBox
                End If
        End Select
    End Sub

#End Region

#Region "Grid de Modelo Entradas"

    ''' <summary>
    ''' The bottling grid gets only the shared enum lists and no grid-specific ones.
    ''' </summary>
    Protected Overridable Sub LoadEnumsRegEmbotellado()
        LoadEnumsComunes(GridModeloRegEmbotellado)

    End Sub

    ''' <summary>
    ''' Actions appear in the grid's menu in the order they are added. The separators split the menu
    ''' into document openers, origin and destination articles, and export.
    ''' </summary>
    Protected Overridable Sub LoadGridActionsRegEmbotellado()
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAARegEmbotellado, ExpertisApp.GetIcon("book_blue.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaranRegEmbotellado, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVinoRegEmbotellado, ExpertisApp.GetIcon("data_previous.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUvaRegEmbotellado, ExpertisApp.GetIcon("shoppingbasket.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacionRegEmbotellado, ExpertisApp.GetIcon("data_replace.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompraRegEmbotellado, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimientoRegEmbotellado, ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.GridModeloRegEmbotellado.AddSeparator()
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ARTICULO_ORIGEN, AddressOf AccionAbrirArticuloOrigenRegEmbotellado, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_ARTICULO_DESTINO, AddressOf AccionAbrirArticuloDestinoRegEmbotellado, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridModeloRegEmbotellado.AddSeparator()
        Me.GridModeloRegEmbotellado.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModeloRegEmbotellado, ExpertisApp.GetIcon("export1.ico"))
        ' The totals grid gets only the export action, because its rows have no document or
        ' article keys to open.
        Me.GridModeloRegEmbotelladoTotales.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModeloRegEmbotelladoTotales, ExpertisApp.GetIcon("export1.ico"))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloOrigenRegEmbotellado()
        ' The origin and destination article actions differ only in the column they read. Each
        ' appends String.Empty so that an empty cell still yields a string.
        AccionAbrirArticulo(CStr(Me.GridModeloRegEmbotellado.GetValue("IDArticuloOrigen") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloDestinoRegEmbotellado()
        AccionAbrirArticulo(CStr(Me.GridModeloRegEmbotellado.GetValue("IDArticuloDestino") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirDAARegEmbotellado()
        AccionAbrirDAA(Me.GridModeloRegEmbotellado.GetValue("IDDocumentoGuid"))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranRegEmbotellado()
        AccionAbrirAlbaran(CInt(Me.GridModeloRegEmbotellado.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaVinoRegEmbotellado()
        ' This grid uses the same NDocumento convention as INFOVI: Integer for wine entries and
        ' String for grape entries and operations.
        AccionAbrirEntradaVino(CInt(Me.GridModeloRegEmbotellado.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirEntradaUvaRegEmbotellado()
        AccionAbrirEntradaUva(CStr(Me.GridModeloRegEmbotellado.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirOperacionRegEmbotellado()
        AccionAbrirOperacion(CStr(Me.GridModeloRegEmbotellado.GetValue("NDocumento")))
    End Sub

    Protected Overridable Sub AccionAbrirAlbaranCompraRegEmbotellado()
        AccionAbrirAlbaranCompra(CInt(Me.GridModeloRegEmbotellado.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionAbrirMovimientoRegEmbotellado()
        AccionAbrirMovimiento(CInt(Me.GridModeloRegEmbotellado.GetValue("IDDocumentoInt")))
    End Sub

    Protected Overridable Sub AccionExportarModeloRegEmbotellado()
        AccionExportarExcel(GridModeloRegEmbotellado)
    End Sub

    Protected Overridable Sub AccionExportarModeloRegEmbotelladoTotales()
        AccionExportarExcel(GridModeloRegEmbotelladoTotales)
    End Sub

    Protected Overridable Sub VisibilidadAccionesGridModeloRegEmbotellado()

        VisibilidadAccionesGridComunes(GridModeloRegEmbotellado)
    End Sub


    ''' <summary>
    ''' Same pattern as the INFOVI grid: the defaults are refreshed on each focus so new bottling
    ''' rows start with zero quantities.
    ''' </summary>
    Protected Overridable Sub gridModeloRegEmbotellado_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles GridModeloRegEmbotellado.GotFocus
        LoadDefaultValuesRegEmbotellado()
    End Sub

    Protected Overridable Sub LoadDefaultValuesRegEmbotellado()
        LoadDefaultValuesModelo(Me.GridModeloRegEmbotellado)

        ' Both origin and destination quantities default to 0, so a new row never has one side
        ' empty while the other is numeric.
        Me.GridModeloRegEmbotellado.Columns!CantidadOrigen.DefaultValue = 0
        Me.GridModeloRegEmbotellado.Columns!CantidadDestino.DefaultValue = 0

    End Sub

    ''' <summary>
    ''' Only the TextoLinea column reacts to its button. It opens a modal text editor that is seeded
    ''' with the current cell text and is read-only when the row's SoloLectura flag is set.
    ''' </summary>
    Protected Overridable Sub gridModeloRegEmbotellado_ColumnButtonClick(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.ColumnActionEventArgs) Handles GridModeloRegEmbotellado.ColumnButtonClick
        Select Case e.Column.Key
            Case "TextoLinea"
                Dim objForm As New FormularioTexto
                objForm.Texto = CStr(Me.GridModeloRegEmbotellado.GetValue("TextoLinea") & String.Empty)
                objForm.SoloLectura = Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False)

                ' ShowDialog blocks until the editor closes, so objForm.Texto already holds the
                ' final text when the comparison below runs.
                objForm.ShowDialog()

                ' The ordinal comparison is not affected by Option Compare Text, so a change in
                ' letter case alone still counts as a change. An unchanged text leaves the cell
                ' untouched.
                If Not String.Equals(Me.GridModeloRegEmbotellado.GetValue("TextoLinea") & String.Empty, objForm.Texto, System.StringComparison.Ordinal) Then
                    Me.GridModeloRegEmbotellado.SetValue("TextoLinea", objForm.Texto)
                End If
                ' A form shown with ShowDialog is not disposed when it closes, so it is released
                ' here explicitly.
                objForm.Dispose()
        End Select

    End Sub

    ''' <summary>
    ''' The same read-only rules apply as in the INFOVI handler. Free-text and quantity columns,
    ''' including TextoLinea, get a plain text box when editable.
    ''' </summary>
    Protected Overridable Sub GridModeloRegEmbotellado_EditingCell(ByVal sender As Object, ByVal e As Janus.Windows.GridEX.EditingCellEventArgs) Handles GridModeloRegEmbotellado.EditingCell
        Select Case e.Column.Key
            Case "Fecha"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = EditType.CalendarCombo
                End If
            Case "TipoDocumento", "ClaseMovimiento"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                End If
            Case "NDocumento", "CIF", "RazonSocial", "SYNOLOR", "TextoLinea", "LoteOrigen", "LoteDestino", "DescArticuloOrigen", "DescArticuloDestino", "CantidadOrigen", "CantidadDestino", "LitrosPorEnvase", "CantidadEnvasesDestino"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                Else
                    e.Column.EditType = EditType.TextBox
                End If
            ' The lookup columns for movement type, articles and deposits follow the same
            ' column-wide button rule as in INFOVI: the button is removed on read-only rows and
            ' restored on editable ones.
            Case "IDModeloTipoMovimiento", "IDArticuloOrigen", "IDArticuloDestino", "IDDepositoOrigen", "IDDepositoDestino"
                If Not IsNothing(Me.CurrentRow) AndAlso Nz(Me.CurrentRow("SoloLectura"), False) Then
                    e.Cancel = True
                    e.Column.ButtonStyle = ButtonStyle.NoButton
                Else
                    e.Column.ButtonStyle = CType(3, ButtonStyle)
                    e.Column.EditType = EditType.TextBox
                End If
        End Select
    End Sub

#End Region


#Region "Grid de Modelo Registro de Proceso de la Practica"

    ''' <summary>
    ''' Like the bottling grid, the process-practice grid gets only the shared enum lists.
    ''' </summary>
    Protected Overridable Sub LoadEnumsRegProcesoPractica()
        LoadEnumsComunes(GridModeloRegProcesoPractica)

    End Sub

    ''' <summary>
    ''' This grid registers a third article action for the incorporated oenological product. No
    ''' totals grid export is registered here, and the article actions are not set off by a
    ''' separator.
    ''' </summary>
    Protected Overridable Sub LoadGridActionsRegProcesoPractica()
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_DAA, AddressOf AccionAbrirDAARegProcesoPractica, ExpertisApp.GetIcon("book_blue.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ALBARAN, AddressOf AccionAbrirAlbaranRegProcesoPractica, ExpertisApp.GetIcon("xAlbaranesVenta.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ENTRADA_VINO, AddressOf AccionAbrirEntradaVinoRegProcesoPractica, ExpertisApp.GetIcon("data_previous.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ENTRADA_UVA, AddressOf AccionAbrirEntradaUvaRegProcesoPractica, ExpertisApp.GetIcon("shoppingbasket.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_OPERACION, AddressOf AccionAbrirOperacionRegProcesoPractica, ExpertisApp.GetIcon("data_replace.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ALBARAN_COMPRA, AddressOf AccionAbrirAlbaranCompraRegProcesoPractica, ExpertisApp.GetIcon("xAlbaranCompra.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_MOVIMIENTO, AddressOf AccionAbrirMovimientoRegProcesoPractica, ExpertisApp.GetIcon("xMovimStock.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ARTICULO_ORIGEN, AddressOf AccionAbrirArticuloOrigenRegProcesoPractica, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ARTICULO_DESTINO, AddressOf AccionAbrirArticuloDestinoRegProcesoPractica, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_ARTICULO_ENOLOGICO, AddressOf AccionAbrirArticuloEnologicoRegProcesoPractica, ExpertisApp.GetIcon("xArticulos.ico"))
        Me.GridModeloRegProcesoPractica.AddSeparator()
        Me.GridModeloRegProcesoPractica.Actions.Add(cnABRIR_EXPORTAR_EXCEL, AddressOf AccionExportarModeloRegProcesoPractica, ExpertisApp.GetIcon("export1.ico"))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloOrigenRegProcesoPractica()
        AccionAbrirArticulo(CStr(Me.GridModeloRegProcesoPractica.GetValue("IDArticuloOrigen") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloDestinoRegProcesoPractica()
        AccionAbrirArticulo(CStr(Me.GridModeloRegProcesoPractica.GetValue("IDArticuloDestino") & String.Empty))
    End Sub

    Protected Overridable Sub AccionAbrirArticuloEnologicoRegProcesoPractica()
        ' The oenological action reads IDArticuloIncorporado, the article added during the
        ' practice, and not an origin or destination article.
        AccionAbrirArticulo(CStr(Me.GridModeloRegProcesoPractica.GetValue("IDArticuloIncorporado") & String.Empty))
    End Sub

#End Region


End Class
